Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip
        Me.CALIB20 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.CALIB4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.DIAGNOSTIC = New System.Windows.Forms.ToolStripButton
        Me.TEMP_SENSOR = New System.Windows.Forms.ToolStripButton
        Me.echo_chart = New System.Windows.Forms.ToolStripButton
        Me.echo_profile = New System.Windows.Forms.ToolStripButton
        Me.auto_scan = New System.Windows.Forms.ToolStripButton
        Me.s_download = New System.Windows.Forms.ToolStripButton
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FILE_MENU = New System.Windows.Forms.ToolStripMenuItem
        Me.SenderIPAddress = New System.Windows.Forms.ToolStripMenuItem
        Me.SEND_PROFILE_MENU = New System.Windows.Forms.ToolStripMenuItem
        Me.DataLoggingFileFormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.SelSIDtoDis = New System.Windows.Forms.ToolStripMenuItem
        Me.SensorSt = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.TOOLS = New System.Windows.Forms.ToolStripMenuItem
        Me.ResettoDefaults = New System.Windows.Forms.ToolStripMenuItem
        Me.Selectprot = New System.Windows.Forms.ToolStripMenuItem
        Me.RSprot = New System.Windows.Forms.ToolStripMenuItem
        Me.MDprot = New System.Windows.Forms.ToolStripMenuItem
        Me.TCPIPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.rsenid = New System.Windows.Forms.ToolStripMenuItem
        Me.ADDSENSOR = New System.Windows.Forms.ToolStripMenuItem
        Me.REMOVEID = New System.Windows.Forms.ToolStripMenuItem
        Me.FIXID = New System.Windows.Forms.ToolStripMenuItem
        Me.RESETp = New System.Windows.Forms.ToolStripMenuItem
        Me.DistanceCalib4ma = New System.Windows.Forms.ToolStripMenuItem
        Me.DistanceCalib20ma = New System.Windows.Forms.ToolStripMenuItem
        Me.temps = New System.Windows.Forms.ToolStripMenuItem
        Me.tempc = New System.Windows.Forms.ToolStripMenuItem
        Me.tempfr = New System.Windows.Forms.ToolStripMenuItem
        Me.radarfilt = New System.Windows.Forms.ToolStripMenuItem
        Me.rPIPE = New System.Windows.Forms.ToolStripMenuItem
        Me.selDiam = New System.Windows.Forms.ToolStripMenuItem
        Me.ftblank = New System.Windows.Forms.ToolStripMenuItem
        Me.windowout = New System.Windows.Forms.ToolStripMenuItem
        Me.lofeco = New System.Windows.Forms.ToolStripMenuItem
        Me.cleanshot = New System.Windows.Forms.ToolStripMenuItem
        Me.sel203 = New System.Windows.Forms.ToolStripMenuItem
        Me.bursts = New System.Windows.Forms.ToolStripMenuItem
        Me.Filters = New System.Windows.Forms.ToolStripMenuItem
        Me.highpower = New System.Windows.Forms.ToolStripMenuItem
        Me.dumpoff = New System.Windows.Forms.ToolStripMenuItem
        Me.dumpon = New System.Windows.Forms.ToolStripMenuItem
        Me.antena6 = New System.Windows.Forms.ToolStripMenuItem
        Me.antena8 = New System.Windows.Forms.ToolStripMenuItem
        Me.oilcon = New System.Windows.Forms.ToolStripMenuItem
        Me.oiltun = New System.Windows.Forms.ToolStripMenuItem
        Me.calbutt = New System.Windows.Forms.ToolStripMenuItem
        Me.pwm_treshold = New System.Windows.Forms.ToolStripMenuItem
        Me.PowerCoefToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DistanceToTargetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SOLID_LIQUID_RADAR_ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectDataLinkSpeedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.DACoffset = New System.Windows.Forms.ToolStripMenuItem
        Me.MIDLEtank = New System.Windows.Forms.ToolStripMenuItem
        Me.applications = New System.Windows.Forms.ToolStripMenuItem
        Me.oilapp = New System.Windows.Forms.ToolStripMenuItem
        Me.MINIProbeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TANKDISPLAYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CUSTOMTANKFarmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FactoryTools = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.SPDdlk = New System.Windows.Forms.ToolStripMenuItem
        Me.SPD0 = New System.Windows.Forms.ToolStripMenuItem
        Me.SPD1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.racalib = New System.Windows.Forms.ToolStripMenuItem
        Me.rbcalib = New System.Windows.Forms.ToolStripMenuItem
        Me.bcalib = New System.Windows.Forms.ToolStripMenuItem
        Me.acalib = New System.Windows.Forms.ToolStripMenuItem
        Me.clrEE = New System.Windows.Forms.ToolStripMenuItem
        Me.menu20dac = New System.Windows.Forms.ToolStripMenuItem
        Me.menu4mA = New System.Windows.Forms.ToolStripMenuItem
        Me.ETdistance = New System.Windows.Forms.ToolStripMenuItem
        Me.fultankdist = New System.Windows.Forms.ToolStripMenuItem
        Me.RADARFRQ = New System.Windows.Forms.ToolStripMenuItem
        Me.radar5 = New System.Windows.Forms.ToolStripMenuItem
        Me.radar6 = New System.Windows.Forms.ToolStripMenuItem
        Me.radar7 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuTransduser = New System.Windows.Forms.ToolStripMenuItem
        Me.FRQ6 = New System.Windows.Forms.ToolStripMenuItem
        Me.frq5 = New System.Windows.Forms.ToolStripMenuItem
        Me.frq4 = New System.Windows.Forms.ToolStripMenuItem
        Me.frq0 = New System.Windows.Forms.ToolStripMenuItem
        Me.frq1 = New System.Windows.Forms.ToolStripMenuItem
        Me.frq2 = New System.Windows.Forms.ToolStripMenuItem
        Me.frq3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem
        Me.tmpC = New System.Windows.Forms.ToolStripMenuItem
        Me.Rntemp = New System.Windows.Forms.ToolStripMenuItem
        Me.TNtemp = New System.Windows.Forms.ToolStripMenuItem
        Me.prodcal = New System.Windows.Forms.ToolStripMenuItem
        Me.range17 = New System.Windows.Forms.ToolStripMenuItem
        Me.radar33 = New System.Windows.Forms.ToolStripMenuItem
        Me.radar50 = New System.Windows.Forms.ToolStripMenuItem
        Me.radar100 = New System.Windows.Forms.ToolStripMenuItem
        Me.radar140 = New System.Windows.Forms.ToolStripMenuItem
        Me.radar200 = New System.Windows.Forms.ToolStripMenuItem
        Me.radar340 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem
        Me.averagef = New System.Windows.Forms.ToolStripMenuItem
        Me.serialnumb = New System.Windows.Forms.ToolStripMenuItem
        Me.modbusunits = New System.Windows.Forms.ToolStripMenuItem
        Me.enbCBUT = New System.Windows.Forms.ToolStripMenuItem
        Me.PASSWORDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.PortB = New System.Windows.Forms.ListBox
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.slider1 = New System.Windows.Forms.TrackBar
        Me.Label11 = New System.Windows.Forms.Label
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Command17 = New System.Windows.Forms.Button
        Me.Command16 = New System.Windows.Forms.Button
        Me.Command15 = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.List1 = New System.Windows.Forms.ListBox
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Check1 = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.frame5 = New System.Windows.Forms.GroupBox
        Me.command12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.command14 = New System.Windows.Forms.Button
        Me.command13 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.Frame7 = New System.Windows.Forms.GroupBox
        Me.command18 = New System.Windows.Forms.Button
        Me.command21 = New System.Windows.Forms.Button
        Me.command20 = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.MAPISession1 = New AxMSMAPI.AxMAPISession
        Me.MAPIMessages1 = New AxMSMAPI.AxMAPIMessages
        Me.MSChart1 = New AxMSChart20Lib.AxMSChart
        Me.MSChart2 = New AxMSChart20Lib.AxMSChart
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Button15 = New System.Windows.Forms.Button
        Me.A_SETPOINT = New System.Windows.Forms.GroupBox
        Me.silen = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Check2 = New System.Windows.Forms.CheckBox
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Toolbar1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        CType(Me.slider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame6.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.frame5.SuspendLayout()
        Me.Frame7.SuspendLayout()
        CType(Me.MAPISession1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MAPIMessages1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MSChart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MSChart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.A_SETPOINT.SuspendLayout()
        Me.SuspendLayout()
        'Toolbar1
        Me.Toolbar1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Toolbar1.Dock = System.Windows.Forms.DockStyle.None
        Me.Toolbar1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CALIB20, Me.ToolStripButton4, Me.CALIB4, Me.ToolStripButton5, Me.DIAGNOSTIC, Me.TEMP_SENSOR, Me.echo_chart, Me.echo_profile, Me.auto_scan, Me.s_download})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 26)
        Me.Toolbar1.MaximumSize = New System.Drawing.Size(1100, 34)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(102, 25)
        Me.Toolbar1.Stretch = True
        Me.Toolbar1.TabIndex = 0
        Me.Toolbar1.Text = "ToolStrip1"
        'CALIB20
        Me.CALIB20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CALIB20.Enabled = False
        Me.CALIB20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CALIB20.Name = "CALIB20"
        Me.CALIB20.Size = New System.Drawing.Size(78, 22)
        Me.CALIB20.Text = "20mA.Calib."
        Me.CALIB20.Visible = False
        'ToolStripButton4
        Me.ToolStripButton4.CheckOnClick = True
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Indigo
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripButton4.Text = "Start data link"
        'CALIB4
        Me.CALIB4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CALIB4.Enabled = False
        Me.CALIB4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CALIB4.Name = "CALIB4"
        Me.CALIB4.Size = New System.Drawing.Size(71, 22)
        Me.CALIB4.Text = "4mA Calib."
        Me.CALIB4.Visible = False
        'ToolStripButton5
        Me.ToolStripButton5.CheckOnClick = True
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.Enabled = False
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(88, 22)
        Me.ToolStripButton5.Text = "Stop data link"
        Me.ToolStripButton5.Visible = False
        'DIAGNOSTIC
        Me.DIAGNOSTIC.CheckOnClick = True
        Me.DIAGNOSTIC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DIAGNOSTIC.Enabled = False
        Me.DIAGNOSTIC.Image = CType(resources.GetObject("DIAGNOSTIC.Image"), System.Drawing.Image)
        Me.DIAGNOSTIC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DIAGNOSTIC.Name = "DIAGNOSTIC"
        Me.DIAGNOSTIC.Size = New System.Drawing.Size(71, 22)
        Me.DIAGNOSTIC.Text = "Diagnostic"
        Me.DIAGNOSTIC.Visible = False
        'TEMP_SENSOR
        Me.TEMP_SENSOR.CheckOnClick = True
        Me.TEMP_SENSOR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TEMP_SENSOR.Enabled = False
        Me.TEMP_SENSOR.Image = CType(resources.GetObject("TEMP_SENSOR.Image"), System.Drawing.Image)
        Me.TEMP_SENSOR.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TEMP_SENSOR.Name = "TEMP_SENSOR"
        Me.TEMP_SENSOR.Size = New System.Drawing.Size(90, 22)
        Me.TEMP_SENSOR.Text = "Temp. Sensor"
        Me.TEMP_SENSOR.Visible = False
        'echo_chart
        Me.echo_chart.CheckOnClick = True
        Me.echo_chart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.echo_chart.Enabled = False
        Me.echo_chart.Image = CType(resources.GetObject("echo_chart.Image"), System.Drawing.Image)
        Me.echo_chart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.echo_chart.Name = "echo_chart"
        Me.echo_chart.Size = New System.Drawing.Size(73, 22)
        Me.echo_chart.Text = "Echo Chart"
        Me.echo_chart.Visible = False
        'echo_profile
        Me.echo_profile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.echo_profile.Enabled = False
        Me.echo_profile.Image = CType(resources.GetObject("echo_profile.Image"), System.Drawing.Image)
        Me.echo_profile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.echo_profile.Name = "echo_profile"
        Me.echo_profile.Size = New System.Drawing.Size(79, 22)
        Me.echo_profile.Text = "Echo Profile"
        Me.echo_profile.Visible = False
        'auto_scan
        Me.auto_scan.CheckOnClick = True
        Me.auto_scan.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.auto_scan.Enabled = False
        Me.auto_scan.Image = CType(resources.GetObject("auto_scan.Image"), System.Drawing.Image)
        Me.auto_scan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.auto_scan.Name = "auto_scan"
        Me.auto_scan.Size = New System.Drawing.Size(69, 22)
        Me.auto_scan.Text = "Auto Scan"
        Me.auto_scan.Visible = False
        's_download
        Me.s_download.CheckOnClick = True
        Me.s_download.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.s_download.Enabled = False
        Me.s_download.Image = CType(resources.GetObject("s_download.Image"), System.Drawing.Image)
        Me.s_download.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.s_download.Name = "s_download"
        Me.s_download.Size = New System.Drawing.Size(70, 22)
        Me.s_download.Text = "Download "
        Me.s_download.Visible = False
        'Timer1
        Me.Timer1.Interval = 1000
        'MenuStrip1
        Me.MenuStrip1.AllowMerge = False
        Me.MenuStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FILE_MENU, Me.ToolStripMenuItem2, Me.SelSIDtoDis, Me.SensorSt, Me.ToolStripMenuItem6, Me.TOOLS, Me.applications, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.FactoryTools, Me.PASSWORDToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.ShowItemToolTips = True
        Me.MenuStrip1.Size = New System.Drawing.Size(686, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        'FILE_MENU
        Me.FILE_MENU.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SenderIPAddress, Me.SEND_PROFILE_MENU, Me.DataLoggingFileFormatToolStripMenuItem})
        Me.FILE_MENU.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FILE_MENU.Name = "FILE_MENU"
        Me.FILE_MENU.Size = New System.Drawing.Size(39, 20)
        Me.FILE_MENU.Text = "FILE"
        'SenderIPAddress
        Me.SenderIPAddress.Name = "SenderIPAddress"
        Me.SenderIPAddress.Size = New System.Drawing.Size(200, 22)
        Me.SenderIPAddress.Text = "RAPORT Time Setup"
        'SEND_PROFILE_MENU
        Me.SEND_PROFILE_MENU.Name = "SEND_PROFILE_MENU"
        Me.SEND_PROFILE_MENU.Size = New System.Drawing.Size(200, 22)
        Me.SEND_PROFILE_MENU.Text = " EMAIL SETUP"
        'DataLoggingFileFormatToolStripMenuItem
        Me.DataLoggingFileFormatToolStripMenuItem.Name = "DataLoggingFileFormatToolStripMenuItem"
        Me.DataLoggingFileFormatToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.DataLoggingFileFormatToolStripMenuItem.Text = "Data Logging File Format"
        'ToolStripMenuItem2
        Me.ToolStripMenuItem2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(103, 20)
        Me.ToolStripMenuItem2.Text = "Select_COM_Port"
        'SelSIDtoDis
        Me.SelSIDtoDis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelSIDtoDis.Name = "SelSIDtoDis"
        Me.SelSIDtoDis.Size = New System.Drawing.Size(99, 20)
        Me.SelSIDtoDis.Text = "SelectSensor_ID"
        'SensorSt
        Me.SensorSt.CheckOnClick = True
        Me.SensorSt.Enabled = False
        Me.SensorSt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorSt.Name = "SensorSt"
        Me.SensorSt.Size = New System.Drawing.Size(134, 20)
        Me.SensorSt.Text = "SensorStatusMonitoring"
        Me.SensorSt.Visible = False
        'ToolStripMenuItem6
        Me.ToolStripMenuItem6.Enabled = False
        Me.ToolStripMenuItem6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(93, 20)
        Me.ToolStripMenuItem6.Text = "ShowCalibData"
        Me.ToolStripMenuItem6.Visible = False
        'TOOLS
        Me.TOOLS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResettoDefaults, Me.Selectprot, Me.rsenid, Me.ADDSENSOR, Me.REMOVEID, Me.FIXID, Me.RESETp, Me.DistanceCalib4ma, Me.DistanceCalib20ma, Me.temps, Me.radarfilt, Me.rPIPE, Me.selDiam, Me.ftblank, Me.windowout, Me.lofeco, Me.cleanshot, Me.sel203, Me.bursts, Me.Filters, Me.highpower, Me.dumpoff, Me.dumpon, Me.antena6, Me.antena8, Me.oilcon, Me.oiltun, Me.calbutt, Me.pwm_treshold, Me.PowerCoefToolStripMenuItem, Me.DistanceToTargetToolStripMenuItem, Me.SOLID_LIQUID_RADAR_ToolStripMenuItem1, Me.SelectDataLinkSpeedToolStripMenuItem, Me.DACoffset, Me.MIDLEtank})
        Me.TOOLS.Enabled = False
        Me.TOOLS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TOOLS.Name = "TOOLS"
        Me.TOOLS.Size = New System.Drawing.Size(45, 20)
        Me.TOOLS.Text = "Tools"
        Me.TOOLS.Visible = False
        'ResettoDefaults
        Me.ResettoDefaults.Name = "ResettoDefaults"
        Me.ResettoDefaults.Size = New System.Drawing.Size(257, 22)
        Me.ResettoDefaults.Text = "Reset to Defaults"
        'Selectprot
        Me.Selectprot.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RSprot, Me.MDprot, Me.TCPIPToolStripMenuItem})
        Me.Selectprot.Name = "Selectprot"
        Me.Selectprot.Size = New System.Drawing.Size(257, 22)
        Me.Selectprot.Text = "Select Data Link Protocol"
        'RSprot
        Me.RSprot.Name = "RSprot"
        Me.RSprot.Size = New System.Drawing.Size(143, 22)
        Me.RSprot.Text = "RS-232/485"
        'MDprot
        Me.MDprot.Name = "MDprot"
        Me.MDprot.Size = New System.Drawing.Size(143, 22)
        Me.MDprot.Text = "Modbus RTU"
        'TCPIPToolStripMenuItem
        Me.TCPIPToolStripMenuItem.Name = "TCPIPToolStripMenuItem"
        Me.TCPIPToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.TCPIPToolStripMenuItem.Text = "TCP/IP"
        'rsenid
        Me.rsenid.Name = "rsenid"
        Me.rsenid.Size = New System.Drawing.Size(257, 22)
        Me.rsenid.Text = "Read Sensor ID (not in Network)"
        'ADDSENSOR
        Me.ADDSENSOR.Name = "ADDSENSOR"
        Me.ADDSENSOR.Size = New System.Drawing.Size(257, 22)
        Me.ADDSENSOR.Text = "Add New Sensor "
        'REMOVEID
        Me.REMOVEID.Name = "REMOVEID"
        Me.REMOVEID.Size = New System.Drawing.Size(257, 22)
        Me.REMOVEID.Text = "Remove Sensor "
        'FIXID
        Me.FIXID.Name = "FIXID"
        Me.FIXID.Size = New System.Drawing.Size(257, 22)
        Me.FIXID.Text = "Fix Sensor ID"
        'RESETp
        Me.RESETp.Name = "RESETp"
        Me.RESETp.Size = New System.Drawing.Size(257, 22)
        Me.RESETp.Text = "Reset Max. Temperature"
        'DistanceCalib4ma
        Me.DistanceCalib4ma.Name = "DistanceCalib4ma"
        Me.DistanceCalib4ma.Size = New System.Drawing.Size(257, 22)
        Me.DistanceCalib4ma.Text = "4 mA Distance Calib."
        'DistanceCalib20ma
        Me.DistanceCalib20ma.Name = "DistanceCalib20ma"
        Me.DistanceCalib20ma.Size = New System.Drawing.Size(257, 22)
        Me.DistanceCalib20ma.Text = "20 mA Distance Calib."
        'temps
        Me.temps.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tempc, Me.tempfr})
        Me.temps.Name = "temps"
        Me.temps.Size = New System.Drawing.Size(257, 22)
        Me.temps.Text = "Temperature Scale"
        'tempc
        Me.tempc.Name = "tempc"
        Me.tempc.Size = New System.Drawing.Size(133, 22)
        Me.tempc.Text = "Celsius"
        'tempfr
        Me.tempfr.Name = "tempfr"
        Me.tempfr.Size = New System.Drawing.Size(133, 22)
        Me.tempfr.Text = "Fahrenheit"
        'radarfilt
        Me.radarfilt.Name = "radarfilt"
        Me.radarfilt.Size = New System.Drawing.Size(257, 22)
        Me.radarfilt.Text = "Low Dielectric Material"
        'rPIPE
        Me.rPIPE.Name = "rPIPE"
        Me.rPIPE.Size = New System.Drawing.Size(257, 22)
        Me.rPIPE.Text = "Select PIPE"
        'selDiam
        Me.selDiam.Name = "selDiam"
        Me.selDiam.Size = New System.Drawing.Size(257, 22)
        Me.selDiam.Text = "Select Pipe Diameter"
        'ftblank
        Me.ftblank.Name = "ftblank"
        Me.ftblank.Size = New System.Drawing.Size(257, 22)
        Me.ftblank.Text = "20 mA  Blanking"
        'windowout
        Me.windowout.Name = "windowout"
        Me.windowout.Size = New System.Drawing.Size(257, 22)
        Me.windowout.Text = "Window Out"
        'lofeco
        Me.lofeco.Name = "lofeco"
        Me.lofeco.Size = New System.Drawing.Size(257, 22)
        Me.lofeco.Text = "Set Loss Of Echo Time"
        'cleanshot
        Me.cleanshot.Name = "cleanshot"
        Me.cleanshot.Size = New System.Drawing.Size(257, 22)
        Me.cleanshot.Text = "Solid/Liquid Materials (ultrasonic)"
        'sel203
        Me.sel203.Name = "sel203"
        Me.sel203.Size = New System.Drawing.Size(257, 22)
        Me.sel203.Text = "Select 22 or 2 mA for Loss Of Echo "
        'bursts
        Me.bursts.Name = "bursts"
        Me.bursts.Size = New System.Drawing.Size(257, 22)
        Me.bursts.Text = "Select Burst Power"
        'Filters
        Me.Filters.Name = "Filters"
        Me.Filters.Size = New System.Drawing.Size(257, 22)
        Me.Filters.Text = "Filter Size"
        'highpower
        Me.highpower.Name = "highpower"
        Me.highpower.Size = New System.Drawing.Size(257, 22)
        Me.highpower.Text = "High Power"
        'dumpoff
        Me.dumpoff.Name = "dumpoff"
        Me.dumpoff.Size = New System.Drawing.Size(257, 22)
        Me.dumpoff.Text = "Damping OFF"
        'dumpon
        Me.dumpon.Name = "dumpon"
        Me.dumpon.Size = New System.Drawing.Size(257, 22)
        Me.dumpon.Text = "Damping ON"
        'antena6
        Me.antena6.Name = "antena6"
        Me.antena6.Size = New System.Drawing.Size(257, 22)
        Me.antena6.Text = "6"" Antenna Extension"
        'antena8
        Me.antena8.Name = "antena8"
        Me.antena8.Size = New System.Drawing.Size(257, 22)
        Me.antena8.Text = "8"" Antenna Extension"
        'oilcon
        Me.oilcon.Name = "oilcon"
        Me.oilcon.Size = New System.Drawing.Size(257, 22)
        Me.oilcon.Text = "Oil Dielectric Constant"
        'oiltun
        Me.oiltun.Name = "oiltun"
        Me.oiltun.Size = New System.Drawing.Size(257, 22)
        Me.oiltun.Text = "Oil App Tuning"
        'calbutt
        Me.calbutt.Name = "calbutt"
        Me.calbutt.Size = New System.Drawing.Size(257, 22)
        Me.calbutt.Text = "Disable/Enable Calib. Button"
        'pwm_treshold
        Me.pwm_treshold.Name = "pwm_treshold"
        Me.pwm_treshold.Size = New System.Drawing.Size(257, 22)
        Me.pwm_treshold.Text = "Select PWM Treshold"
        'PowerCoefToolStripMenuItem
        Me.PowerCoefToolStripMenuItem.Name = "PowerCoefToolStripMenuItem"
        Me.PowerCoefToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.PowerCoefToolStripMenuItem.Text = "Power coef."
        'DistanceToTargetToolStripMenuItem
        Me.DistanceToTargetToolStripMenuItem.Name = "DistanceToTargetToolStripMenuItem"
        Me.DistanceToTargetToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.DistanceToTargetToolStripMenuItem.Text = "Distance to Target"
        'SOLID_LIQUID_RADAR_ToolStripMenuItem1
        Me.SOLID_LIQUID_RADAR_ToolStripMenuItem1.Enabled = False
        Me.SOLID_LIQUID_RADAR_ToolStripMenuItem1.Name = "SOLID_LIQUID_RADAR_ToolStripMenuItem1"
        Me.SOLID_LIQUID_RADAR_ToolStripMenuItem1.Size = New System.Drawing.Size(257, 22)
        Me.SOLID_LIQUID_RADAR_ToolStripMenuItem1.Text = "Solid/Liquid Materials (Radar)"
        'SelectDataLinkSpeedToolStripMenuItem
        Me.SelectDataLinkSpeedToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem3})
        Me.SelectDataLinkSpeedToolStripMenuItem.Name = "SelectDataLinkSpeedToolStripMenuItem"
        Me.SelectDataLinkSpeedToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.SelectDataLinkSpeedToolStripMenuItem.Text = "Select Data Link Speed"
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItem1.Text = "9600"
        'ToolStripMenuItem3
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItem3.Text = "19.2K"
        'DACoffset
        Me.DACoffset.Enabled = False
        Me.DACoffset.Name = "DACoffset"
        Me.DACoffset.Size = New System.Drawing.Size(257, 22)
        Me.DACoffset.Text = "Offset Current Output"
        'MIDLEtank
        Me.MIDLEtank.Enabled = False
        Me.MIDLEtank.Name = "MIDLEtank"
        Me.MIDLEtank.Size = New System.Drawing.Size(257, 22)
        Me.MIDLEtank.Text = "Middle Tank Installation On or OFF"
        'applications
        Me.applications.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.oilapp, Me.MINIProbeToolStripMenuItem, Me.TANKDISPLAYToolStripMenuItem, Me.CUSTOMTANKFarmToolStripMenuItem})
        Me.applications.Enabled = False
        Me.applications.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.applications.Name = "applications"
        Me.applications.Size = New System.Drawing.Size(78, 20)
        Me.applications.Text = "Applications"
        Me.applications.Visible = False
        'oilapp
        Me.oilapp.Enabled = False
        Me.oilapp.Name = "oilapp"
        Me.oilapp.Size = New System.Drawing.Size(189, 22)
        Me.oilapp.Text = "Oil Application"
        'MINIProbeToolStripMenuItem
        Me.MINIProbeToolStripMenuItem.Enabled = False
        Me.MINIProbeToolStripMenuItem.Name = "MINIProbeToolStripMenuItem"
        Me.MINIProbeToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.MINIProbeToolStripMenuItem.Text = "MINI Probe"
        'TANKDISPLAYToolStripMenuItem
        Me.TANKDISPLAYToolStripMenuItem.Name = "TANKDISPLAYToolStripMenuItem"
        Me.TANKDISPLAYToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.TANKDISPLAYToolStripMenuItem.Text = "BASE_TANK_Farm"
        'CUSTOMTANKFarmToolStripMenuItem
        Me.CUSTOMTANKFarmToolStripMenuItem.Name = "CUSTOMTANKFarmToolStripMenuItem"
        Me.CUSTOMTANKFarmToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.CUSTOMTANKFarmToolStripMenuItem.Text = "CUSTOM_TANK_Farm"
        'ToolStripMenuItem9
        Me.ToolStripMenuItem9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(41, 20)
        Me.ToolStripMenuItem9.Text = "FAQ"
        Me.ToolStripMenuItem9.Visible = False
        'ToolStripMenuItem10
        Me.ToolStripMenuItem10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem19, Me.AboutToolStripMenuItem})
        Me.ToolStripMenuItem10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(40, 20)
        Me.ToolStripMenuItem10.Text = "Help"
        'ToolStripMenuItem19
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(182, 22)
        Me.ToolStripMenuItem19.Text = "Operating Instruction"
        'AboutToolStripMenuItem
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        'FactoryTools
        Me.FactoryTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5, Me.SPDdlk, Me.ToolStripMenuItem4, Me.ToolStripMenuItem8, Me.ToolStripMenuItem11, Me.racalib, Me.rbcalib, Me.bcalib, Me.acalib, Me.clrEE, Me.menu20dac, Me.menu4mA, Me.ETdistance, Me.fultankdist, Me.RADARFRQ, Me.menuTransduser, Me.ToolStripMenuItem12, Me.tmpC, Me.Rntemp, Me.TNtemp, Me.prodcal, Me.ToolStripMenuItem15, Me.ToolStripMenuItem16, Me.ToolStripMenuItem17, Me.averagef, Me.serialnumb, Me.modbusunits, Me.enbCBUT})
        Me.FactoryTools.Enabled = False
        Me.FactoryTools.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FactoryTools.Name = "FactoryTools"
        Me.FactoryTools.Size = New System.Drawing.Size(98, 20)
        Me.FactoryTools.Tag = ""
        Me.FactoryTools.Text = "Factory Settings"
        Me.FactoryTools.ToolTipText = "Call factory before changing the factory settings." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Any change can stop the p" & _
            "robe from working properly!!!"
        Me.FactoryTools.Visible = False
        'ToolStripMenuItem5
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(251, 22)
        Me.ToolStripMenuItem5.Text = "Fix Sensor ID=2"
        'SPDdlk
        Me.SPDdlk.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SPD0, Me.SPD1})
        Me.SPDdlk.Name = "SPDdlk"
        Me.SPDdlk.Size = New System.Drawing.Size(251, 22)
        Me.SPDdlk.Text = "Select Probe Data Link Speed"
        'SPD0
        Me.SPD0.Name = "SPD0"
        Me.SPD0.Size = New System.Drawing.Size(106, 22)
        Me.SPD0.Text = "9600"
        'SPD1
        Me.SPD1.Name = "SPD1"
        Me.SPD1.Size = New System.Drawing.Size(106, 22)
        Me.SPD1.Text = "19.2"
        'ToolStripMenuItem4
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(251, 22)
        Me.ToolStripMenuItem4.Text = "Read Sensor ID"
        'ToolStripMenuItem8
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(251, 22)
        Me.ToolStripMenuItem8.Text = "Change Sensor ID"
        'ToolStripMenuItem11
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(251, 22)
        Me.ToolStripMenuItem11.Text = "Reset max temperature"
        'racalib
        Me.racalib.Name = "racalib"
        Me.racalib.Size = New System.Drawing.Size(251, 22)
        Me.racalib.Text = "Antenna/transducer distance calib."
        'rbcalib
        Me.rbcalib.Name = "rbcalib"
        Me.rbcalib.Size = New System.Drawing.Size(251, 22)
        Me.rbcalib.Text = "Radar 30 inch calib."
        'bcalib
        Me.bcalib.Name = "bcalib"
        Me.bcalib.Size = New System.Drawing.Size(251, 22)
        Me.bcalib.Text = "Short distance calib."
        'acalib
        Me.acalib.Name = "acalib"
        Me.acalib.Size = New System.Drawing.Size(251, 22)
        Me.acalib.Text = "Long distance calib."
        'clrEE
        Me.clrEE.Name = "clrEE"
        Me.clrEE.Size = New System.Drawing.Size(251, 22)
        Me.clrEE.Text = "Clear EEPROM"
        'menu20dac
        Me.menu20dac.Name = "menu20dac"
        Me.menu20dac.Size = New System.Drawing.Size(251, 22)
        Me.menu20dac.Text = "DAC 20Ma calibration"
        'menu4mA
        Me.menu4mA.Name = "menu4mA"
        Me.menu4mA.Size = New System.Drawing.Size(251, 22)
        Me.menu4mA.Text = "DAC 4Ma calibration"
        'ETdistance
        Me.ETdistance.Name = "ETdistance"
        Me.ETdistance.Size = New System.Drawing.Size(251, 22)
        Me.ETdistance.Text = "Empty Tank Distance calibration"
        'fultankdist
        Me.fultankdist.Name = "fultankdist"
        Me.fultankdist.Size = New System.Drawing.Size(251, 22)
        Me.fultankdist.Text = "Full Tank Distance calibration"
        'RADARFRQ
        Me.RADARFRQ.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.radar5, Me.radar6, Me.radar7})
        Me.RADARFRQ.Name = "RADARFRQ"
        Me.RADARFRQ.Size = New System.Drawing.Size(251, 22)
        Me.RADARFRQ.Text = "RADAR FRQ"
        'radar5
        Me.radar5.Name = "radar5"
        Me.radar5.Size = New System.Drawing.Size(116, 22)
        Me.radar5.Text = "Frq 5.8"
        'radar6
        Me.radar6.Name = "radar6"
        Me.radar6.Size = New System.Drawing.Size(116, 22)
        Me.radar6.Text = "Frq 6.3"
        'radar7
        Me.radar7.Name = "radar7"
        Me.radar7.Size = New System.Drawing.Size(116, 22)
        Me.radar7.Text = "Frq 26"
        'menuTransduser
        Me.menuTransduser.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FRQ6, Me.frq5, Me.frq4, Me.frq0, Me.frq1, Me.frq2, Me.frq3})
        Me.menuTransduser.Name = "menuTransduser"
        Me.menuTransduser.Size = New System.Drawing.Size(251, 22)
        Me.menuTransduser.Text = "Transducer Frq."
        'FRQ6
        Me.FRQ6.Name = "FRQ6"
        Me.FRQ6.Size = New System.Drawing.Size(128, 22)
        Me.FRQ6.Text = "Frq 25"
        'frq5
        Me.frq5.Name = "frq5"
        Me.frq5.Size = New System.Drawing.Size(128, 22)
        Me.frq5.Text = "Frq 45"
        'frq4
        Me.frq4.Name = "frq4"
        Me.frq4.Size = New System.Drawing.Size(128, 22)
        Me.frq4.Text = "Frq 52.6"
        'frq0
        Me.frq0.Name = "frq0"
        Me.frq0.Size = New System.Drawing.Size(128, 22)
        Me.frq0.Text = "Frq 64.1"
        'frq1
        Me.frq1.Name = "frq1"
        Me.frq1.Size = New System.Drawing.Size(128, 22)
        Me.frq1.Text = "Frq 69.4"
        'frq2
        Me.frq2.Name = "frq2"
        Me.frq2.Size = New System.Drawing.Size(128, 22)
        Me.frq2.Text = "Frq 80.6"
        'frq3
        Me.frq3.Name = "frq3"
        Me.frq3.Size = New System.Drawing.Size(128, 22)
        Me.frq3.Text = "Frq 148.8"
        'ToolStripMenuItem12
        Me.ToolStripMenuItem12.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem13, Me.ToolStripMenuItem14})
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(251, 22)
        Me.ToolStripMenuItem12.Text = "Temperature scale"
        'ToolStripMenuItem13
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem13.Text = "Celsius"
        'ToolStripMenuItem14
        Me.ToolStripMenuItem14.Checked = True
        Me.ToolStripMenuItem14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem14.Text = "Fahrenheit"
        'tmpC
        Me.tmpC.Name = "tmpC"
        Me.tmpC.Size = New System.Drawing.Size(251, 22)
        Me.tmpC.Text = "Temperature  calibration"
        'Rntemp
        Me.Rntemp.Name = "Rntemp"
        Me.Rntemp.Size = New System.Drawing.Size(251, 22)
        Me.Rntemp.Text = "Ntemp Radar calibration"
        'TNtemp
        Me.TNtemp.Name = "TNtemp"
        Me.TNtemp.Size = New System.Drawing.Size(251, 22)
        Me.TNtemp.Text = "Ntemp Transducer calibration"
        'prodcal
        Me.prodcal.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.range17, Me.radar33, Me.radar50, Me.radar100, Me.radar140, Me.radar200, Me.radar340})
        Me.prodcal.Name = "prodcal"
        Me.prodcal.Size = New System.Drawing.Size(251, 22)
        Me.prodcal.Text = "Radar range calibration"
        'range17
        Me.range17.Name = "range17"
        Me.range17.Size = New System.Drawing.Size(182, 22)
        Me.range17.Text = "radar range 17 feet"
        'radar33
        Me.radar33.Name = "radar33"
        Me.radar33.Size = New System.Drawing.Size(182, 22)
        Me.radar33.Text = "radar range 33 feet"
        'radar50
        Me.radar50.Name = "radar50"
        Me.radar50.Size = New System.Drawing.Size(182, 22)
        Me.radar50.Text = "radar range 50 feet"
        'radar100
        Me.radar100.Name = "radar100"
        Me.radar100.Size = New System.Drawing.Size(182, 22)
        Me.radar100.Text = "radar range 100 feet"
        'radar140
        Me.radar140.Name = "radar140"
        Me.radar140.Size = New System.Drawing.Size(182, 22)
        Me.radar140.Text = "radar range 140 feet"
        'radar200
        Me.radar200.Name = "radar200"
        Me.radar200.Size = New System.Drawing.Size(182, 22)
        Me.radar200.Text = "radar range 240 feet"
        'radar340
        Me.radar340.Name = "radar340"
        Me.radar340.Size = New System.Drawing.Size(182, 22)
        Me.radar340.Text = "radar range 340 feet"
        'ToolStripMenuItem15
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(251, 22)
        Me.ToolStripMenuItem15.Text = "Low Dielectric Material"
        'ToolStripMenuItem16
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(251, 22)
        Me.ToolStripMenuItem16.Text = "Select Pipe"
        'ToolStripMenuItem17
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(251, 22)
        Me.ToolStripMenuItem17.Text = "Select Pipe Diameter"
        'averagef
        Me.averagef.Name = "averagef"
        Me.averagef.Size = New System.Drawing.Size(251, 22)
        Me.averagef.Text = "Select Damping Factor"
        'serialnumb
        Me.serialnumb.Name = "serialnumb"
        Me.serialnumb.Size = New System.Drawing.Size(251, 22)
        Me.serialnumb.Text = "Serial Number"
        'modbusunits
        Me.modbusunits.Name = "modbusunits"
        Me.modbusunits.Size = New System.Drawing.Size(251, 22)
        Me.modbusunits.Text = "Modbus Eng. Units"
        'enbCBUT
        Me.enbCBUT.Name = "enbCBUT"
        Me.enbCBUT.Size = New System.Drawing.Size(251, 22)
        Me.enbCBUT.Text = "Enable Calibration Button"
        'PASSWORDToolStripMenuItem
        Me.PASSWORDToolStripMenuItem.Enabled = False
        Me.PASSWORDToolStripMenuItem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PASSWORDToolStripMenuItem.Name = "PASSWORDToolStripMenuItem"
        Me.PASSWORDToolStripMenuItem.Size = New System.Drawing.Size(79, 20)
        Me.PASSWORDToolStripMenuItem.Text = "PASSWORD"
        Me.PASSWORDToolStripMenuItem.ToolTipText = "password to change factory settings"
        Me.PASSWORDToolStripMenuItem.Visible = False
        'PortB
        Me.PortB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortB.FormattingEnabled = True
        Me.PortB.ItemHeight = 14
        Me.PortB.Location = New System.Drawing.Point(0, 159)
        Me.PortB.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PortB.Name = "PortB"
        Me.PortB.ScrollAlwaysVisible = True
        Me.PortB.Size = New System.Drawing.Size(68, 116)
        Me.PortB.TabIndex = 7
        Me.PortB.Visible = False
        'StatusBar1
        Me.StatusBar1.AllowMerge = False
        Me.StatusBar1.AutoSize = False
        Me.StatusBar1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar1.ImageScalingSize = New System.Drawing.Size(34, 24)
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel2})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 584)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(686, 39)
        Me.StatusBar1.SizingGrip = False
        Me.StatusBar1.Stretch = False
        Me.StatusBar1.TabIndex = 8
        Me.StatusBar1.Text = "StatusStrip1"
        'ToolStripStatusLabel1
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(92, 34)
        Me.ToolStripStatusLabel1.Text = "hardware prot"
        'ToolStripStatusLabel5
        Me.ToolStripStatusLabel5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(36, 34)
        Me.ToolStripStatusLabel5.Text = "date"
        Me.ToolStripStatusLabel5.Visible = False
        'ToolStripStatusLabel4
        Me.ToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(75, 34)
        Me.ToolStripStatusLabel4.Text = "Link Status"
        Me.ToolStripStatusLabel4.Visible = False
        'ToolStripStatusLabel2
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(85, 34)
        Me.ToolStripStatusLabel2.Text = "Probe Status"
        Me.ToolStripStatusLabel2.Visible = False
        'Label3
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.BackColor = System.Drawing.SystemColors.Info
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(44, 487)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.MaximumSize = New System.Drawing.Size(400, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(400, 28)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "  "
        Me.Label3.Visible = False
        'slider1
        Me.slider1.LargeChange = 10
        Me.slider1.Location = New System.Drawing.Point(766, 108)
        Me.slider1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.slider1.Maximum = 100
        Me.slider1.Name = "slider1"
        Me.slider1.Size = New System.Drawing.Size(295, 45)
        Me.slider1.SmallChange = 10
        Me.slider1.TabIndex = 24
        Me.slider1.TickFrequency = 10
        Me.slider1.Visible = False
        'Label11
        Me.Label11.BackColor = System.Drawing.Color.Red
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(979, 592)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 36)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "WAIT"
        Me.Label11.Visible = False
        'Frame6
        Me.Frame6.BackColor = System.Drawing.SystemColors.Info
        Me.Frame6.Controls.Add(Me.Label10)
        Me.Frame6.Controls.Add(Me.Command17)
        Me.Frame6.Controls.Add(Me.Command16)
        Me.Frame6.Controls.Add(Me.Command15)
        Me.Frame6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.Location = New System.Drawing.Point(15, 459)
        Me.Frame6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Frame6.Size = New System.Drawing.Size(186, 118)
        Me.Frame6.TabIndex = 26
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "PWM Treshold Tuning"
        Me.Frame6.Visible = False
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(41, 98)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 15)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "0"
        'Command17
        Me.Command17.Location = New System.Drawing.Point(91, 83)
        Me.Command17.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Command17.Name = "Command17"
        Me.Command17.Size = New System.Drawing.Size(74, 25)
        Me.Command17.TabIndex = 2
        Me.Command17.Text = "EXIT"
        Me.Command17.UseVisualStyleBackColor = True
        'Command16
        Me.Command16.Location = New System.Drawing.Point(102, 31)
        Me.Command16.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Command16.Name = "Command16"
        Me.Command16.Size = New System.Drawing.Size(74, 25)
        Me.Command16.TabIndex = 1
        Me.Command16.Text = "DEC"
        Me.Command16.UseVisualStyleBackColor = True
        'Command15
        Me.Command15.Location = New System.Drawing.Point(6, 31)
        Me.Command15.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Command15.Name = "Command15"
        Me.Command15.Size = New System.Drawing.Size(74, 25)
        Me.Command15.TabIndex = 0
        Me.Command15.Text = "INC"
        Me.Command15.UseVisualStyleBackColor = True
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Info
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(182, 89)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(19, 15)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "    "
        Me.Label12.Visible = False
        'Label2
        Me.Label2.BackColor = System.Drawing.SystemColors.Info
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(521, 549)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(408, 30)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "   "
        Me.Label2.Visible = False
        'List1
        Me.List1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.FormattingEnabled = True
        Me.List1.IntegralHeight = False
        Me.List1.ItemHeight = 18
        Me.List1.Location = New System.Drawing.Point(431, 36)
        Me.List1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(51, 508)
        Me.List1.TabIndex = 31
        Me.List1.Visible = False
        'Frame4
        Me.Frame4.BackColor = System.Drawing.SystemColors.Info
        Me.Frame4.Controls.Add(Me.Button2)
        Me.Frame4.Controls.Add(Me.Button1)
        Me.Frame4.Controls.Add(Me.Label6)
        Me.Frame4.Controls.Add(Me.Label5)
        Me.Frame4.Controls.Add(Me.Text2)
        Me.Frame4.Controls.Add(Me.Text1)
        Me.Frame4.Controls.Add(Me.Check1)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.Location = New System.Drawing.Point(135, 107)
        Me.Frame4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Frame4.Size = New System.Drawing.Size(399, 272)
        Me.Frame4.TabIndex = 32
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Empty Tank Calibration"
        Me.Frame4.Visible = False
        'Button2
        Me.Button2.Location = New System.Drawing.Point(214, 164)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(74, 25)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "OK"
        Me.Button2.UseVisualStyleBackColor = True
        'Button1
        Me.Button1.Location = New System.Drawing.Point(75, 164)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 27)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "CANCEL"
        Me.Button1.UseVisualStyleBackColor = True
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(211, 61)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 14)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "INCHES"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(84, 62)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 14)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "FEET"
        'Text2
        Me.Text2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text2.Location = New System.Drawing.Point(205, 80)
        Me.Text2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(87, 25)
        Me.Text2.TabIndex = 2
        'Text1
        Me.Text1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.Location = New System.Drawing.Point(61, 81)
        Me.Text1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(88, 25)
        Me.Text1.TabIndex = 1
        'Check1
        Me.Check1.AutoSize = True
        Me.Check1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.Location = New System.Drawing.Point(45, 26)
        Me.Check1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(106, 18)
        Me.Check1.TabIndex = 0
        Me.Check1.Text = "Metric System"
        Me.Check1.UseVisualStyleBackColor = True
        'Button3
        Me.Button3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(575, 514)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(68, 32)
        Me.Button3.TabIndex = 33
        Me.Button3.Text = "EXIT"
        Me.Button3.UseVisualStyleBackColor = True
        'frame5
        Me.frame5.BackColor = System.Drawing.SystemColors.Info
        Me.frame5.Controls.Add(Me.command12)
        Me.frame5.Controls.Add(Me.Button13)
        Me.frame5.Controls.Add(Me.Button12)
        Me.frame5.Controls.Add(Me.Button11)
        Me.frame5.Controls.Add(Me.Button10)
        Me.frame5.Controls.Add(Me.Button9)
        Me.frame5.Controls.Add(Me.Button8)
        Me.frame5.Controls.Add(Me.Button7)
        Me.frame5.Controls.Add(Me.Button6)
        Me.frame5.Controls.Add(Me.Button5)
        Me.frame5.Controls.Add(Me.Button4)
        Me.frame5.Controls.Add(Me.command14)
        Me.frame5.Controls.Add(Me.command13)
        Me.frame5.Controls.Add(Me.Label13)
        Me.frame5.Controls.Add(Me.Text3)
        Me.frame5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frame5.Location = New System.Drawing.Point(174, 89)
        Me.frame5.Name = "frame5"
        Me.frame5.Size = New System.Drawing.Size(380, 258)
        Me.frame5.TabIndex = 34
        Me.frame5.TabStop = False
        Me.frame5.Text = "Fix new PROBE  ID"
        Me.frame5.Visible = False
        'command12
        Me.command12.Location = New System.Drawing.Point(273, 46)
        Me.command12.Name = "command12"
        Me.command12.Size = New System.Drawing.Size(75, 28)
        Me.command12.TabIndex = 14
        Me.command12.Text = "CLEAR"
        Me.command12.UseVisualStyleBackColor = True
        'Button13
        Me.Button13.Location = New System.Drawing.Point(328, 106)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(20, 25)
        Me.Button13.TabIndex = 13
        Me.Button13.Text = "9"
        Me.Button13.UseVisualStyleBackColor = True
        'Button12
        Me.Button12.Location = New System.Drawing.Point(301, 106)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(21, 25)
        Me.Button12.TabIndex = 12
        Me.Button12.Text = "8"
        Me.Button12.UseVisualStyleBackColor = True
        'Button11
        Me.Button11.Location = New System.Drawing.Point(275, 106)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(20, 25)
        Me.Button11.TabIndex = 11
        Me.Button11.Text = "7"
        Me.Button11.UseVisualStyleBackColor = True
        'Button10
        Me.Button10.Location = New System.Drawing.Point(250, 106)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(19, 25)
        Me.Button10.TabIndex = 10
        Me.Button10.Text = "6"
        Me.Button10.UseVisualStyleBackColor = True
        'Button9
        Me.Button9.Location = New System.Drawing.Point(223, 106)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(20, 25)
        Me.Button9.TabIndex = 9
        Me.Button9.Text = "5"
        Me.Button9.UseVisualStyleBackColor = True
        'Button8
        Me.Button8.Location = New System.Drawing.Point(195, 106)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(22, 25)
        Me.Button8.TabIndex = 8
        Me.Button8.Text = "4"
        Me.Button8.UseVisualStyleBackColor = True
        'Button7
        Me.Button7.Location = New System.Drawing.Point(170, 106)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(20, 25)
        Me.Button7.TabIndex = 7
        Me.Button7.Text = "3"
        Me.Button7.UseVisualStyleBackColor = True
        'Button6
        Me.Button6.Location = New System.Drawing.Point(142, 106)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(22, 25)
        Me.Button6.TabIndex = 6
        Me.Button6.Text = "2"
        Me.Button6.UseVisualStyleBackColor = True
        'Button5
        Me.Button5.Location = New System.Drawing.Point(117, 106)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(19, 25)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "1"
        Me.Button5.UseVisualStyleBackColor = True
        'Button4
        Me.Button4.Location = New System.Drawing.Point(88, 106)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(23, 25)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "0"
        Me.Button4.UseVisualStyleBackColor = True
        'command14
        Me.command14.Location = New System.Drawing.Point(224, 179)
        Me.command14.Name = "command14"
        Me.command14.Size = New System.Drawing.Size(98, 30)
        Me.command14.TabIndex = 3
        Me.command14.Text = "CANCEL"
        Me.command14.UseVisualStyleBackColor = True
        'command13
        Me.command13.Location = New System.Drawing.Point(94, 181)
        Me.command13.Name = "command13"
        Me.command13.Size = New System.Drawing.Size(75, 28)
        Me.command13.TabIndex = 2
        Me.command13.Text = "OK"
        Me.command13.UseVisualStyleBackColor = True
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(129, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 15)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "OLD  ID"
        'Text3
        Me.Text3.Location = New System.Drawing.Point(118, 42)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(63, 21)
        Me.Text3.TabIndex = 0
        'Frame7
        Me.Frame7.Controls.Add(Me.command18)
        Me.Frame7.Controls.Add(Me.command21)
        Me.Frame7.Controls.Add(Me.command20)
        Me.Frame7.Controls.Add(Me.Label15)
        Me.Frame7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.Location = New System.Drawing.Point(200, 215)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(360, 213)
        Me.Frame7.TabIndex = 35
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "oil dielectric constant calibration"
        Me.Frame7.Visible = False
        'command18
        Me.command18.Location = New System.Drawing.Point(248, 162)
        Me.command18.Name = "command18"
        Me.command18.Size = New System.Drawing.Size(75, 28)
        Me.command18.TabIndex = 2
        Me.command18.Text = "EXIT"
        Me.command18.UseVisualStyleBackColor = True
        'command21
        Me.command21.Location = New System.Drawing.Point(63, 120)
        Me.command21.Name = "command21"
        Me.command21.Size = New System.Drawing.Size(139, 33)
        Me.command21.TabIndex = 1
        Me.command21.Text = "Send to PROBE"
        Me.command21.UseVisualStyleBackColor = True
        'command20
        Me.command20.Location = New System.Drawing.Point(63, 73)
        Me.command20.Name = "command20"
        Me.command20.Size = New System.Drawing.Size(139, 34)
        Me.command20.TabIndex = 0
        Me.command20.Text = "Enter new value"
        Me.command20.UseVisualStyleBackColor = True
        'Label15
        Me.Label15.Location = New System.Drawing.Point(32, 33)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(287, 29)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "current dielectric constant (*100)="
        'Label4
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.BackColor = System.Drawing.SystemColors.Info
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(582, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(175, 25)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Power Adjustment 0-100%"
        Me.Label4.Visible = False
        'ReSize1
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 623
        Me.ReSize1.InitialHostContainerWidth = 686
        Me.ReSize1.Tag = Nothing
        'MAPISession1
        Me.MAPISession1.Enabled = True
        Me.MAPISession1.Location = New System.Drawing.Point(972, 534)
        Me.MAPISession1.Name = "MAPISession1"
        Me.MAPISession1.OcxState = CType(resources.GetObject("MAPISession1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MAPISession1.Size = New System.Drawing.Size(38, 38)
        Me.MAPISession1.TabIndex = 38
        'MAPIMessages1
        Me.MAPIMessages1.Enabled = True
        Me.MAPIMessages1.Location = New System.Drawing.Point(1023, 534)
        Me.MAPIMessages1.Name = "MAPIMessages1"
        Me.MAPIMessages1.OcxState = CType(resources.GetObject("MAPIMessages1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MAPIMessages1.Size = New System.Drawing.Size(38, 38)
        Me.MAPIMessages1.TabIndex = 37
        'MSChart1
        Me.MSChart1.DataSource = Nothing
        Me.MSChart1.Location = New System.Drawing.Point(85, 124)
        Me.MSChart1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MSChart1.Name = "MSChart1"
        Me.MSChart1.OcxState = CType(resources.GetObject("MSChart1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MSChart1.Size = New System.Drawing.Size(337, 379)
        Me.MSChart1.TabIndex = 19
        Me.MSChart1.Visible = False
        'MSChart2
        Me.MSChart2.DataSource = Nothing
        Me.MSChart2.Location = New System.Drawing.Point(524, 121)
        Me.MSChart2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MSChart2.Name = "MSChart2"
        Me.MSChart2.OcxState = CType(resources.GetObject("MSChart2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MSChart2.Size = New System.Drawing.Size(210, 382)
        Me.MSChart2.TabIndex = 20
        Me.MSChart2.Visible = False
        'Timer3
        Me.Timer3.Interval = 1000
        'Button15
        Me.Button15.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Button15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button15.Location = New System.Drawing.Point(125, 160)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(100, 25)
        Me.Button15.TabIndex = 41
        Me.Button15.Text = "Enable Alarm"
        Me.Button15.UseVisualStyleBackColor = False
        'A_SETPOINT
        Me.A_SETPOINT.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.A_SETPOINT.BackColor = System.Drawing.SystemColors.ControlLight
        Me.A_SETPOINT.Controls.Add(Me.silen)
        Me.A_SETPOINT.Controls.Add(Me.Label9)
        Me.A_SETPOINT.Controls.Add(Me.Label8)
        Me.A_SETPOINT.Controls.Add(Me.Label7)
        Me.A_SETPOINT.Controls.Add(Me.Label1)
        Me.A_SETPOINT.Controls.Add(Me.Check2)
        Me.A_SETPOINT.Controls.Add(Me.Button18)
        Me.A_SETPOINT.Controls.Add(Me.Button17)
        Me.A_SETPOINT.Controls.Add(Me.Button16)
        Me.A_SETPOINT.Controls.Add(Me.Button14)
        Me.A_SETPOINT.Controls.Add(Me.Label19)
        Me.A_SETPOINT.Controls.Add(Me.Button15)
        Me.A_SETPOINT.Controls.Add(Me.Label18)
        Me.A_SETPOINT.Controls.Add(Me.Label17)
        Me.A_SETPOINT.Controls.Add(Me.Label16)
        Me.A_SETPOINT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A_SETPOINT.Location = New System.Drawing.Point(117, 71)
        Me.A_SETPOINT.Name = "A_SETPOINT"
        Me.A_SETPOINT.Size = New System.Drawing.Size(295, 382)
        Me.A_SETPOINT.TabIndex = 44
        Me.A_SETPOINT.TabStop = False
        Me.A_SETPOINT.Text = "Alarm Setpoints (inch/meter)"
        'silen
        Me.silen.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.silen.Location = New System.Drawing.Point(125, 196)
        Me.silen.Name = "silen"
        Me.silen.Size = New System.Drawing.Size(100, 25)
        Me.silen.TabIndex = 60
        Me.silen.Text = "Silence OFF"
        Me.silen.UseVisualStyleBackColor = False
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Info
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(117, 307)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 15)
        Me.Label9.TabIndex = 59
        Me.Label9.Text = "ON"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Info
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(113, 260)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 15)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = "OFF"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Info
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(113, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 15)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "OFF"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Info
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(117, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 15)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "ON"
        'Check2
        Me.Check2.AutoSize = True
        Me.Check2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check2.Location = New System.Drawing.Point(152, 22)
        Me.Check2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Check2.Name = "Check2"
        Me.Check2.Size = New System.Drawing.Size(106, 18)
        Me.Check2.TabIndex = 55
        Me.Check2.Text = "Metric System"
        Me.Check2.UseVisualStyleBackColor = True
        'Button18
        Me.Button18.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Button18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button18.Location = New System.Drawing.Point(17, 279)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(114, 25)
        Me.Button18.TabIndex = 54
        Me.Button18.Text = "Low Alarm"
        Me.Button18.UseVisualStyleBackColor = False
        'Button17
        Me.Button17.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Button17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button17.Location = New System.Drawing.Point(147, 340)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(78, 25)
        Me.Button17.TabIndex = 53
        Me.Button17.Text = "Alarm 1"
        Me.Button17.UseVisualStyleBackColor = False
        Me.Button17.Visible = False
        'Button16
        Me.Button16.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Button16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button16.Location = New System.Drawing.Point(46, 340)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(78, 25)
        Me.Button16.TabIndex = 52
        Me.Button16.Text = "Alarm 2"
        Me.Button16.UseVisualStyleBackColor = False
        Me.Button16.Visible = False
        'Button14
        Me.Button14.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Button14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button14.Location = New System.Drawing.Point(17, 67)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(114, 25)
        Me.Button14.TabIndex = 51
        Me.Button14.Text = "High Alarm"
        Me.Button14.UseVisualStyleBackColor = False
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Info
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(149, 307)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(14, 15)
        Me.Label19.TabIndex = 50
        Me.Label19.Text = "0"
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Info
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(149, 260)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(14, 15)
        Me.Label18.TabIndex = 49
        Me.Label18.Text = "0"
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Info
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(149, 94)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(14, 15)
        Me.Label17.TabIndex = 48
        Me.Label17.Text = "0"
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Info
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(149, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(14, 15)
        Me.Label16.TabIndex = 47
        Me.Label16.Text = "0"
        'Form1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(686, 623)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.A_SETPOINT)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.frame5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.MAPISession1)
        Me.Controls.Add(Me.MAPIMessages1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.slider1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.PortB)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.MSChart2)
        Me.Controls.Add(Me.MSChart1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tank Display"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.slider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.frame5.ResumeLayout(False)
        Me.frame5.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        CType(Me.MAPISession1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MAPIMessages1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MSChart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MSChart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.A_SETPOINT.ResumeLayout(False)
        Me.A_SETPOINT.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
