<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TANK_8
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TANK_8))
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.StandardControl8 = New SymbolFactoryDotNet.StandardControl()
        Me.CutawayControl1 = New SymbolFactoryDotNet.CutawayControl()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.T_W = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.T_H_2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.T_DENSITY = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.T_U = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.T_D = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.T_H = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.T_MATERIAL = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.T_ID = New System.Windows.Forms.TextBox()
        Me.LABEL3 = New System.Windows.Forms.Label()
        Me.T_NAME = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ET_CALIB = New System.Windows.Forms.Label()
        Me.FT_CALIB = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.QMASS = New System.Windows.Forms.Label()
        Me.MASS = New System.Windows.Forms.Label()
        Me.VMETER = New System.Windows.Forms.Label()
        Me.TANK_VOLUME = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        CType(Me.StandardControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CutawayControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 654.0R
        Me.ReSize1.InitialHostContainerWidth = 1246.0R
        Me.ReSize1.Tag = Nothing
        '
        'StandardControl8
        '
        Me.StandardControl8.AnalogIntValue1 = CType(0, Short)
        Me.StandardControl8.AnalogValue1 = 0.0R
        Me.StandardControl8.BackColor = System.Drawing.Color.Transparent
        Me.StandardControl8.BackStyle = SymbolFactoryNetEngine.BackStyleOptions.Transparent
        Me.StandardControl8.BandsCollection.Add(New SymbolFactoryNetEngine.Band(90.0R, 90, False, SymbolFactoryNetEngine.BandStyleOptions.Solid, System.Drawing.Color.Red, "Band1"))
        Me.StandardControl8.BandsCollection.Add(New SymbolFactoryNetEngine.Band(80.0R, 80, False, SymbolFactoryNetEngine.BandStyleOptions.RecessedSoft, System.Drawing.Color.Yellow, "Band2"))
        Me.StandardControl8.BandsCollection.Add(New SymbolFactoryNetEngine.Band(70.0R, 70, False, SymbolFactoryNetEngine.BandStyleOptions.OutLineDotted, System.Drawing.Color.Green, "Band3"))
        Me.StandardControl8.BandsCollection.Add(New SymbolFactoryNetEngine.Band(50.0R, 50, False, SymbolFactoryNetEngine.BandStyleOptions.Solid, System.Drawing.Color.Yellow, "Band4"))
        Me.StandardControl8.BandsCollection.Add(New SymbolFactoryNetEngine.Band(30.0R, 30, False, SymbolFactoryNetEngine.BandStyleOptions.OutLineThin, System.Drawing.Color.Red, "Band5"))
        Me.StandardControl8.BandsCollection.Add(New SymbolFactoryNetEngine.Band(20.0R, 20, False, SymbolFactoryNetEngine.BandStyleOptions.RecessedHard, System.Drawing.Color.Yellow, "Band6"))
        Me.StandardControl8.BandsCollection.Add(New SymbolFactoryNetEngine.Band(0.0R, 0, False, SymbolFactoryNetEngine.BandStyleOptions.Solid, System.Drawing.Color.Red, "Band7"))
        Me.StandardControl8.BlinkColor = System.Drawing.Color.Red
        Me.StandardControl8.Category = "1TANK.cat2"
        Me.StandardControl8.DebugData = New SymbolFactoryDotNet.DebugClass(resources.GetString("StandardControl8.DebugData"))
        Me.StandardControl8.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StandardControl8.Location = New System.Drawing.Point(125, 140)
        Me.StandardControl8.Name = "StandardControl8"
        Me.StandardControl8.Size = New System.Drawing.Size(406, 382)
        Me.StandardControl8.SymbolHandle = 568890629
        Me.StandardControl8.TabIndex = 15
        '
        'CutawayControl1
        '
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90.0R, 90, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.OutLine, System.Drawing.Color.Red, "Band1"))
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(80.0R, 80, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.Recessed, System.Drawing.Color.Yellow, "Band2"))
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(70.0R, 70, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.Solid, System.Drawing.Color.Green, "Band3"))
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(50.0R, 50, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.Recessed, System.Drawing.Color.Yellow, "Band4"))
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(30.0R, 30, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.OutLine, System.Drawing.Color.Red, "Band5"))
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(20.0R, 20, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.Recessed, System.Drawing.Color.Yellow, "Band6"))
        Me.CutawayControl1.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(10.0R, 10, False, SymbolFactoryNetEngine.CutawayBandStyleOptions.OutLine, System.Drawing.Color.Red, "Band7"))
        Me.CutawayControl1.BlinkColor = System.Drawing.Color.Red
        Me.CutawayControl1.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CutawayControl1.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CutawayControl1.Location = New System.Drawing.Point(296, 191)
        Me.CutawayControl1.Name = "CutawayControl1"
        Me.CutawayControl1.Size = New System.Drawing.Size(66, 302)
        Me.CutawayControl1.TabIndex = 73
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Info
        Me.GroupBox1.Controls.Add(Me.T_W)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.T_H_2)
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
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(537, 115)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(394, 430)
        Me.GroupBox1.TabIndex = 74
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "TANK DATA"
        '
        'T_W
        '
        Me.T_W.Location = New System.Drawing.Point(163, 307)
        Me.T_W.Name = "T_W"
        Me.T_W.Size = New System.Drawing.Size(116, 21)
        Me.T_W.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(41, 307)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(79, 15)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "TANK WIDTH"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(286, 175)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 15)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "feet or meter"
        '
        'T_H_2
        '
        Me.T_H_2.Location = New System.Drawing.Point(163, 241)
        Me.T_H_2.Name = "T_H_2"
        Me.T_H_2.Size = New System.Drawing.Size(116, 21)
        Me.T_H_2.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(42, 244)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 15)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "CONE HEIGHT"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(29, 380)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(89, 27)
        Me.Button3.TabIndex = 15
        Me.Button3.Text = "CLOSE"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(289, 380)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(87, 27)
        Me.Button2.TabIndex = 14
        Me.Button2.Text = "SAVE"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'T_DENSITY
        '
        Me.T_DENSITY.Location = New System.Drawing.Point(163, 339)
        Me.T_DENSITY.Name = "T_DENSITY"
        Me.T_DENSITY.Size = New System.Drawing.Size(116, 21)
        Me.T_DENSITY.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(32, 345)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(116, 15)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "MATERIAL DENSITY"
        '
        'T_U
        '
        Me.T_U.Location = New System.Drawing.Point(255, 167)
        Me.T_U.Name = "T_U"
        Me.T_U.Size = New System.Drawing.Size(19, 21)
        Me.T_U.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(24, 175)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(196, 15)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "TANK UNITS (1 for SI, 0 for not SI) "
        '
        'T_D
        '
        Me.T_D.Location = New System.Drawing.Point(163, 276)
        Me.T_D.Name = "T_D"
        Me.T_D.Size = New System.Drawing.Size(116, 21)
        Me.T_D.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(41, 276)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 15)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "TANK LENGTH"
        '
        'T_H
        '
        Me.T_H.Location = New System.Drawing.Point(163, 206)
        Me.T_H.Name = "T_H"
        Me.T_H.Size = New System.Drawing.Size(116, 21)
        Me.T_H.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(41, 209)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 15)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "STREIGHT HEIGHT"
        '
        'T_MATERIAL
        '
        Me.T_MATERIAL.Location = New System.Drawing.Point(163, 126)
        Me.T_MATERIAL.Name = "T_MATERIAL"
        Me.T_MATERIAL.Size = New System.Drawing.Size(116, 21)
        Me.T_MATERIAL.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "MATERIAL NAME"
        '
        'T_ID
        '
        Me.T_ID.Location = New System.Drawing.Point(163, 85)
        Me.T_ID.Name = "T_ID"
        Me.T_ID.Size = New System.Drawing.Size(116, 21)
        Me.T_ID.TabIndex = 3
        '
        'LABEL3
        '
        Me.LABEL3.AutoSize = True
        Me.LABEL3.Location = New System.Drawing.Point(82, 88)
        Me.LABEL3.Name = "LABEL3"
        Me.LABEL3.Size = New System.Drawing.Size(52, 15)
        Me.LABEL3.TabIndex = 2
        Me.LABEL3.Text = "TANK ID"
        '
        'T_NAME
        '
        Me.T_NAME.Location = New System.Drawing.Point(163, 40)
        Me.T_NAME.Name = "T_NAME"
        Me.T_NAME.Size = New System.Drawing.Size(116, 21)
        Me.T_NAME.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(56, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "TANK NAME"
        '
        'ET_CALIB
        '
        Me.ET_CALIB.AutoSize = True
        Me.ET_CALIB.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ET_CALIB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ET_CALIB.Location = New System.Drawing.Point(868, 56)
        Me.ET_CALIB.Name = "ET_CALIB"
        Me.ET_CALIB.Size = New System.Drawing.Size(148, 16)
        Me.ET_CALIB.TabIndex = 82
        Me.ET_CALIB.Text = "                                   "
        Me.ET_CALIB.Visible = False
        '
        'FT_CALIB
        '
        Me.FT_CALIB.AutoSize = True
        Me.FT_CALIB.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.FT_CALIB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FT_CALIB.Location = New System.Drawing.Point(868, 25)
        Me.FT_CALIB.Name = "FT_CALIB"
        Me.FT_CALIB.Size = New System.Drawing.Size(148, 16)
        Me.FT_CALIB.TabIndex = 81
        Me.FT_CALIB.Text = "                                   "
        Me.FT_CALIB.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(661, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(183, 16)
        Me.Label11.TabIndex = 80
        Me.Label11.Text = "EMPTY TANK CALIBRATION"
        Me.Label11.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(661, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(172, 16)
        Me.Label10.TabIndex = 79
        Me.Label10.Text = "FULL TANK CALIBRATION"
        Me.Label10.Visible = False
        '
        'QMASS
        '
        Me.QMASS.AutoSize = True
        Me.QMASS.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.QMASS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QMASS.Location = New System.Drawing.Point(326, 68)
        Me.QMASS.Name = "QMASS"
        Me.QMASS.Size = New System.Drawing.Size(148, 16)
        Me.QMASS.TabIndex = 78
        Me.QMASS.Text = "                                   "
        Me.QMASS.Visible = False
        '
        'MASS
        '
        Me.MASS.AutoSize = True
        Me.MASS.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MASS.Location = New System.Drawing.Point(250, 65)
        Me.MASS.Name = "MASS"
        Me.MASS.Size = New System.Drawing.Size(59, 19)
        Me.MASS.TabIndex = 77
        Me.MASS.Text = "MASS "
        Me.MASS.Visible = False
        '
        'VMETER
        '
        Me.VMETER.AutoSize = True
        Me.VMETER.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.VMETER.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VMETER.Location = New System.Drawing.Point(326, 24)
        Me.VMETER.Name = "VMETER"
        Me.VMETER.Size = New System.Drawing.Size(148, 16)
        Me.VMETER.TabIndex = 76
        Me.VMETER.Text = "                                   "
        Me.VMETER.Visible = False
        '
        'TANK_VOLUME
        '
        Me.TANK_VOLUME.AutoSize = True
        Me.TANK_VOLUME.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TANK_VOLUME.Location = New System.Drawing.Point(166, 22)
        Me.TANK_VOLUME.Name = "TANK_VOLUME"
        Me.TANK_VOLUME.Size = New System.Drawing.Size(131, 19)
        Me.TANK_VOLUME.TabIndex = 75
        Me.TANK_VOLUME.Text = "TANK VOLUME "
        Me.TANK_VOLUME.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(642, 551)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(238, 35)
        Me.Button1.TabIndex = 83
        Me.Button1.Text = "BUILD CUSTOM TANK"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(1168, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 84
        Me.Button4.Text = "Hide "
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(1159, 596)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 85
        Me.Button5.Text = "Next Tank"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(12, 596)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(103, 23)
        Me.Button6.TabIndex = 86
        Me.Button6.Text = "Previous Tank"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'TANK_8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1246, 654)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ET_CALIB)
        Me.Controls.Add(Me.FT_CALIB)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.QMASS)
        Me.Controls.Add(Me.MASS)
        Me.Controls.Add(Me.VMETER)
        Me.Controls.Add(Me.TANK_VOLUME)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CutawayControl1)
        Me.Controls.Add(Me.StandardControl8)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TANK_8"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "TANK_8"
        CType(Me.StandardControl8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CutawayControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ReSize1 As LarcomAndYoung.Windows.Forms.ReSize
    Friend WithEvents StandardControl8 As SymbolFactoryDotNet.StandardControl
    Friend WithEvents CutawayControl1 As SymbolFactoryDotNet.CutawayControl
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents T_H_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents T_DENSITY As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents T_U As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents T_D As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents T_H As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents T_MATERIAL As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents T_ID As System.Windows.Forms.TextBox
    Friend WithEvents LABEL3 As System.Windows.Forms.Label
    Friend WithEvents T_NAME As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ET_CALIB As System.Windows.Forms.Label
    Friend WithEvents FT_CALIB As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents QMASS As System.Windows.Forms.Label
    Friend WithEvents MASS As System.Windows.Forms.Label
    Friend WithEvents VMETER As System.Windows.Forms.Label
    Friend WithEvents TANK_VOLUME As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents T_W As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
