Partial Public Class CUSTOM_TANKS
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CUSTOM_TANKS))
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.CutawayControl1 = New SymbolFactoryDotNet.CutawayControl
        Me.CutawayControl2 = New SymbolFactoryDotNet.CutawayControl
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.CutawayControl3 = New SymbolFactoryDotNet.CutawayControl
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.CutawayControl4 = New SymbolFactoryDotNet.CutawayControl
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.CutawayControl5 = New SymbolFactoryDotNet.CutawayControl
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.CutawayControl6 = New SymbolFactoryDotNet.CutawayControl
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.CutawayControl7 = New SymbolFactoryDotNet.CutawayControl
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.CutawayControl8 = New SymbolFactoryDotNet.CutawayControl
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.CutawayControl9 = New SymbolFactoryDotNet.CutawayControl
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.CutawayControl10 = New SymbolFactoryDotNet.CutawayControl
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.CutawayControl11 = New SymbolFactoryDotNet.CutawayControl
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.CutawayControl12 = New SymbolFactoryDotNet.CutawayControl
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.CutawayControl13 = New SymbolFactoryDotNet.CutawayControl
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.CutawayControl14 = New SymbolFactoryDotNet.CutawayControl
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.CutawayControl15 = New SymbolFactoryDotNet.CutawayControl
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.CutawayControl16 = New SymbolFactoryDotNet.CutawayControl
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.CutawayControl17 = New SymbolFactoryDotNet.CutawayControl
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.CutawayControl18 = New SymbolFactoryDotNet.CutawayControl
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.CutawayControl19 = New SymbolFactoryDotNet.CutawayControl
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.CutawayControl20 = New SymbolFactoryDotNet.CutawayControl
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button2 = New System.Windows.Forms.Button
        Me.AUTO_SCAN = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Dir1 = New System.Windows.Forms.OpenFileDialog
        Me.Button4 = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.scanmsg = New System.Windows.Forms.Label
        Me.NOSDAT = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.CutawayControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CutawayControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.CutawayControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.CutawayControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.CutawayControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.CutawayControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.CutawayControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.CutawayControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        CType(Me.CutawayControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        CType(Me.CutawayControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        CType(Me.CutawayControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        CType(Me.CutawayControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        CType(Me.CutawayControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        CType(Me.CutawayControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox15.SuspendLayout()
        CType(Me.CutawayControl15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox16.SuspendLayout()
        CType(Me.CutawayControl16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        CType(Me.CutawayControl17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox18.SuspendLayout()
        CType(Me.CutawayControl18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox19.SuspendLayout()
        CType(Me.CutawayControl19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox20.SuspendLayout()
        CType(Me.CutawayControl20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 15
        Me.ListBox1.Location = New System.Drawing.Point(12, 29)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.ScrollAlwaysVisible = True
        Me.ListBox1.Size = New System.Drawing.Size(148, 484)
        Me.ListBox1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(783, 514)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(264, 40)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "DELETE TANK FROM THE LIST"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 615.0R
        Me.ReSize1.InitialHostContainerWidth = 1195.0R
        Me.ReSize1.Tag = Nothing
        '
        'GroupBox1
        '
        Me.GroupBox1.CausesValidation = False
        Me.GroupBox1.Controls.Add(Me.Label81)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(208, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(154, 97)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(6, 77)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(38, 15)
        Me.Label81.TabIndex = 8
        Me.Label81.Text = "Mass"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 15)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Volume"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Material"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Level %"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Tank ID"
        '
        'CutawayControl1
        '
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl1.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl1.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl1.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl1.Location = New System.Drawing.Point(364, 20)
        Me.CutawayControl1.Name = "CutawayControl1"
        Me.CutawayControl1.Size = New System.Drawing.Size(23, 89)
        Me.CutawayControl1.TabIndex = 3
        Me.CutawayControl1.Tag = ""
        '
        'CutawayControl2
        '
        Me.CutawayControl2.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl2.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl2.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl2.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl2.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl2.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl2.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl2.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl2.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl2.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl2.Location = New System.Drawing.Point(560, 20)
        Me.CutawayControl2.Name = "CutawayControl2"
        Me.CutawayControl2.Size = New System.Drawing.Size(23, 89)
        Me.CutawayControl2.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label82)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Location = New System.Drawing.Point(404, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(156, 97)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(6, 77)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(37, 15)
        Me.Label82.TabIndex = 9
        Me.Label82.Text = "Level"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 15)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Space"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 15)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Material"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 15)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Level %"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 15)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Tank ID"
        '
        'CutawayControl3
        '
        Me.CutawayControl3.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl3.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl3.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl3.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl3.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl3.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl3.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl3.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl3.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl3.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl3.Location = New System.Drawing.Point(754, 20)
        Me.CutawayControl3.Name = "CutawayControl3"
        Me.CutawayControl3.Size = New System.Drawing.Size(22, 89)
        Me.CutawayControl3.TabIndex = 3
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label83)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Location = New System.Drawing.Point(597, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(160, 97)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(6, 79)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(37, 15)
        Me.Label83.TabIndex = 9
        Me.Label83.Text = "Level"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 15)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Space"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 47)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 15)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Material"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 15)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Level %"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 15)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Tank ID"
        '
        'CutawayControl4
        '
        Me.CutawayControl4.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl4.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl4.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl4.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl4.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl4.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl4.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl4.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl4.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl4.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl4.Location = New System.Drawing.Point(951, 20)
        Me.CutawayControl4.Name = "CutawayControl4"
        Me.CutawayControl4.Size = New System.Drawing.Size(21, 89)
        Me.CutawayControl4.TabIndex = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label84)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Location = New System.Drawing.Point(791, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(158, 97)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(6, 77)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(37, 15)
        Me.Label84.TabIndex = 9
        Me.Label84.Text = "Level"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 62)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 15)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Space"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 47)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 15)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Material"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 15)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "Level %"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 15)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Tank ID"
        '
        'CutawayControl5
        '
        Me.CutawayControl5.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl5.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl5.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl5.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl5.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl5.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl5.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl5.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl5.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl5.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl5.Location = New System.Drawing.Point(1141, 17)
        Me.CutawayControl5.Name = "CutawayControl5"
        Me.CutawayControl5.Size = New System.Drawing.Size(21, 89)
        Me.CutawayControl5.TabIndex = 3
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label85)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Location = New System.Drawing.Point(992, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(153, 97)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(6, 77)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(37, 15)
        Me.Label85.TabIndex = 9
        Me.Label85.Text = "Level"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 62)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 15)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "Space"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 47)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(53, 15)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Material"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 32)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(49, 15)
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "Level %"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 17)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 15)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "Tank ID"
        '
        'CutawayControl6
        '
        Me.CutawayControl6.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl6.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl6.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl6.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl6.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl6.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl6.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl6.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl6.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl6.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl6.Location = New System.Drawing.Point(358, 138)
        Me.CutawayControl6.Name = "CutawayControl6"
        Me.CutawayControl6.Size = New System.Drawing.Size(23, 88)
        Me.CutawayControl6.TabIndex = 3
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label86)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Location = New System.Drawing.Point(208, 130)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(154, 96)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(6, 78)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(37, 15)
        Me.Label86.TabIndex = 9
        Me.Label86.Text = "Level"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 64)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 15)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = "Space"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 47)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(53, 15)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "Material"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 32)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(49, 15)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "Level %"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 17)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(49, 15)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "Tank ID"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label87)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.Label26)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Location = New System.Drawing.Point(404, 130)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(156, 96)
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.TabStop = False
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(6, 78)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(37, 15)
        Me.Label87.TabIndex = 9
        Me.Label87.Text = "Level"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 64)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(43, 15)
        Me.Label25.TabIndex = 7
        Me.Label25.Text = "Space"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 47)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(53, 15)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "Material"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 32)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 15)
        Me.Label27.TabIndex = 5
        Me.Label27.Text = "Level %"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 17)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(49, 15)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "Tank ID"
        '
        'CutawayControl7
        '
        Me.CutawayControl7.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl7.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl7.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl7.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl7.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl7.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl7.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl7.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl7.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl7.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl7.Location = New System.Drawing.Point(560, 138)
        Me.CutawayControl7.Name = "CutawayControl7"
        Me.CutawayControl7.Size = New System.Drawing.Size(21, 88)
        Me.CutawayControl7.TabIndex = 3
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label88)
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.GroupBox8.Controls.Add(Me.Label30)
        Me.GroupBox8.Controls.Add(Me.Label31)
        Me.GroupBox8.Controls.Add(Me.Label32)
        Me.GroupBox8.Location = New System.Drawing.Point(597, 130)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(160, 96)
        Me.GroupBox8.TabIndex = 10
        Me.GroupBox8.TabStop = False
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(6, 79)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(37, 15)
        Me.Label88.TabIndex = 9
        Me.Label88.Text = "Level"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(6, 64)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(43, 15)
        Me.Label29.TabIndex = 7
        Me.Label29.Text = "Space"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(6, 47)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(53, 15)
        Me.Label30.TabIndex = 6
        Me.Label30.Text = "Material"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(6, 32)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(49, 15)
        Me.Label31.TabIndex = 5
        Me.Label31.Text = "Level %"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(6, 17)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(49, 15)
        Me.Label32.TabIndex = 4
        Me.Label32.Text = "Tank ID"
        '
        'CutawayControl8
        '
        Me.CutawayControl8.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl8.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl8.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl8.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl8.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl8.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl8.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl8.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl8.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl8.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl8.Location = New System.Drawing.Point(754, 138)
        Me.CutawayControl8.Name = "CutawayControl8"
        Me.CutawayControl8.Size = New System.Drawing.Size(22, 88)
        Me.CutawayControl8.TabIndex = 3
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label89)
        Me.GroupBox9.Controls.Add(Me.Label33)
        Me.GroupBox9.Controls.Add(Me.Label34)
        Me.GroupBox9.Controls.Add(Me.Label35)
        Me.GroupBox9.Controls.Add(Me.Label36)
        Me.GroupBox9.Location = New System.Drawing.Point(791, 130)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(158, 96)
        Me.GroupBox9.TabIndex = 11
        Me.GroupBox9.TabStop = False
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(9, 79)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(37, 15)
        Me.Label89.TabIndex = 9
        Me.Label89.Text = "Level"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(6, 64)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(43, 15)
        Me.Label33.TabIndex = 7
        Me.Label33.Text = "Space"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(6, 47)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(53, 15)
        Me.Label34.TabIndex = 6
        Me.Label34.Text = "Material"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(6, 32)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(49, 15)
        Me.Label35.TabIndex = 5
        Me.Label35.Text = "Level %"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(6, 17)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(49, 15)
        Me.Label36.TabIndex = 4
        Me.Label36.Text = "Tank ID"
        '
        'CutawayControl9
        '
        Me.CutawayControl9.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl9.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl9.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl9.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl9.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl9.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl9.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl9.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl9.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl9.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl9.Location = New System.Drawing.Point(951, 138)
        Me.CutawayControl9.Name = "CutawayControl9"
        Me.CutawayControl9.Size = New System.Drawing.Size(21, 88)
        Me.CutawayControl9.TabIndex = 3
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label90)
        Me.GroupBox10.Controls.Add(Me.Label37)
        Me.GroupBox10.Controls.Add(Me.Label38)
        Me.GroupBox10.Controls.Add(Me.Label39)
        Me.GroupBox10.Controls.Add(Me.Label40)
        Me.GroupBox10.Controls.Add(Me.CutawayControl10)
        Me.GroupBox10.Location = New System.Drawing.Point(992, 130)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(181, 96)
        Me.GroupBox10.TabIndex = 12
        Me.GroupBox10.TabStop = False
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(6, 78)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(37, 15)
        Me.Label90.TabIndex = 9
        Me.Label90.Text = "Level"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(6, 64)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(43, 15)
        Me.Label37.TabIndex = 7
        Me.Label37.Text = "Space"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(6, 47)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(53, 15)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "Material"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(6, 32)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(49, 15)
        Me.Label39.TabIndex = 5
        Me.Label39.Text = "Level %"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(6, 17)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(49, 15)
        Me.Label40.TabIndex = 4
        Me.Label40.Text = "Tank ID"
        '
        'CutawayControl10
        '
        Me.CutawayControl10.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl10.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl10.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl10.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl10.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl10.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl10.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl10.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl10.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl10.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl10.Location = New System.Drawing.Point(149, 8)
        Me.CutawayControl10.Name = "CutawayControl10"
        Me.CutawayControl10.Size = New System.Drawing.Size(21, 69)
        Me.CutawayControl10.TabIndex = 3
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label91)
        Me.GroupBox11.Controls.Add(Me.Label41)
        Me.GroupBox11.Controls.Add(Me.Label42)
        Me.GroupBox11.Controls.Add(Me.Label43)
        Me.GroupBox11.Controls.Add(Me.Label44)
        Me.GroupBox11.Location = New System.Drawing.Point(208, 243)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(154, 102)
        Me.GroupBox11.TabIndex = 13
        Me.GroupBox11.TabStop = False
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(6, 80)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(37, 15)
        Me.Label91.TabIndex = 9
        Me.Label91.Text = "Level"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(6, 65)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(43, 15)
        Me.Label41.TabIndex = 7
        Me.Label41.Text = "Space"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(6, 47)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(53, 15)
        Me.Label42.TabIndex = 6
        Me.Label42.Text = "Material"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(6, 32)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(49, 15)
        Me.Label43.TabIndex = 5
        Me.Label43.Text = "Level %"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(6, 17)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(49, 15)
        Me.Label44.TabIndex = 4
        Me.Label44.Text = "Tank ID"
        '
        'CutawayControl11
        '
        Me.CutawayControl11.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl11.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl11.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl11.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl11.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl11.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl11.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl11.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl11.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl11.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl11.Location = New System.Drawing.Point(358, 254)
        Me.CutawayControl11.Name = "CutawayControl11"
        Me.CutawayControl11.Size = New System.Drawing.Size(23, 91)
        Me.CutawayControl11.TabIndex = 3
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label92)
        Me.GroupBox12.Controls.Add(Me.Label45)
        Me.GroupBox12.Controls.Add(Me.Label46)
        Me.GroupBox12.Controls.Add(Me.Label47)
        Me.GroupBox12.Controls.Add(Me.Label48)
        Me.GroupBox12.Location = New System.Drawing.Point(404, 243)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(156, 99)
        Me.GroupBox12.TabIndex = 14
        Me.GroupBox12.TabStop = False
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(6, 80)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(37, 15)
        Me.Label92.TabIndex = 9
        Me.Label92.Text = "Level"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(6, 65)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(43, 15)
        Me.Label45.TabIndex = 7
        Me.Label45.Text = "Space"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(6, 47)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(53, 15)
        Me.Label46.TabIndex = 6
        Me.Label46.Text = "Material"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(6, 32)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(49, 15)
        Me.Label47.TabIndex = 5
        Me.Label47.Text = "Level %"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(6, 17)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(49, 15)
        Me.Label48.TabIndex = 4
        Me.Label48.Text = "Tank ID"
        '
        'CutawayControl12
        '
        Me.CutawayControl12.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl12.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl12.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl12.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl12.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl12.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl12.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl12.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl12.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl12.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl12.Location = New System.Drawing.Point(560, 251)
        Me.CutawayControl12.Name = "CutawayControl12"
        Me.CutawayControl12.Size = New System.Drawing.Size(21, 91)
        Me.CutawayControl12.TabIndex = 3
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label93)
        Me.GroupBox13.Controls.Add(Me.Label49)
        Me.GroupBox13.Controls.Add(Me.Label50)
        Me.GroupBox13.Controls.Add(Me.Label51)
        Me.GroupBox13.Controls.Add(Me.Label52)
        Me.GroupBox13.Location = New System.Drawing.Point(597, 246)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(160, 99)
        Me.GroupBox13.TabIndex = 15
        Me.GroupBox13.TabStop = False
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(6, 77)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(37, 15)
        Me.Label93.TabIndex = 9
        Me.Label93.Text = "Level"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(6, 62)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(43, 15)
        Me.Label49.TabIndex = 7
        Me.Label49.Text = "Space"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(6, 47)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(53, 15)
        Me.Label50.TabIndex = 6
        Me.Label50.Text = "Material"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(6, 32)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(49, 15)
        Me.Label51.TabIndex = 5
        Me.Label51.Text = "Level %"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(6, 17)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(49, 15)
        Me.Label52.TabIndex = 4
        Me.Label52.Text = "Tank ID"
        '
        'CutawayControl13
        '
        Me.CutawayControl13.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl13.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl13.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl13.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl13.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl13.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl13.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl13.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl13.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl13.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl13.Location = New System.Drawing.Point(754, 254)
        Me.CutawayControl13.Name = "CutawayControl13"
        Me.CutawayControl13.Size = New System.Drawing.Size(22, 91)
        Me.CutawayControl13.TabIndex = 3
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label94)
        Me.GroupBox14.Controls.Add(Me.Label53)
        Me.GroupBox14.Controls.Add(Me.Label54)
        Me.GroupBox14.Controls.Add(Me.Label55)
        Me.GroupBox14.Controls.Add(Me.Label56)
        Me.GroupBox14.Location = New System.Drawing.Point(791, 246)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(158, 99)
        Me.GroupBox14.TabIndex = 16
        Me.GroupBox14.TabStop = False
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(9, 77)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(37, 15)
        Me.Label94.TabIndex = 9
        Me.Label94.Text = "Level"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(6, 62)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(43, 15)
        Me.Label53.TabIndex = 7
        Me.Label53.Text = "Space"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(6, 47)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(53, 15)
        Me.Label54.TabIndex = 6
        Me.Label54.Text = "Material"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(6, 32)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(49, 15)
        Me.Label55.TabIndex = 5
        Me.Label55.Text = "Level %"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(6, 17)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(49, 15)
        Me.Label56.TabIndex = 4
        Me.Label56.Text = "Tank ID"
        '
        'CutawayControl14
        '
        Me.CutawayControl14.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl14.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl14.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl14.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl14.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl14.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl14.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl14.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl14.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl14.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl14.Location = New System.Drawing.Point(951, 254)
        Me.CutawayControl14.Name = "CutawayControl14"
        Me.CutawayControl14.Size = New System.Drawing.Size(21, 91)
        Me.CutawayControl14.TabIndex = 3
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label95)
        Me.GroupBox15.Controls.Add(Me.Label57)
        Me.GroupBox15.Controls.Add(Me.Label58)
        Me.GroupBox15.Controls.Add(Me.Label59)
        Me.GroupBox15.Controls.Add(Me.Label60)
        Me.GroupBox15.Controls.Add(Me.CutawayControl15)
        Me.GroupBox15.Location = New System.Drawing.Point(992, 246)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(181, 99)
        Me.GroupBox15.TabIndex = 17
        Me.GroupBox15.TabStop = False
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(6, 77)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(37, 15)
        Me.Label95.TabIndex = 9
        Me.Label95.Text = "Level"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(6, 62)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(43, 15)
        Me.Label57.TabIndex = 7
        Me.Label57.Text = "Space"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(6, 47)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(53, 15)
        Me.Label58.TabIndex = 6
        Me.Label58.Text = "Material"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(6, 32)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(49, 15)
        Me.Label59.TabIndex = 5
        Me.Label59.Text = "Level %"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(6, 17)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(49, 15)
        Me.Label60.TabIndex = 4
        Me.Label60.Text = "Tank ID"
        '
        'CutawayControl15
        '
        Me.CutawayControl15.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl15.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl15.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl15.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl15.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl15.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl15.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl15.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl15.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl15.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl15.Location = New System.Drawing.Point(149, 8)
        Me.CutawayControl15.Name = "CutawayControl15"
        Me.CutawayControl15.Size = New System.Drawing.Size(21, 69)
        Me.CutawayControl15.TabIndex = 3
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Label96)
        Me.GroupBox16.Controls.Add(Me.Label61)
        Me.GroupBox16.Controls.Add(Me.Label62)
        Me.GroupBox16.Controls.Add(Me.Label63)
        Me.GroupBox16.Controls.Add(Me.Label64)
        Me.GroupBox16.Location = New System.Drawing.Point(208, 361)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(154, 102)
        Me.GroupBox16.TabIndex = 18
        Me.GroupBox16.TabStop = False
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(6, 77)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(37, 15)
        Me.Label96.TabIndex = 9
        Me.Label96.Text = "Level"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(6, 62)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(43, 15)
        Me.Label61.TabIndex = 7
        Me.Label61.Text = "Space"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(6, 47)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(53, 15)
        Me.Label62.TabIndex = 6
        Me.Label62.Text = "Material"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(6, 32)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(49, 15)
        Me.Label63.TabIndex = 5
        Me.Label63.Text = "Level %"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(6, 17)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(49, 15)
        Me.Label64.TabIndex = 4
        Me.Label64.Text = "Tank ID"
        '
        'CutawayControl16
        '
        Me.CutawayControl16.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl16.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl16.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl16.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl16.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl16.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl16.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl16.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl16.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl16.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl16.Location = New System.Drawing.Point(364, 369)
        Me.CutawayControl16.Name = "CutawayControl16"
        Me.CutawayControl16.Size = New System.Drawing.Size(23, 94)
        Me.CutawayControl16.TabIndex = 3
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label97)
        Me.GroupBox17.Controls.Add(Me.Label65)
        Me.GroupBox17.Controls.Add(Me.Label66)
        Me.GroupBox17.Controls.Add(Me.Label67)
        Me.GroupBox17.Controls.Add(Me.Label68)
        Me.GroupBox17.Location = New System.Drawing.Point(404, 361)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(156, 102)
        Me.GroupBox17.TabIndex = 19
        Me.GroupBox17.TabStop = False
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(6, 77)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(37, 15)
        Me.Label97.TabIndex = 9
        Me.Label97.Text = "Level"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(6, 62)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(43, 15)
        Me.Label65.TabIndex = 7
        Me.Label65.Text = "Space"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(6, 47)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(53, 15)
        Me.Label66.TabIndex = 6
        Me.Label66.Text = "Material"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(6, 32)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(49, 15)
        Me.Label67.TabIndex = 5
        Me.Label67.Text = "Level %"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(6, 17)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(49, 15)
        Me.Label68.TabIndex = 4
        Me.Label68.Text = "Tank ID"
        '
        'CutawayControl17
        '
        Me.CutawayControl17.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl17.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl17.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl17.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl17.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl17.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl17.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl17.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl17.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl17.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl17.Location = New System.Drawing.Point(560, 369)
        Me.CutawayControl17.Name = "CutawayControl17"
        Me.CutawayControl17.Size = New System.Drawing.Size(21, 94)
        Me.CutawayControl17.TabIndex = 3
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label98)
        Me.GroupBox18.Controls.Add(Me.Label69)
        Me.GroupBox18.Controls.Add(Me.Label70)
        Me.GroupBox18.Controls.Add(Me.Label71)
        Me.GroupBox18.Controls.Add(Me.Label72)
        Me.GroupBox18.Location = New System.Drawing.Point(597, 361)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(160, 102)
        Me.GroupBox18.TabIndex = 20
        Me.GroupBox18.TabStop = False
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(6, 77)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(37, 15)
        Me.Label98.TabIndex = 9
        Me.Label98.Text = "Level"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(6, 62)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(43, 15)
        Me.Label69.TabIndex = 7
        Me.Label69.Text = "Space"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(6, 47)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(53, 15)
        Me.Label70.TabIndex = 6
        Me.Label70.Text = "Material"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(6, 32)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(49, 15)
        Me.Label71.TabIndex = 5
        Me.Label71.Text = "Level %"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(6, 17)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(49, 15)
        Me.Label72.TabIndex = 4
        Me.Label72.Text = "Tank ID"
        '
        'CutawayControl18
        '
        Me.CutawayControl18.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl18.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl18.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl18.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl18.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl18.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl18.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl18.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl18.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl18.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl18.Location = New System.Drawing.Point(754, 369)
        Me.CutawayControl18.Name = "CutawayControl18"
        Me.CutawayControl18.Size = New System.Drawing.Size(22, 94)
        Me.CutawayControl18.TabIndex = 3
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label99)
        Me.GroupBox19.Controls.Add(Me.Label73)
        Me.GroupBox19.Controls.Add(Me.Label74)
        Me.GroupBox19.Controls.Add(Me.Label75)
        Me.GroupBox19.Controls.Add(Me.Label76)
        Me.GroupBox19.Location = New System.Drawing.Point(788, 361)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(161, 102)
        Me.GroupBox19.TabIndex = 21
        Me.GroupBox19.TabStop = False
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(6, 77)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(37, 15)
        Me.Label99.TabIndex = 9
        Me.Label99.Text = "Level"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(6, 62)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(43, 15)
        Me.Label73.TabIndex = 7
        Me.Label73.Text = "Space"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(6, 47)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(53, 15)
        Me.Label74.TabIndex = 6
        Me.Label74.Text = "Material"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(6, 32)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(49, 15)
        Me.Label75.TabIndex = 5
        Me.Label75.Text = "Level %"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(6, 17)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(49, 15)
        Me.Label76.TabIndex = 4
        Me.Label76.Text = "Tank ID"
        '
        'CutawayControl19
        '
        Me.CutawayControl19.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl19.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl19.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl19.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl19.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl19.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl19.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl19.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl19.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl19.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl19.Location = New System.Drawing.Point(951, 369)
        Me.CutawayControl19.Name = "CutawayControl19"
        Me.CutawayControl19.Size = New System.Drawing.Size(21, 94)
        Me.CutawayControl19.TabIndex = 3
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.Label100)
        Me.GroupBox20.Controls.Add(Me.Label77)
        Me.GroupBox20.Controls.Add(Me.Label78)
        Me.GroupBox20.Controls.Add(Me.Label79)
        Me.GroupBox20.Controls.Add(Me.Label80)
        Me.GroupBox20.Controls.Add(Me.CutawayControl20)
        Me.GroupBox20.Location = New System.Drawing.Point(992, 361)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(181, 102)
        Me.GroupBox20.TabIndex = 22
        Me.GroupBox20.TabStop = False
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(6, 77)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(37, 15)
        Me.Label100.TabIndex = 9
        Me.Label100.Text = "Level"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(6, 62)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(43, 15)
        Me.Label77.TabIndex = 7
        Me.Label77.Text = "Space"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(6, 47)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(53, 15)
        Me.Label78.TabIndex = 6
        Me.Label78.Text = "Material"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(6, 32)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(49, 15)
        Me.Label79.TabIndex = 5
        Me.Label79.Text = "Level %"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(6, 17)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(49, 15)
        Me.Label80.TabIndex = 4
        Me.Label80.Text = "Tank ID"
        '
        'CutawayControl20
        '
        Me.CutawayControl20.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl20.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl20.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.NA, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl20.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl20.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl20.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.InBetween, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl20.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.FullScale, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl20.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl20.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl20.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl20.Location = New System.Drawing.Point(149, 8)
        Me.CutawayControl20.Name = "CutawayControl20"
        Me.CutawayControl20.Size = New System.Drawing.Size(21, 69)
        Me.CutawayControl20.TabIndex = 3
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(345, 542)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(162, 23)
        Me.Button2.TabIndex = 23
        Me.Button2.Text = "UNITS (feet / meter)"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'AUTO_SCAN
        '
        Me.AUTO_SCAN.Location = New System.Drawing.Point(540, 527)
        Me.AUTO_SCAN.Name = "AUTO_SCAN"
        Me.AUTO_SCAN.Size = New System.Drawing.Size(137, 27)
        Me.AUTO_SCAN.TabIndex = 24
        Me.AUTO_SCAN.Text = "Auto Scan OFF"
        Me.AUTO_SCAN.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(1080, 533)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(82, 32)
        Me.Button3.TabIndex = 25
        Me.Button3.Text = "EXIT"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(9, 516)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(301, 15)
        Me.Label101.TabIndex = 26
        Me.Label101.Text = "Click on Tank Name on the List to connect to sensor"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(13, 12)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(80, 15)
        Me.Label102.TabIndex = 27
        Me.Label102.Text = "List of Tanks"
        '
        'Dir1
        '
        Me.Dir1.FileName = "OpenFileDialog1"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(192, 542)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(133, 23)
        Me.Button4.TabIndex = 28
        Me.Button4.Text = "Send Report"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'scanmsg
        '
        Me.scanmsg.AutoSize = True
        Me.scanmsg.BackColor = System.Drawing.Color.Red
        Me.scanmsg.Location = New System.Drawing.Point(957, 573)
        Me.scanmsg.Name = "scanmsg"
        Me.scanmsg.Size = New System.Drawing.Size(59, 15)
        Me.scanmsg.TabIndex = 29
        Me.scanmsg.Text = "Label103"
        '
        'NOSDAT
        '
        Me.NOSDAT.AutoSize = True
        Me.NOSDAT.BackColor = System.Drawing.Color.LawnGreen
        Me.NOSDAT.Location = New System.Drawing.Point(546, 576)
        Me.NOSDAT.Name = "NOSDAT"
        Me.NOSDAT.Size = New System.Drawing.Size(131, 15)
        Me.NOSDAT.TabIndex = 30
        Me.NOSDAT.Text = "no data for sensor ID: "
        Me.NOSDAT.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(16, 542)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(158, 23)
        Me.Button5.TabIndex = 31
        Me.Button5.Text = "Enter Report Time"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(16, 573)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(158, 30)
        Me.Button6.TabIndex = 32
        Me.Button6.Text = "Data Logging"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(190, 572)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(135, 31)
        Me.Button7.TabIndex = 33
        Me.Button7.Text = "View History Data"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(345, 573)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(135, 31)
        Me.Button8.TabIndex = 34
        Me.Button8.Text = "View Last Data"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'CUSTOM_TANKS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1195, 615)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.NOSDAT)
        Me.Controls.Add(Me.scanmsg)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label102)
        Me.Controls.Add(Me.Label101)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.AUTO_SCAN)
        Me.Controls.Add(Me.CutawayControl19)
        Me.Controls.Add(Me.CutawayControl18)
        Me.Controls.Add(Me.CutawayControl17)
        Me.Controls.Add(Me.CutawayControl16)
        Me.Controls.Add(Me.CutawayControl14)
        Me.Controls.Add(Me.CutawayControl13)
        Me.Controls.Add(Me.CutawayControl12)
        Me.Controls.Add(Me.CutawayControl11)
        Me.Controls.Add(Me.CutawayControl9)
        Me.Controls.Add(Me.CutawayControl8)
        Me.Controls.Add(Me.CutawayControl7)
        Me.Controls.Add(Me.CutawayControl6)
        Me.Controls.Add(Me.CutawayControl5)
        Me.Controls.Add(Me.CutawayControl4)
        Me.Controls.Add(Me.CutawayControl3)
        Me.Controls.Add(Me.CutawayControl2)
        Me.Controls.Add(Me.CutawayControl1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox20)
        Me.Controls.Add(Me.GroupBox19)
        Me.Controls.Add(Me.GroupBox18)
        Me.Controls.Add(Me.GroupBox17)
        Me.Controls.Add(Me.GroupBox16)
        Me.Controls.Add(Me.GroupBox15)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CUSTOM_TANKS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "CUSTOM_TANKS "
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.CutawayControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CutawayControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.CutawayControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.CutawayControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.CutawayControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.CutawayControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.CutawayControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.CutawayControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.CutawayControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.CutawayControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.CutawayControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.CutawayControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.CutawayControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        CType(Me.CutawayControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        CType(Me.CutawayControl15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        CType(Me.CutawayControl16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        CType(Me.CutawayControl17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        CType(Me.CutawayControl18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        CType(Me.CutawayControl19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        CType(Me.CutawayControl20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
