<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Calibration_Data
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Calibration_Data))
        Me.Label1 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.SaveToFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.probenb = New System.Windows.Forms.Label
        Me.Sid = New System.Windows.Forms.Label
        Me.SID1 = New System.Windows.Forms.Label
        Me.FQR = New System.Windows.Forms.Label
        Me.FQR1 = New System.Windows.Forms.Label
        Me.ETD = New System.Windows.Forms.Label
        Me.FTD = New System.Windows.Forms.Label
        Me.Srev = New System.Windows.Forms.Label
        Me.PROTOC = New System.Windows.Forms.Label
        Me.MaxTmp = New System.Windows.Forms.Label
        Me.Ntem = New System.Windows.Forms.Label
        Me.TR = New System.Windows.Forms.Label
        Me.lecho = New System.Windows.Forms.Label
        Me.Lwind = New System.Windows.Forms.Label
        Me.pwmTR = New System.Windows.Forms.Label
        Me.FTBLANKI = New System.Windows.Forms.Label
        Me.cleansho = New System.Windows.Forms.Label
        Me.lossoflab = New System.Windows.Forms.Label
        Me.PWburstN = New System.Windows.Forms.Label
        Me.FILTERszN = New System.Windows.Forms.Label
        Me.hpwrn = New System.Windows.Forms.Label
        Me.ODLY = New System.Windows.Forms.Label
        Me.ETD1 = New System.Windows.Forms.Label
        Me.FTD1 = New System.Windows.Forms.Label
        Me.Srev1 = New System.Windows.Forms.Label
        Me.sPROT = New System.Windows.Forms.Label
        Me.MaxTM = New System.Windows.Forms.Label
        Me.NTMP = New System.Windows.Forms.Label
        Me.TR1 = New System.Windows.Forms.Label
        Me.lsecho = New System.Windows.Forms.Label
        Me.Wind = New System.Windows.Forms.Label
        Me.pwmTRv = New System.Windows.Forms.Label
        Me.ftbla = New System.Windows.Forms.Label
        Me.cleansh = New System.Windows.Forms.Label
        Me.LOSSMA2 = New System.Windows.Forms.Label
        Me.PWburst = New System.Windows.Forms.Label
        Me.FILTERsz = New System.Windows.Forms.Label
        Me.hpwr = New System.Windows.Forms.Label
        Me.odelay = New System.Windows.Forms.Label
        Me.pc_refl = New System.Windows.Forms.Label
        Me.reflec_pc = New System.Windows.Forms.Label
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(52, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Serial Number:"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToFileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(589, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SaveToFileToolStripMenuItem
        '
        Me.SaveToFileToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveToFileToolStripMenuItem.Name = "SaveToFileToolStripMenuItem"
        Me.SaveToFileToolStripMenuItem.Size = New System.Drawing.Size(82, 20)
        Me.SaveToFileToolStripMenuItem.Text = "SaveToFile"
        '
        'probenb
        '
        Me.probenb.AutoSize = True
        Me.probenb.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.probenb.Location = New System.Drawing.Point(396, 78)
        Me.probenb.Name = "probenb"
        Me.probenb.Size = New System.Drawing.Size(16, 16)
        Me.probenb.TabIndex = 2
        Me.probenb.Text = "?"
        '
        'Sid
        '
        Me.Sid.AutoSize = True
        Me.Sid.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sid.Location = New System.Drawing.Point(52, 94)
        Me.Sid.Name = "Sid"
        Me.Sid.Size = New System.Drawing.Size(77, 16)
        Me.Sid.TabIndex = 3
        Me.Sid.Text = "Sensor ID: "
        '
        'SID1
        '
        Me.SID1.AutoSize = True
        Me.SID1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SID1.Location = New System.Drawing.Point(396, 95)
        Me.SID1.Name = "SID1"
        Me.SID1.Size = New System.Drawing.Size(85, 16)
        Me.SID1.TabIndex = 4
        Me.SID1.Text = "not selected"
        '
        'FQR
        '
        Me.FQR.AutoSize = True
        Me.FQR.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FQR.Location = New System.Drawing.Point(52, 111)
        Me.FQR.Name = "FQR"
        Me.FQR.Size = New System.Drawing.Size(134, 16)
        Me.FQR.TabIndex = 5
        Me.FQR.Text = "Current Frequency: "
        '
        'FQR1
        '
        Me.FQR1.AutoSize = True
        Me.FQR1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FQR1.Location = New System.Drawing.Point(396, 111)
        Me.FQR1.Name = "FQR1"
        Me.FQR1.Size = New System.Drawing.Size(16, 16)
        Me.FQR1.TabIndex = 6
        Me.FQR1.Text = "?"
        '
        'ETD
        '
        Me.ETD.AutoSize = True
        Me.ETD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ETD.Location = New System.Drawing.Point(52, 128)
        Me.ETD.Name = "ETD"
        Me.ETD.Size = New System.Drawing.Size(110, 16)
        Me.ETD.TabIndex = 7
        Me.ETD.Text = "4 mA  Distance: "
        '
        'FTD
        '
        Me.FTD.AutoSize = True
        Me.FTD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTD.Location = New System.Drawing.Point(52, 145)
        Me.FTD.Name = "FTD"
        Me.FTD.Size = New System.Drawing.Size(117, 16)
        Me.FTD.TabIndex = 8
        Me.FTD.Text = "20 mA  Distance: "
        '
        'Srev
        '
        Me.Srev.AutoSize = True
        Me.Srev.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Srev.Location = New System.Drawing.Point(52, 163)
        Me.Srev.Name = "Srev"
        Me.Srev.Size = New System.Drawing.Size(147, 16)
        Me.Srev.TabIndex = 9
        Me.Srev.Text = "Probe Software Rev.: "
        '
        'PROTOC
        '
        Me.PROTOC.AutoSize = True
        Me.PROTOC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PROTOC.Location = New System.Drawing.Point(52, 180)
        Me.PROTOC.Name = "PROTOC"
        Me.PROTOC.Size = New System.Drawing.Size(112, 16)
        Me.PROTOC.TabIndex = 10
        Me.PROTOC.Text = "D.Link protocol: "
        '
        'MaxTmp
        '
        Me.MaxTmp.AutoSize = True
        Me.MaxTmp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxTmp.Location = New System.Drawing.Point(52, 197)
        Me.MaxTmp.Name = "MaxTmp"
        Me.MaxTmp.Size = New System.Drawing.Size(79, 16)
        Me.MaxTmp.TabIndex = 11
        Me.MaxTmp.Text = "Max Temp:"
        '
        'Ntem
        '
        Me.Ntem.AutoSize = True
        Me.Ntem.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ntem.Location = New System.Drawing.Point(52, 214)
        Me.Ntem.Name = "Ntem"
        Me.Ntem.Size = New System.Drawing.Size(53, 16)
        Me.Ntem.TabIndex = 12
        Me.Ntem.Text = "Ntemp:"
        '
        'TR
        '
        Me.TR.AutoSize = True
        Me.TR.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TR.Location = New System.Drawing.Point(52, 232)
        Me.TR.Name = "TR"
        Me.TR.Size = New System.Drawing.Size(69, 16)
        Me.TR.TabIndex = 13
        Me.TR.Text = "Damping:"
        '
        'lecho
        '
        Me.lecho.AutoSize = True
        Me.lecho.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lecho.Location = New System.Drawing.Point(52, 249)
        Me.lecho.Name = "lecho"
        Me.lecho.Size = New System.Drawing.Size(127, 16)
        Me.lecho.TabIndex = 14
        Me.lecho.Text = "Loss of Echo Time:"
        '
        'Lwind
        '
        Me.Lwind.AutoSize = True
        Me.Lwind.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lwind.Location = New System.Drawing.Point(52, 266)
        Me.Lwind.Name = "Lwind"
        Me.Lwind.Size = New System.Drawing.Size(86, 16)
        Me.Lwind.TabIndex = 15
        Me.Lwind.Text = "WindowOut:"
        '
        'pwmTR
        '
        Me.pwmTR.AutoSize = True
        Me.pwmTR.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pwmTR.Location = New System.Drawing.Point(52, 283)
        Me.pwmTR.Name = "pwmTR"
        Me.pwmTR.Size = New System.Drawing.Size(104, 16)
        Me.pwmTR.TabIndex = 16
        Me.pwmTR.Text = "PWM Treshold:"
        '
        'FTBLANKI
        '
        Me.FTBLANKI.AutoSize = True
        Me.FTBLANKI.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTBLANKI.Location = New System.Drawing.Point(52, 300)
        Me.FTBLANKI.Name = "FTBLANKI"
        Me.FTBLANKI.Size = New System.Drawing.Size(115, 16)
        Me.FTBLANKI.TabIndex = 17
        Me.FTBLANKI.Text = "20 mA  Blanking:"
        '
        'cleansho
        '
        Me.cleansho.AutoSize = True
        Me.cleansho.Enabled = False
        Me.cleansho.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cleansho.Location = New System.Drawing.Point(52, 318)
        Me.cleansho.Name = "cleansho"
        Me.cleansho.Size = New System.Drawing.Size(151, 16)
        Me.cleansho.TabIndex = 18
        Me.cleansho.Text = "Solid/Liquid Materials:"
        '
        'lossoflab
        '
        Me.lossoflab.AutoSize = True
        Me.lossoflab.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lossoflab.Location = New System.Drawing.Point(52, 335)
        Me.lossoflab.Name = "lossoflab"
        Me.lossoflab.Size = New System.Drawing.Size(95, 16)
        Me.lossoflab.TabIndex = 19
        Me.lossoflab.Text = "Loss of Echo: "
        '
        'PWburstN
        '
        Me.PWburstN.AutoSize = True
        Me.PWburstN.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWburstN.Location = New System.Drawing.Point(52, 352)
        Me.PWburstN.Name = "PWburstN"
        Me.PWburstN.Size = New System.Drawing.Size(89, 16)
        Me.PWburstN.TabIndex = 20
        Me.PWburstN.Text = "Burst Power:"
        '
        'FILTERszN
        '
        Me.FILTERszN.AutoSize = True
        Me.FILTERszN.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FILTERszN.Location = New System.Drawing.Point(52, 369)
        Me.FILTERszN.Name = "FILTERszN"
        Me.FILTERszN.Size = New System.Drawing.Size(86, 16)
        Me.FILTERszN.TabIndex = 21
        Me.FILTERszN.Text = "Filter Width:"
        '
        'hpwrn
        '
        Me.hpwrn.AutoSize = True
        Me.hpwrn.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hpwrn.Location = New System.Drawing.Point(52, 387)
        Me.hpwrn.Name = "hpwrn"
        Me.hpwrn.Size = New System.Drawing.Size(199, 16)
        Me.hpwrn.TabIndex = 22
        Me.hpwrn.Text = "Vaporized Liquid High Power:"
        '
        'ODLY
        '
        Me.ODLY.AutoSize = True
        Me.ODLY.Enabled = False
        Me.ODLY.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ODLY.Location = New System.Drawing.Point(52, 404)
        Me.ODLY.Name = "ODLY"
        Me.ODLY.Size = New System.Drawing.Size(120, 16)
        Me.ODLY.TabIndex = 23
        Me.ODLY.Text = "Oil Delay Param.:"
        '
        'ETD1
        '
        Me.ETD1.AutoSize = True
        Me.ETD1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ETD1.Location = New System.Drawing.Point(396, 128)
        Me.ETD1.Name = "ETD1"
        Me.ETD1.Size = New System.Drawing.Size(16, 16)
        Me.ETD1.TabIndex = 24
        Me.ETD1.Text = "?"
        '
        'FTD1
        '
        Me.FTD1.AutoSize = True
        Me.FTD1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTD1.Location = New System.Drawing.Point(396, 145)
        Me.FTD1.Name = "FTD1"
        Me.FTD1.Size = New System.Drawing.Size(16, 16)
        Me.FTD1.TabIndex = 25
        Me.FTD1.Text = "?"
        '
        'Srev1
        '
        Me.Srev1.AutoSize = True
        Me.Srev1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Srev1.Location = New System.Drawing.Point(396, 163)
        Me.Srev1.Name = "Srev1"
        Me.Srev1.Size = New System.Drawing.Size(16, 16)
        Me.Srev1.TabIndex = 26
        Me.Srev1.Text = "?"
        '
        'sPROT
        '
        Me.sPROT.AutoSize = True
        Me.sPROT.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sPROT.Location = New System.Drawing.Point(396, 180)
        Me.sPROT.Name = "sPROT"
        Me.sPROT.Size = New System.Drawing.Size(16, 16)
        Me.sPROT.TabIndex = 27
        Me.sPROT.Text = "?"
        '
        'MaxTM
        '
        Me.MaxTM.AutoSize = True
        Me.MaxTM.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxTM.Location = New System.Drawing.Point(396, 197)
        Me.MaxTM.Name = "MaxTM"
        Me.MaxTM.Size = New System.Drawing.Size(16, 16)
        Me.MaxTM.TabIndex = 28
        Me.MaxTM.Text = "?"
        '
        'NTMP
        '
        Me.NTMP.AutoSize = True
        Me.NTMP.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NTMP.Location = New System.Drawing.Point(396, 214)
        Me.NTMP.Name = "NTMP"
        Me.NTMP.Size = New System.Drawing.Size(16, 16)
        Me.NTMP.TabIndex = 29
        Me.NTMP.Text = "?"
        '
        'TR1
        '
        Me.TR1.AutoSize = True
        Me.TR1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TR1.Location = New System.Drawing.Point(396, 232)
        Me.TR1.Name = "TR1"
        Me.TR1.Size = New System.Drawing.Size(16, 16)
        Me.TR1.TabIndex = 30
        Me.TR1.Text = "?"
        '
        'lsecho
        '
        Me.lsecho.AutoSize = True
        Me.lsecho.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsecho.Location = New System.Drawing.Point(396, 249)
        Me.lsecho.Name = "lsecho"
        Me.lsecho.Size = New System.Drawing.Size(16, 16)
        Me.lsecho.TabIndex = 31
        Me.lsecho.Text = "?"
        '
        'Wind
        '
        Me.Wind.AutoSize = True
        Me.Wind.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Wind.Location = New System.Drawing.Point(396, 266)
        Me.Wind.Name = "Wind"
        Me.Wind.Size = New System.Drawing.Size(16, 16)
        Me.Wind.TabIndex = 32
        Me.Wind.Text = "?"
        '
        'pwmTRv
        '
        Me.pwmTRv.AutoSize = True
        Me.pwmTRv.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pwmTRv.Location = New System.Drawing.Point(396, 283)
        Me.pwmTRv.Name = "pwmTRv"
        Me.pwmTRv.Size = New System.Drawing.Size(16, 16)
        Me.pwmTRv.TabIndex = 33
        Me.pwmTRv.Text = "?"
        '
        'ftbla
        '
        Me.ftbla.AutoSize = True
        Me.ftbla.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ftbla.Location = New System.Drawing.Point(396, 300)
        Me.ftbla.Name = "ftbla"
        Me.ftbla.Size = New System.Drawing.Size(16, 16)
        Me.ftbla.TabIndex = 34
        Me.ftbla.Text = "?"
        '
        'cleansh
        '
        Me.cleansh.AutoSize = True
        Me.cleansh.Enabled = False
        Me.cleansh.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cleansh.Location = New System.Drawing.Point(396, 318)
        Me.cleansh.Name = "cleansh"
        Me.cleansh.Size = New System.Drawing.Size(16, 16)
        Me.cleansh.TabIndex = 35
        Me.cleansh.Text = "?"
        '
        'LOSSMA2
        '
        Me.LOSSMA2.AutoSize = True
        Me.LOSSMA2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOSSMA2.Location = New System.Drawing.Point(396, 335)
        Me.LOSSMA2.Name = "LOSSMA2"
        Me.LOSSMA2.Size = New System.Drawing.Size(16, 16)
        Me.LOSSMA2.TabIndex = 36
        Me.LOSSMA2.Text = "?"
        '
        'PWburst
        '
        Me.PWburst.AutoSize = True
        Me.PWburst.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWburst.Location = New System.Drawing.Point(396, 352)
        Me.PWburst.Name = "PWburst"
        Me.PWburst.Size = New System.Drawing.Size(16, 16)
        Me.PWburst.TabIndex = 37
        Me.PWburst.Text = "?"
        '
        'FILTERsz
        '
        Me.FILTERsz.AutoSize = True
        Me.FILTERsz.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FILTERsz.Location = New System.Drawing.Point(396, 369)
        Me.FILTERsz.Name = "FILTERsz"
        Me.FILTERsz.Size = New System.Drawing.Size(16, 16)
        Me.FILTERsz.TabIndex = 38
        Me.FILTERsz.Text = "?"
        '
        'hpwr
        '
        Me.hpwr.AutoSize = True
        Me.hpwr.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hpwr.Location = New System.Drawing.Point(396, 387)
        Me.hpwr.Name = "hpwr"
        Me.hpwr.Size = New System.Drawing.Size(16, 16)
        Me.hpwr.TabIndex = 39
        Me.hpwr.Text = "?"
        '
        'odelay
        '
        Me.odelay.AutoSize = True
        Me.odelay.Enabled = False
        Me.odelay.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.odelay.Location = New System.Drawing.Point(396, 404)
        Me.odelay.Name = "odelay"
        Me.odelay.Size = New System.Drawing.Size(16, 16)
        Me.odelay.TabIndex = 40
        Me.odelay.Text = "?"
        '
        'pc_refl
        '
        Me.pc_refl.AutoSize = True
        Me.pc_refl.Enabled = False
        Me.pc_refl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pc_refl.Location = New System.Drawing.Point(52, 421)
        Me.pc_refl.Name = "pc_refl"
        Me.pc_refl.Size = New System.Drawing.Size(83, 16)
        Me.pc_refl.TabIndex = 41
        Me.pc_refl.Text = "power coef:"
        '
        'reflec_pc
        '
        Me.reflec_pc.AutoSize = True
        Me.reflec_pc.Enabled = False
        Me.reflec_pc.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.reflec_pc.Location = New System.Drawing.Point(396, 421)
        Me.reflec_pc.Name = "reflec_pc"
        Me.reflec_pc.Size = New System.Drawing.Size(16, 16)
        Me.reflec_pc.TabIndex = 42
        Me.reflec_pc.Text = "?"
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 493.0R
        Me.ReSize1.InitialHostContainerWidth = 589.0R
        Me.ReSize1.Tag = Nothing
        '
        'Calibration_Data
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(589, 493)
        Me.Controls.Add(Me.reflec_pc)
        Me.Controls.Add(Me.pc_refl)
        Me.Controls.Add(Me.odelay)
        Me.Controls.Add(Me.hpwr)
        Me.Controls.Add(Me.FILTERsz)
        Me.Controls.Add(Me.PWburst)
        Me.Controls.Add(Me.LOSSMA2)
        Me.Controls.Add(Me.cleansh)
        Me.Controls.Add(Me.ftbla)
        Me.Controls.Add(Me.pwmTRv)
        Me.Controls.Add(Me.Wind)
        Me.Controls.Add(Me.lsecho)
        Me.Controls.Add(Me.TR1)
        Me.Controls.Add(Me.NTMP)
        Me.Controls.Add(Me.MaxTM)
        Me.Controls.Add(Me.sPROT)
        Me.Controls.Add(Me.Srev1)
        Me.Controls.Add(Me.FTD1)
        Me.Controls.Add(Me.ETD1)
        Me.Controls.Add(Me.ODLY)
        Me.Controls.Add(Me.hpwrn)
        Me.Controls.Add(Me.FILTERszN)
        Me.Controls.Add(Me.PWburstN)
        Me.Controls.Add(Me.lossoflab)
        Me.Controls.Add(Me.cleansho)
        Me.Controls.Add(Me.FTBLANKI)
        Me.Controls.Add(Me.pwmTR)
        Me.Controls.Add(Me.Lwind)
        Me.Controls.Add(Me.lecho)
        Me.Controls.Add(Me.TR)
        Me.Controls.Add(Me.Ntem)
        Me.Controls.Add(Me.MaxTmp)
        Me.Controls.Add(Me.PROTOC)
        Me.Controls.Add(Me.Srev)
        Me.Controls.Add(Me.FTD)
        Me.Controls.Add(Me.ETD)
        Me.Controls.Add(Me.FQR1)
        Me.Controls.Add(Me.FQR)
        Me.Controls.Add(Me.SID1)
        Me.Controls.Add(Me.Sid)
        Me.Controls.Add(Me.probenb)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Calibration_Data"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Calibration Data"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SaveToFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents probenb As System.Windows.Forms.Label
    Friend WithEvents Sid As System.Windows.Forms.Label
    Friend WithEvents SID1 As System.Windows.Forms.Label
    Friend WithEvents FQR As System.Windows.Forms.Label
    Friend WithEvents FQR1 As System.Windows.Forms.Label
    Friend WithEvents ETD As System.Windows.Forms.Label
    Friend WithEvents FTD As System.Windows.Forms.Label
    Friend WithEvents Srev As System.Windows.Forms.Label
    Friend WithEvents PROTOC As System.Windows.Forms.Label
    Friend WithEvents MaxTmp As System.Windows.Forms.Label
    Friend WithEvents Ntem As System.Windows.Forms.Label
    Friend WithEvents TR As System.Windows.Forms.Label
    Friend WithEvents lecho As System.Windows.Forms.Label
    Friend WithEvents Lwind As System.Windows.Forms.Label
    Friend WithEvents pwmTR As System.Windows.Forms.Label
    Friend WithEvents FTBLANKI As System.Windows.Forms.Label
    Friend WithEvents cleansho As System.Windows.Forms.Label
    Friend WithEvents lossoflab As System.Windows.Forms.Label
    Friend WithEvents PWburstN As System.Windows.Forms.Label
    Friend WithEvents FILTERszN As System.Windows.Forms.Label
    Friend WithEvents hpwrn As System.Windows.Forms.Label
    Friend WithEvents ODLY As System.Windows.Forms.Label
    Friend WithEvents ETD1 As System.Windows.Forms.Label
    Friend WithEvents FTD1 As System.Windows.Forms.Label
    Friend WithEvents Srev1 As System.Windows.Forms.Label
    Friend WithEvents sPROT As System.Windows.Forms.Label
    Friend WithEvents MaxTM As System.Windows.Forms.Label
    Friend WithEvents NTMP As System.Windows.Forms.Label
    Friend WithEvents TR1 As System.Windows.Forms.Label
    Friend WithEvents lsecho As System.Windows.Forms.Label
    Friend WithEvents Wind As System.Windows.Forms.Label
    Friend WithEvents pwmTRv As System.Windows.Forms.Label
    Friend WithEvents ftbla As System.Windows.Forms.Label
    Friend WithEvents cleansh As System.Windows.Forms.Label
    Friend WithEvents LOSSMA2 As System.Windows.Forms.Label
    Friend WithEvents PWburst As System.Windows.Forms.Label
    Friend WithEvents FILTERsz As System.Windows.Forms.Label
    Friend WithEvents hpwr As System.Windows.Forms.Label
    Friend WithEvents odelay As System.Windows.Forms.Label
    Friend WithEvents pc_refl As System.Windows.Forms.Label
    Friend WithEvents reflec_pc As System.Windows.Forms.Label
    Friend WithEvents ReSize1 As LarcomAndYoung.Windows.Forms.ReSize
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
