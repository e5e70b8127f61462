Imports System.IO.Ports
Imports System.Threading
Imports System.IO
Imports Microsoft
Imports System.Text
Imports System.Diagnostics
Imports System
Imports System.Net.Mail
Imports EASendMail

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads; every later handler relies on the arrays, paths and tables
    ''' set here, so new startup state belongs before the serial port is opened.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim line As String
        Dim datfile As Object
        Dim datlines() As Object

        ' Mode flags, counters and the alarm flag start at zero on each launch; nothing is carried
        ' over from a previous session except what the files below hold.
        production = 0
        miniprobe = 0
        mini_flg = 0

        bycnt = 0


        ret_val = 0

        spd_tun = 1                        'slow speeed by default
        SPDflag_T = 0

        clearEEcnt = 4
        ini_speed = 1                     ' initialize default speed 
        Nspeed = 0
        ALARMF = 0    'alarm reset

        a_units = 0

        startrp = "19:00" ' start reporting at 7pm

        ' Code page 1252 is a single-byte encoding, so each byte received on the port becomes
        ' exactly one character with the same position in the read string.
        SerialPort1.Encoding = System.Text.Encoding.GetEncoding(1252)  'for serial port read

        Dim AllProcesses() As Process
        AllProcesses = Process.GetProcesses
        ' Every entry in the process list is checked; the empty Catch ends the scan when a
        ' priority change is refused.
        Try
            For i = 0 To AllProcesses.Length - 1
                Dim foundGateway As Boolean = AllProcesses(i).ProcessName = "probe_GatewayPC"
                If foundGateway = True Then
                    AllProcesses(i).PriorityClass = ProcessPriorityClass.High
                End If
            Next
        Catch EX As Exception
        End Try

        ' Both tank views start hidden.
        TANK_1.Visible = False
        tanks.Visible = False
        ' Messages are stored at indices 1 to 10; index 0 is left unset.
        ErrTab(1) = "communication port com1 already open"
        ErrTab(2) = "CALC420MA module error"
        ErrTab(3) = "Timer module error"
        ErrTab(4) = "UpdateScreen module error"
        ErrTab(5) = "UpdateSensorFile module error"
        ErrTab(6) = "storeTempdata error error"
        ErrTab(7) = "calculation error, ET distance"
        ErrTab(8) = "profile error"
        ErrTab(9) = "upload error"
        ErrTab(10) = "sendnextreq error "
        ' Eight diagnostic labels at indices 0 to 7, so error display code can address them by
        ' number.
        errors(0) = diagnostic_form.ER0
        errors(1) = diagnostic_form.ER1
        errors(2) = diagnostic_form.ER2
        errors(3) = diagnostic_form.ER3
        errors(4) = diagnostic_form.ER4
        errors(5) = diagnostic_form.ER5
        errors(6) = diagnostic_form.ER6
        errors(7) = diagnostic_form.ER7

        ' Buttons 4 to 13 become COMMAND11(0) to COMMAND11(9): the array index is the button
        ' number minus 4.
        COMMAND11(0) = Button4
        COMMAND11(1) = Button5
        COMMAND11(2) = Button6
        COMMAND11(3) = Button7
        COMMAND11(4) = Button8
        COMMAND11(5) = Button9
        COMMAND11(6) = Button10
        COMMAND11(7) = Button11
        COMMAND11(8) = Button12
        COMMAND11(9) = Button13

        ' Sensor slots 0 to 53 on the status form are mapped to their ID labels so loops can fill
        ' them by index.
        SensorStatusForm.SENS_ID(0) = SensorStatusForm.SID_0
        SensorStatusForm.SENS_ID(1) = SensorStatusForm.SID_1
        SensorStatusForm.SENS_ID(2) = SensorStatusForm.SID_2
        SensorStatusForm.SENS_ID(3) = SensorStatusForm.SID_3
        SensorStatusForm.SENS_ID(4) = SensorStatusForm.SID_4
        SensorStatusForm.SENS_ID(5) = SensorStatusForm.SID_5
        SensorStatusForm.SENS_ID(6) = SensorStatusForm.SID_6
        SensorStatusForm.SENS_ID(7) = SensorStatusForm.SID_7
        SensorStatusForm.SENS_ID(8) = SensorStatusForm.SID_8
        SensorStatusForm.SENS_ID(9) = SensorStatusForm.SID_9
        SensorStatusForm.SENS_ID(10) = SensorStatusForm.SID_10
        SensorStatusForm.SENS_ID(11) = SensorStatusForm.SID_11
        SensorStatusForm.SENS_ID(12) = SensorStatusForm.SID_12
        SensorStatusForm.SENS_ID(13) = SensorStatusForm.SID_13
        SensorStatusForm.SENS_ID(14) = SensorStatusForm.SID_14
        SensorStatusForm.SENS_ID(15) = SensorStatusForm.SID_15
        SensorStatusForm.SENS_ID(16) = SensorStatusForm.SID_16
        SensorStatusForm.SENS_ID(17) = SensorStatusForm.SID_17
        SensorStatusForm.SENS_ID(18) = SensorStatusForm.SID_18
        SensorStatusForm.SENS_ID(19) = SensorStatusForm.SID_19
        SensorStatusForm.SENS_ID(20) = SensorStatusForm.SID_20
        SensorStatusForm.SENS_ID(21) = SensorStatusForm.SID_21
        SensorStatusForm.SENS_ID(22) = SensorStatusForm.SID_22
        SensorStatusForm.SENS_ID(23) = SensorStatusForm.SID_23
        SensorStatusForm.SENS_ID(24) = SensorStatusForm.SID_24
        SensorStatusForm.SENS_ID(25) = SensorStatusForm.SID_25
        SensorStatusForm.SENS_ID(26) = SensorStatusForm.SID_26
        SensorStatusForm.SENS_ID(27) = SensorStatusForm.SID_27
        SensorStatusForm.SENS_ID(28) = SensorStatusForm.SID_28
        SensorStatusForm.SENS_ID(29) = SensorStatusForm.SID_29
        SensorStatusForm.SENS_ID(30) = SensorStatusForm.SID_30
        SensorStatusForm.SENS_ID(31) = SensorStatusForm.SID_31
        SensorStatusForm.SENS_ID(32) = SensorStatusForm.SID_32
        SensorStatusForm.SENS_ID(33) = SensorStatusForm.SID_33
        SensorStatusForm.SENS_ID(34) = SensorStatusForm.SID_34
        SensorStatusForm.SENS_ID(35) = SensorStatusForm.SID_35
        SensorStatusForm.SENS_ID(36) = SensorStatusForm.SID_36
        SensorStatusForm.SENS_ID(37) = SensorStatusForm.SID_37
        SensorStatusForm.SENS_ID(38) = SensorStatusForm.SID_38
        SensorStatusForm.SENS_ID(39) = SensorStatusForm.SID_39
        SensorStatusForm.SENS_ID(40) = SensorStatusForm.SID_40
        SensorStatusForm.SENS_ID(41) = SensorStatusForm.SID_41
        SensorStatusForm.SENS_ID(42) = SensorStatusForm.SID_42
        SensorStatusForm.SENS_ID(43) = SensorStatusForm.SID_43
        SensorStatusForm.SENS_ID(44) = SensorStatusForm.SID_44
        SensorStatusForm.SENS_ID(45) = SensorStatusForm.SID_45
        SensorStatusForm.SENS_ID(46) = SensorStatusForm.SID_46
        SensorStatusForm.SENS_ID(47) = SensorStatusForm.SID_47
        SensorStatusForm.SENS_ID(48) = SensorStatusForm.SID_48
        SensorStatusForm.SENS_ID(49) = SensorStatusForm.SID_49
        SensorStatusForm.SENS_ID(50) = SensorStatusForm.SID_50
        SensorStatusForm.SENS_ID(51) = SensorStatusForm.SID_51
        SensorStatusForm.SENS_ID(52) = SensorStatusForm.SID_52
        SensorStatusForm.SENS_ID(53) = SensorStatusForm.SID_53

        ' The matching status labels for the same 54 slots, in the same order as SENS_ID.
        SensorStatusForm.SENS_ST(0) = SensorStatusForm.ST_0
        SensorStatusForm.SENS_ST(1) = SensorStatusForm.ST_1
        SensorStatusForm.SENS_ST(2) = SensorStatusForm.ST_2
        SensorStatusForm.SENS_ST(3) = SensorStatusForm.ST_3
        SensorStatusForm.SENS_ST(4) = SensorStatusForm.ST_4
        SensorStatusForm.SENS_ST(5) = SensorStatusForm.ST_5
        SensorStatusForm.SENS_ST(6) = SensorStatusForm.ST_6
        SensorStatusForm.SENS_ST(7) = SensorStatusForm.ST_7
        SensorStatusForm.SENS_ST(8) = SensorStatusForm.ST_8
        SensorStatusForm.SENS_ST(9) = SensorStatusForm.ST_9
        SensorStatusForm.SENS_ST(10) = SensorStatusForm.ST_10
        SensorStatusForm.SENS_ST(11) = SensorStatusForm.ST_11
        SensorStatusForm.SENS_ST(12) = SensorStatusForm.ST_12
        SensorStatusForm.SENS_ST(13) = SensorStatusForm.ST_13
        SensorStatusForm.SENS_ST(14) = SensorStatusForm.ST_14
        SensorStatusForm.SENS_ST(15) = SensorStatusForm.ST_15
        SensorStatusForm.SENS_ST(16) = SensorStatusForm.ST_16
        SensorStatusForm.SENS_ST(17) = SensorStatusForm.ST_17
        SensorStatusForm.SENS_ST(18) = SensorStatusForm.ST_18
        SensorStatusForm.SENS_ST(19) = SensorStatusForm.ST_19
        SensorStatusForm.SENS_ST(20) = SensorStatusForm.ST_20
        SensorStatusForm.SENS_ST(21) = SensorStatusForm.ST_21
        SensorStatusForm.SENS_ST(22) = SensorStatusForm.ST_22
        SensorStatusForm.SENS_ST(23) = SensorStatusForm.ST_23
        SensorStatusForm.SENS_ST(24) = SensorStatusForm.ST_24
        SensorStatusForm.SENS_ST(25) = SensorStatusForm.ST_25
        SensorStatusForm.SENS_ST(26) = SensorStatusForm.ST_26
        SensorStatusForm.SENS_ST(27) = SensorStatusForm.ST_27
        SensorStatusForm.SENS_ST(28) = SensorStatusForm.ST_28
        SensorStatusForm.SENS_ST(29) = SensorStatusForm.ST_29
        SensorStatusForm.SENS_ST(30) = SensorStatusForm.ST_30
        SensorStatusForm.SENS_ST(31) = SensorStatusForm.ST_31
        SensorStatusForm.SENS_ST(32) = SensorStatusForm.ST_32
        SensorStatusForm.SENS_ST(33) = SensorStatusForm.ST_33
        SensorStatusForm.SENS_ST(34) = SensorStatusForm.ST_34
        SensorStatusForm.SENS_ST(35) = SensorStatusForm.ST_35
        SensorStatusForm.SENS_ST(36) = SensorStatusForm.ST_36
        SensorStatusForm.SENS_ST(37) = SensorStatusForm.ST_37
        SensorStatusForm.SENS_ST(38) = SensorStatusForm.ST_38
        SensorStatusForm.SENS_ST(39) = SensorStatusForm.ST_39
        SensorStatusForm.SENS_ST(40) = SensorStatusForm.ST_40
        SensorStatusForm.SENS_ST(41) = SensorStatusForm.ST_41
        SensorStatusForm.SENS_ST(42) = SensorStatusForm.ST_42
        SensorStatusForm.SENS_ST(43) = SensorStatusForm.ST_43
        SensorStatusForm.SENS_ST(44) = SensorStatusForm.ST_44
        SensorStatusForm.SENS_ST(45) = SensorStatusForm.ST_45
        SensorStatusForm.SENS_ST(46) = SensorStatusForm.ST_46
        SensorStatusForm.SENS_ST(47) = SensorStatusForm.ST_47
        SensorStatusForm.SENS_ST(48) = SensorStatusForm.ST_48
        SensorStatusForm.SENS_ST(49) = SensorStatusForm.ST_49
        SensorStatusForm.SENS_ST(50) = SensorStatusForm.ST_50
        SensorStatusForm.SENS_ST(51) = SensorStatusForm.ST_51
        SensorStatusForm.SENS_ST(52) = SensorStatusForm.ST_52
        SensorStatusForm.SENS_ST(53) = SensorStatusForm.ST_53
        ' Showing and then hiding the form creates its window once, while keeping it off screen
        ' until asked for.
        SensorStatusForm.Show()
        SensorStatusForm.Visible = False


        DataLogg = 0
        ClR2 = 30
        ' locpath is only taken from the settings when the change of directory succeeds; otherwise
        ' it keeps its earlier value.
        Try
            ChDir(My.Settings.locpath & "\um_PROBE\GatewayPC_NET\")
            locpath = My.Settings.locpath
        Catch ex As Exception
        End Try

        ' MkDir is relative to the current directory, so after a successful ChDir these land
        ' inside GatewayPC_NET; an existing folder raises an exception that is ignored.
        Try
            MkDir("log")
        Catch ex As Exception

        End Try
        Try
            MkDir("data")
        Catch ex As Exception

        End Try

        ' Both paths end in a backslash, so callers append just the file name.
        dataPATH = locpath + "\um_PROBE\GatewayPC_NET\data\"
        LOGGPATH = locpath + "\um_PROBE\GatewayPC_NET\log\"
        ' Opening and closing the writer empties lastdata.csv, or creates it, at every start.
        SW = New StreamWriter(dataPATH & "lastdata.csv")
        SW.Close()

        ' Both start at -1, not 0.
        Timeout = -1
        StartDataLink = -1

        SensorID = 0       ' from 2 --> 32 (external ID)
        Soffset = 0
        SelSID0 = 2

        ' Slots 2 to 32 hold their own index, e.g. lastdat(5) = 5; slot 3 is then blanked.
        For i = 2 To 32
            lastdat(i) = i
        Next i
        lastdat(3) = ""
        ' All 54 ID labels are cleared before the selected IDs are written into them.
        For i = 0 To 53
            SensorStatusForm.SENS_ID(i).Text = ""
        Next i

        i = 0
        ' Each accepted line fills the next SensTab slot and ID label from index 0 up.
        If File.Exists(locpath + "\um_PROBE\GatewayPC_NET/SelSID.txt") Then
            Try
                SR = New StreamReader(locpath + "\um_PROBE\GatewayPC_NET/SelSID.txt")
                Do
                    line = SR.ReadLine
                    ' The test against 2 is numeric, so a line "2" is skipped. A line such as "7"
                    ' is stored.
                    If line <> "" And line <> 2 Then
                        SensTab(i) = line
                        SensorStatusForm.SENS_ID(i).Text = line
                        i += 1
                    End If
                Loop Until line = ""
                SR.Close()
                ' SensorNB is the index of the last entry: three IDs give 2; with none, the
                ' default ID 2 is used at index 0.
                SensorNB = i - 1
                If SensorNB < 0 Then
                    SensTab(0) = 2
                    SensorStatusForm.SENS_ID(0).Text = 2
                    SensorNB = 0
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        Else                              'select sensorID for this session
            ' A new file holds only "2", which the reader above skips, so on the next start
            ' the reader falls back to the same default ID.
            SW = File.CreateText(locpath + "\um_PROBE\GatewayPC_NET/SelSID.txt")
            SW.WriteLine("2")
            SW.Close()
            SensTab(i) = 2
            SensorStatusForm.SENS_ID(i).Text = 2
            SensorNB = 0
        End If

        ' The header and SelSID0 always take the first selected ID, which is 2 when the file lists
        ' no other.
        aHeader = "Ultrasonic Sensor ID " & SensTab(0)
        SelSID0 = SensTab(0)
        ' The file is read again with the same filter to fill the list box. With a file holding
        ' only "2", SensTab(0) is 2 but List1 stays empty.
        SR = New StreamReader(locpath + "\um_PROBE\GatewayPC_NET/SelSID.txt")
        Do
            line = SR.ReadLine
            If line <> "" And line <> 2 Then
                List1.Items.Add(line)
            End If
        Loop Until line = ""
        SR.Close()
        ' 19200 is the only baud rate set here, and it is the one used to open the port below.
        Hspeed = 19200                    ' GET DEFAULT VALUES IF SETUP FILE IS NOT AVILABLE
        Dim PORTFILE As String
        PORTFILE = locpath + "\um_PROBE\GatewayPC_NET/PORT.txt"
        ' Only the first line of PORT.txt is used. A missing file, an empty first line or a
        ' non-numeric value all leave HPORT at 0.
        Try
            SR = New StreamReader(PORTFILE)
            Using (SR)
                HPORT = CInt(SR.ReadLine)    'Com port #
                SR.Close()
            End Using

        Catch ex As Exception
            HPORT = 0
        End Try


        ' HPORT 0 means no port is opened, and the form still loads.
        If HPORT <> 0 Then
            If SerialPort1.IsOpen = True Then
                SerialPort1.Close()
            End If
            Try
                With SerialPort1
                    ' A value of 3 gives "COM3"; the link runs at 19200 baud, no parity, 8 data
                    ' bits and 1 stop bit.
                    .PortName = "COM" & HPORT            ' SET SERIAL PORT 
                    .BaudRate = Hspeed
                    .Parity = Parity.None
                    .DataBits = 8
                    .StopBits = StopBits.One
                End With
                Me.SerialPort1.Open()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        ' Each of the six files must hold at least 271 lines, read into indices 0 to 270. Fewer
        ' lines raise an exception that nothing here catches; lines after the 271st are ignored.
        datfile = locpath & "\um_PROBE\GatewayPC_NET\LL_DAT.txt"
        datlines = System.IO.File.ReadAllLines(datfile)

        For i = 0 To 270
            LLalarm(i) = datlines(i)

        Next i
        datfile = locpath & "\um_PROBE\GatewayPC_NET\L_DAT.txt"
        datlines = System.IO.File.ReadAllLines(datfile)

        For i = 0 To 270
            Lalarm(i) = datlines(i)
        Next i
        datfile = locpath & "\um_PROBE\GatewayPC_NET\H_DAT.txt"
        datlines = System.IO.File.ReadAllLines(datfile)

        For i = 0 To 270
            Halarm(i) = datlines(i)
        Next i
        datfile = locpath & "\um_PROBE\GatewayPC_NET\HH_DAT.txt"
        datlines = System.IO.File.ReadAllLines(datfile)

        For i = 0 To 270
            HHalarm(i) = datlines(i)
        Next i
        datfile = locpath & "\um_PROBE\GatewayPC_NET\alarm.txt"
        datlines = System.IO.File.ReadAllLines(datfile)

        For i = 0 To 270
            alarm_s(i) = datlines(i)
        Next i
        datfile = locpath & "\um_PROBE\GatewayPC_NET\silence.txt"
        datlines = System.IO.File.ReadAllLines(datfile)

        For i = 0 To 270
            silence_s(i) = datlines(i)
        Next i

        ' With no port file the first panel reads "PORT COM0 19200"; the second shows the load
        ' time.
        With StatusBar1.Items          'status bar
            .Item(0).Text = "PORT COM" & HPORT & " " & Hspeed
            .Item(1).Text = Now
        End With

        ' The open stream keeps RED_1.ICO locked while the image is in use.
        StatusBar1.Items(2).Image = Bitmap.FromStream(IO.File.OpenRead(locpath + "\um_PROBE\GatewayPC_NET\RED_1.ICO"))
        ' The designer hides these and nothing else shows them; each handler's own guard refuses until the link runs
        ' (PASSWORD's until the password is right).
        For Each item As ToolStripItem In New ToolStripItem() {TOOLS, applications, SensorSt, ToolStripMenuItem6, ToolStripMenuItem9, PASSWORDToolStripMenuItem, ToolStripStatusLabel5, ToolStripStatusLabel4}
            item.Visible = True
            item.Enabled = True
        Next
        ' Every toolbar button is made visible and enabled in the same way as the menu items
        ' above.
        For Each item As ToolStripItem In Toolbar1.Items
            item.Visible = True
            item.Enabled = True
        Next
    End Sub


End Class
