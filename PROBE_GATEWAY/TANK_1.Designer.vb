<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TANK_1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TANK_1))
        Me.StandardControl1 = New SymbolFactoryDotNet.StandardControl
        Me.CutawayControl1 = New SymbolFactoryDotNet.CutawayControl
        Me.TANK_VOLUME = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.VMETER = New System.Windows.Forms.Label
        Me.MASS = New System.Windows.Forms.Label
        Me.QMASS = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.T_DENSITY = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.T_U = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.T_D = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.T_H = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.T_MATERIAL = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.T_ID = New System.Windows.Forms.TextBox
        Me.LABEL3 = New System.Windows.Forms.Label
        Me.T_NAME = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.FT_CALIB = New System.Windows.Forms.Label
        Me.ET_CALIB = New System.Windows.Forms.Label
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        CType(Me.StandardControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CutawayControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StandardControl1
        '
        Me.StandardControl1.AnalogIntValue1 = CType(0, Short)
        Me.StandardControl1.AnalogValue1 = 0
        Me.StandardControl1.BackColor = System.Drawing.Color.Transparent
        Me.StandardControl1.BackStyle = SymbolFactoryNetEngine.BackStyleOptions.anUltraFlat
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(90, 90, False, SymbolFactoryNetEngine.BandStyleOptions.anSolidBand, System.Drawing.Color.Red, "Band1"))
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(80, 80, False, SymbolFactoryNetEngine.BandStyleOptions.anThickRaisedGradientBand, System.Drawing.Color.Yellow, "Band2"))
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(70, 70, False, SymbolFactoryNetEngine.BandStyleOptions.anThickLoweredGradientBand, System.Drawing.Color.Green, "Band3"))
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(50, 50, False, SymbolFactoryNetEngine.BandStyleOptions.anSolidBand, System.Drawing.Color.Yellow, "Band4"))
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(30, 30, False, SymbolFactoryNetEngine.BandStyleOptions.anRaisedBand, System.Drawing.Color.Red, "Band5"))
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(20, 20, False, SymbolFactoryNetEngine.BandStyleOptions.anLoweredBand, System.Drawing.Color.Yellow, "Band6"))
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(0, 0, False, SymbolFactoryNetEngine.BandStyleOptions.anSolidBand, System.Drawing.Color.Red, "Band7"))
        Me.StandardControl1.BlinkColor = System.Drawing.Color.Red
        Me.StandardControl1.Category = "1TANK.cat2"
        Me.StandardControl1.DebugData = New SymbolFactoryDotNet.DebugClass(resources.GetString("StandardControl1.DebugData"))
        Me.StandardControl1.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StandardControl1.Location = New System.Drawing.Point(69, 133)
        Me.StandardControl1.Name = "StandardControl1"
        Me.StandardControl1.Size = New System.Drawing.Size(360, 486)
        Me.StandardControl1.SymbolHandle = 349796136
        Me.StandardControl1.TabIndex = 0
        '
        'CutawayControl1
        '
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.anThickLoweredBand, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.anThickRaisedBand, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.anSolidBand, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.anThickRaisedBand, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.anThickLoweredBand, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.anThickRaisedBand, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.anThickLoweredBand, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl1.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl1.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl1.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl1.Location = New System.Drawing.Point(191, 200)
        Me.CutawayControl1.Name = "CutawayControl1"
        Me.CutawayControl1.Size = New System.Drawing.Size(63, 251)
        Me.CutawayControl1.TabIndex = 1
        '
        'TANK_VOLUME
        '
        Me.TANK_VOLUME.AutoSize = True
        Me.TANK_VOLUME.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TANK_VOLUME.Location = New System.Drawing.Point(27, 39)
        Me.TANK_VOLUME.Name = "TANK_VOLUME"
        Me.TANK_VOLUME.Size = New System.Drawing.Size(131, 19)
        Me.TANK_VOLUME.TabIndex = 12
        Me.TANK_VOLUME.Text = "TANK VOLUME "
        Me.TANK_VOLUME.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'VMETER
        '
        Me.VMETER.AutoSize = True
        Me.VMETER.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.VMETER.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VMETER.Location = New System.Drawing.Point(164, 41)
        Me.VMETER.Name = "VMETER"
        Me.VMETER.Size = New System.Drawing.Size(148, 16)
        Me.VMETER.TabIndex = 14
        Me.VMETER.Text = "                                   "
        Me.VMETER.Visible = False
        '
        'MASS
        '
        Me.MASS.AutoSize = True
        Me.MASS.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MASS.Location = New System.Drawing.Point(99, 76)
        Me.MASS.Name = "MASS"
        Me.MASS.Size = New System.Drawing.Size(59, 19)
        Me.MASS.TabIndex = 36
        Me.MASS.Text = "MASS "
        Me.MASS.Visible = False
        '
        'QMASS
        '
        Me.QMASS.AutoSize = True
        Me.QMASS.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.QMASS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QMASS.Location = New System.Drawing.Point(164, 79)
        Me.QMASS.Name = "QMASS"
        Me.QMASS.Size = New System.Drawing.Size(148, 16)
        Me.QMASS.TabIndex = 37
        Me.QMASS.Text = "                                   "
        Me.QMASS.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Info
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.T_DENSITY)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.T_U)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.T_D)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.T_H)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.T_MATERIAL)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.T_ID)
        Me.GroupBox1.Controls.Add(Me.LABEL3)
        Me.GroupBox1.Controls.Add(Me.T_NAME)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(599, 133)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(371, 369)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "TANK DATA"
        Me.GroupBox1.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(245, 151)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 15)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "feet/meter"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(24, 317)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(72, 23)
        Me.Button3.TabIndex = 15
        Me.Button3.Text = "CLOSE"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(248, 305)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 14
        Me.Button2.Text = "SAVE"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'T_DENSITY
        '
        Me.T_DENSITY.Location = New System.Drawing.Point(136, 258)
        Me.T_DENSITY.Name = "T_DENSITY"
        Me.T_DENSITY.Size = New System.Drawing.Size(100, 21)
        Me.T_DENSITY.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 257)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(116, 15)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "MATERIAL DENSITY"
        '
        'T_U
        '
        Me.T_U.Location = New System.Drawing.Point(219, 145)
        Me.T_U.Name = "T_U"
        Me.T_U.Size = New System.Drawing.Size(17, 21)
        Me.T_U.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 151)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(196, 15)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "TANK UNITS (1 for SI, 0 for not SI) "
        '
        'T_D
        '
        Me.T_D.Location = New System.Drawing.Point(136, 217)
        Me.T_D.Name = "T_D"
        Me.T_D.Size = New System.Drawing.Size(100, 21)
        Me.T_D.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(31, 217)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 15)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "TANK DIAMETER"
        '
        'T_H
        '
        Me.T_H.Location = New System.Drawing.Point(136, 178)
        Me.T_H.Name = "T_H"
        Me.T_H.Size = New System.Drawing.Size(100, 21)
        Me.T_H.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(48, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 15)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "TANK HEIGHT"
        '
        'T_MATERIAL
        '
        Me.T_MATERIAL.Location = New System.Drawing.Point(140, 110)
        Me.T_MATERIAL.Name = "T_MATERIAL"
        Me.T_MATERIAL.Size = New System.Drawing.Size(100, 21)
        Me.T_MATERIAL.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "MATERIAL NAME"
        '
        'T_ID
        '
        Me.T_ID.Location = New System.Drawing.Point(140, 73)
        Me.T_ID.Name = "T_ID"
        Me.T_ID.Size = New System.Drawing.Size(100, 21)
        Me.T_ID.TabIndex = 3
        '
        'LABEL3
        '
        Me.LABEL3.AutoSize = True
        Me.LABEL3.Location = New System.Drawing.Point(70, 76)
        Me.LABEL3.Name = "LABEL3"
        Me.LABEL3.Size = New System.Drawing.Size(52, 15)
        Me.LABEL3.TabIndex = 2
        Me.LABEL3.Text = "TANK ID"
        '
        'T_NAME
        '
        Me.T_NAME.Location = New System.Drawing.Point(140, 34)
        Me.T_NAME.Name = "T_NAME"
        Me.T_NAME.Size = New System.Drawing.Size(100, 21)
        Me.T_NAME.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(48, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "TANK NAME"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(701, 521)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(209, 26)
        Me.Button1.TabIndex = 39
        Me.Button1.Text = "BUILD CUSTOM TANK"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(451, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(172, 16)
        Me.Label10.TabIndex = 40
        Me.Label10.Text = "FULL TANK CALIBRATION"
        Me.Label10.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(440, 69)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(183, 16)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "EMPTY TANK CALIBRATION"
        Me.Label11.Visible = False
        '
        'FT_CALIB
        '
        Me.FT_CALIB.AutoSize = True
        Me.FT_CALIB.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.FT_CALIB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FT_CALIB.Location = New System.Drawing.Point(647, 41)
        Me.FT_CALIB.Name = "FT_CALIB"
        Me.FT_CALIB.Size = New System.Drawing.Size(148, 16)
        Me.FT_CALIB.TabIndex = 42
        Me.FT_CALIB.Text = "                                   "
        Me.FT_CALIB.Visible = False
        '
        'ET_CALIB
        '
        Me.ET_CALIB.AutoSize = True
        Me.ET_CALIB.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ET_CALIB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ET_CALIB.Location = New System.Drawing.Point(647, 69)
        Me.ET_CALIB.Name = "ET_CALIB"
        Me.ET_CALIB.Size = New System.Drawing.Size(148, 16)
        Me.ET_CALIB.TabIndex = 43
        Me.ET_CALIB.Text = "                                   "
        Me.ET_CALIB.Visible = False
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 702
        Me.ReSize1.InitialHostContainerWidth = 1202
        Me.ReSize1.Tag = Nothing
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(1103, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 85
        Me.Button4.Text = "Hide "
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(1115, 645)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 86
        Me.Button5.Text = "Next Tank"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(12, 645)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(103, 23)
        Me.Button6.TabIndex = 87
        Me.Button6.Text = "Previous Tank"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'TANK_1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1202, 702)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.ET_CALIB)
        Me.Controls.Add(Me.FT_CALIB)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.QMASS)
        Me.Controls.Add(Me.MASS)
        Me.Controls.Add(Me.VMETER)
        Me.Controls.Add(Me.TANK_VOLUME)
        Me.Controls.Add(Me.CutawayControl1)
        Me.Controls.Add(Me.StandardControl1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TANK_1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "TANK_1"
        CType(Me.StandardControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CutawayControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StandardControl1 As SymbolFactoryDotNet.StandardControl
    Friend WithEvents CutawayControl1 As SymbolFactoryDotNet.CutawayControl
    Friend WithEvents TANK_VOLUME As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents VMETER As System.Windows.Forms.Label
    Friend WithEvents MASS As System.Windows.Forms.Label
    Friend WithEvents QMASS As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents T_MATERIAL As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents T_ID As System.Windows.Forms.TextBox
    Friend WithEvents LABEL3 As System.Windows.Forms.Label
    Friend WithEvents T_NAME As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents T_H As System.Windows.Forms.TextBox
    Friend WithEvents T_U As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents T_D As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents T_DENSITY As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents FT_CALIB As System.Windows.Forms.Label
    Friend WithEvents ET_CALIB As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ReSize1 As LarcomAndYoung.Windows.Forms.ReSize
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
End Class
