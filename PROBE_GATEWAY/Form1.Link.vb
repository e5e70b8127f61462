' Handles the gateway's toolbar and menu actions and drives a polled serial link to the probes. A
' port picked from PortB opens SerialPort1. Each DataReceived event is marshalled to the form's
' thread, where receive_thread gathers bytes and, when a 7-byte reply arrives, hands it on.
' Timer1_Tick runs the request cycle through the shared flags OutFlag, Timeout, DataReceived and
' retscn. During a sensor upload it also uses scanDB and Soffset to walk SensTabM.
' ToolStripButton4_Click starts an upload by seeding those flags, so Timer1's next tick sends the
' first request.
Imports System.IO.Ports
Imports System.IO
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Threading
Imports SymbolFactoryDotNet
Imports EASendMail
Imports Microsoft.Win32
Imports System.Net.NetworkInformation
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CALIB20.Click

        ' Calibration is offered only while every activity flag is zero. This handler only raises
        ' FTcalibration after confirmation, and ToolStripButton5_Click clears it again.
        If StartDataLink = 0 And CalibInProgress = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            Dim a, b
            a = "20 mA distance calib. ?"
            b = MsgBox(a, MsgBoxStyle.OkCancel)
            If b = vbOK Then
                FTcalibration = 1
            End If
        Else
            MsgBox("start data link & profile logging has to be off")
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CALIB4.Click

        ' Same guard as the 20 mA handler, but it raises ETcalibration, which
        ' ToolStripButton5_Click also clears.
        If StartDataLink = 0 And CalibInProgress = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            Dim a, b
            a = "4 mA distance calib. ?"
            b = MsgBox(a, MsgBoxStyle.OkCancel)
            If b = vbOK Then
                ETcalibration = 1
            End If
        Else
            MsgBox("start data link & profile logging has to be off")
        End If
    End Sub

    Public Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        ' The upload starts only while the port list is closed and the button is checked.
        ' Otherwise the button is forced back to checked.
        If PortB.Visible = False And ToolStripButton4.CheckState = CheckState.Checked Then
            ' The per-tank Timer1 instances stop so they don't refresh displays during the upload.
            ' scanDB = 1 with Soffset = 0 starts the walk at the first sensor. DataReceived = 2
            ' with Timeout = -1 makes this form's Timer1 send a request on its next tick, and
            ' retries are counted in retscn.
            ModRTUready = 2
            TANK_1.Timer1.Enabled = False
            TANK_2.Timer1.Enabled = False
            TANK_3.Timer1.Enabled = False
            TANK_4.Timer1.Enabled = False
            TANK_5.Timer1.Enabled = False
            TANK_6.Timer1.Enabled = False
            TANK_7.Timer1.Enabled = False
            TANK_8.Timer1.Enabled = False
            CUSTOM_TANKS.Timer1.Enabled = False
            CUSTOM_TANKS.scanmsg.Text = " Uploading Sensors Data, WAIT "
            modbFP = 0
            rateTD = 0
            OutFlag = 0
            oilapplication = 0
            DataReceived = 2
            ModRTU = 0
            Timeout = -1
            ClR2 = 30
            scanDB = 1
            Soffset = 0
            tmsgid = 0
            Timer1.Enabled = True
            UploadFlag = 0
            UploadFlg0 = 0
            StartDataLink = 0
            SPDflag_T = 0
            SPDflag = 0
            clearEEcnt = 4
            clearEE = 0
            Timer3.Enabled = True
            If Me.WindowState <> FormWindowState.Minimized Then
                CUSTOM_TANKS.WindowState = FormWindowState.Normal
                CUSTOM_TANKS.Show()
                Me.WindowState = FormWindowState.Minimized
            End If
            ' The first upload step asks the first tank's probe, as Timer1 does for each later one.
            SelSID0 = SensTabM(Soffset)
            ' The controls that could start another upload or change the port stay disabled after
            ' the upload begins.
            ToolStripButton4.Checked = False
            ToolStripButton4.Enabled = False
            ToolStripMenuItem2.Enabled = False
            SelSIDtoDis.Enabled = False
            Button3.Enabled = False
        Else
            ToolStripButton4.Checked = True
        End If

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        ' Refused while form3fl or logprof is set. Otherwise it stops both timers, clears every
        ' calibration and dead-zone flag, and sets StartDataLink = 1. The calibration, upload and
        ' calibration-display handlers each test StartDataLink, so this state changes what they
        ' allow.
        If form3fl = 0 And logprof = 0 Then
            ToolStripButton4.Checked = False
            firstpass = 0
            Timer1.Enabled = False
            bycnt = 0
            Toolbar1.Items(3).Enabled = False
            Toolbar1.Items(1).Enabled = True
            StartDataLink = 1
            FTcalibration = 0
            ETcalibration = 0
            TTcalibration = 0
            OutFlag = 0
            Timeout = -1
            OILCOUNTER = 0
            oildata = 0
            form2Flg = 0
            Calibration_Data.Close()
            hh_dz = 0
            h_dz = 0
            ll_dz = 0
            l_dz = 0
            Form2.Visible = False
            Timer3.Enabled = False
            For I = 1 To 3
                Toolbar1.Items(I).Enabled = True
            Next
            StatusBar1.Items(2).Text = "Data Link stopped"
            ' The red icon is loaded from the install folder under locpath, so a missing file
            ' raises an exception from this handler.
            StatusBar1.Items(2).Image = System.Drawing.Image.FromStream(IO.File.OpenRead(CStr(locpath) & "\um_PROBE\GatewayPC_NET\RED_1.ICO"))
        Else
            MsgBox("Stop profile logging and profile display")
            ToolStripButton5.Checked = False
        End If

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FILE_MENU.Click

    End Sub

    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        emailadres = InputBox("", "Enter EMAIL address to send profile")


    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SEND_PROFILE_MENU.Click

        ' EMAIL.txt must already hold at least eight lines, because entries 0 to 7 are overwritten
        ' by index.
        Dim lines() As String
        Dim locfil
        locfil = CStr(locpath) & "\um_PROBE\GatewayPC_NET\EMAIL.txt"
        lines = File.ReadAllLines(locfil)
        mail_from = InputBox("", "EMAIL Address From: ")
        lines(0) = mail_from
        ' Each prompt appears only if the previous answer was non-empty. Cancelling an InputBox
        ' returns an empty string, which ends the chain before WriteAllLines, so the file keeps
        ' its old contents.
        If mail_from <> "" Then
            mail_to = InputBox("", "EMAIL Address To: ")
            lines(1) = mail_to
            If mail_to <> "" Then
                mail_user = InputBox("", "Internet access USER ID: ")
                lines(2) = mail_user
                If mail_user <> "" Then
                    mail_pasw = InputBox("", "USER password: ")
                    lines(3) = mail_pasw
                    If mail_pasw <> "" Then
                        SMTP_ADR = InputBox("", "SMTP MAIL SERVER ADDRESS: ")
                        lines(4) = SMTP_ADR
                        If SMTP_ADR <> "" Then
                            SMTP_PORT = InputBox("", "SMTP MAIL SERVER PORT Number: ")
                            lines(5) = SMTP_PORT
                            If SMTP_PORT <> "" Then
                                smtp_encr = InputBox("", "SMTP SERVER SSL Encryption: 1 for YES, 0 for NO")
                                If smtp_encr <> "" Then
                                    lines(6) = smtp_encr
                                    If smtp_encr <> "" Then
                                        ' The CC entry is the only one saved even when left empty.
                                        lines(7) = InputBox("", "CC ")

                                        System.IO.File.WriteAllLines(locfil, lines)


                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click

    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click

        Try
            ' Process.Start opens the PDF with the viewer Windows associates with it. Any failure,
            ' such as a missing file, is shown as a message instead of being thrown.
            Process.Start((CStr(locpath) & "\um_PROBE\GatewayPC_NET\FAQ.pdf"))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click


        Try
            Process.Start((CStr(locpath) & "\um_PROBE\GatewayPC_NET\Help_Tank_Display.pdf"))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        aboutB.Show()

    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim N As Integer
        ' Indexed by port number; 1000 marks an absent port. This lists ports in numeric order, so
        ' COM10 follows COM9. Port numbers must be 0..99 to fit the table.
        Dim ComArry(0 To 99) As Integer
        Dim ComPort As String
        ' The menu item toggles the port list: the first click fills and shows it, the next click
        ' hides it.
        If PortB.Visible = False Then
            PortB.Visible = True
            For N = 0 To PortB.Items.Count - 1
                PortB.Items.Clear()
            Next
            For N = 0 To 99
                ComArry(N) = 1000
            Next N

            ' Names of length 4, such as "COM7", take their last digit. Names of length 5, such as
            ' "COM12", take their last two digits. Other lengths are skipped. For example, with
            ' COM12 and COM3 present, the list reads "com3" and then "com12".
            For Each sp As String In My.Computer.Ports.SerialPortNames
                ComPort = sp
                If Len(ComPort) = 4 Then
                    N = Convert.ToInt32(Microsoft.VisualBasic.Right(ComPort, 1), 10)
                    ComArry(N) = N
                ElseIf Len(ComPort) = 5 Then
                    N = Convert.ToInt32(Microsoft.VisualBasic.Right(ComPort, 2), 10)
                    ComArry(N) = N
                End If

            Next
            For N = 0 To 99
                If ComArry(N) <> 1000 Then
                    PortB.Items.Add("com" & ComArry(N))
                End If
            Next N

        ElseIf PortB.Visible Then
            PortB.Visible = False
        End If


    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click

        ' The calibration window can be toggled only while StartDataLink is 0. Showing it sets
        ' form2Flg, which ToolStripButton5_Click resets.
        If StartDataLink = 0 Then
            If Calibration_Data.Visible = False Then
                Calibration_Data.Visible = True
                form2Flg = 1
            Else
                Calibration_Data.Visible = False
            End If
        Else
            MsgBox("Start Data Link")
        End If
    End Sub

    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' Invoke runs the srPORT delegate synchronously on the form's thread, so the serial event
        ' thread waits until it finishes. Exceptions from the call are discarded, so this handler
        ' never raises one.
        Try
            Me.Invoke(srPORT)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Holds the error type from the serial event thread so error_thread can read it after the
    ''' Invoke crosses to the form's thread.
    ''' </summary>
    Private lastSerialError As SerialError

    Private Sub SerialPort1_ErrorReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles SerialPort1.ErrorReceived
        Try
            lastSerialError = e.EventType
            Me.Invoke(srERROR)

        Catch ex As Exception
        End Try
    End Sub
    Public Sub receive_thread()

        ' Reads everything waiting into bytes, starting at offset bycnt, so replies split across
        ' several events are joined. bycnt is the running count, and Timer1_Tick resets it to 0.
        ret_val = SerialPort1.Read(bytes, bycnt, SerialPort1.BytesToRead)

        bycnt += ret_val

        ret_val = 0

        ' A reply is accepted only when a request is outstanding (OutFlag = 1), the link is in
        ' mode 2, and exactly 7 bytes have arrived. A count that passes 7 is not handled here and
        ' stays until Timer1 resets bycnt on timeout.
        If OutFlag = 1 And bycnt = 7 And ModRTUready = 2 Then

            For i As Integer = 0 To bycnt - 1
                InBuffer = InBuffer & (ChrW(bytes(i)))
            Next
            bycnt = 0
            ' Timeout = -1 stops Timer1's countdown. Clearing OutFlag after UpdateSensorFile lets
            ' Timer1's reply and send branches run again.
            Timeout = -1

            UpdateSensorFile()

            OutFlag = 0

        End If


    End Sub

    Public Sub error_thread()

        ' Each of the five SerialError values gets its own message box. Because the serial thread
        ' waits inside Invoke, the value read here is the one stored just before.
        Dim X As SerialError = lastSerialError
        Select Case X
            Case SerialError.Frame
                MsgBox("Frame Error in data link")
            Case SerialError.Overrun
                MsgBox("Overrun Error in data link")
            Case SerialError.RXOver
                MsgBox(" Receive buffer overflow in data link")
            Case SerialError.RXParity
                MsgBox("Parity Error in data link")
            Case SerialError.TXFull
                MsgBox("Transmit buffer overflow in data link")
        End Select

    End Sub
    Private Sub AxMSChart1_ChartSelected(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_ChartSelectedEvent)

    End Sub
    Private Sub PortB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortB.SelectedIndexChanged
        ' List entries have the form "comN", so the number after "com" becomes HPORT, using the
        ' same 4- and 5-character rule as the port list.
        If PortB.SelectedItem <> (Nothing) Then
            Dim port As String
            PortB.Visible = False
            port = PortB.SelectedItem.ToString

            If Len(port) = 4 Then
                HPORT = Convert.ToInt32(Microsoft.VisualBasic.Right(port, 1), 10)
            ElseIf Len(port) = 5 Then
                HPORT = Convert.ToInt32(Microsoft.VisualBasic.Right(port, 2), 10)
            End If


            ' PortName can't be changed while the port is open, so an open port is closed before
            ' it is reconfigured.
            If SerialPort1.IsOpen = True Then
                SerialPort1.Close()
            End If

            Try
                ' The line runs at Hspeed baud with 8 data bits, no parity and one stop bit. If
                ' Open fails, the message is shown and the status bar below is still updated.
                With SerialPort1
                    .PortName = port 'just the naked portname, no more string manipulations needed
                    .BaudRate = Hspeed
                    .Parity = Parity.None
                    .DataBits = 8
                    .StopBits = StopBits.One

                End With

                SerialPort1.Open()


            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

            StatusBar1.Items(0).Text = ("Port " & port & " " & Hspeed)

            ' Yes replaces PORT.txt with a single line holding HPORT. No leaves the file
            ' unchanged, but the newly opened port stays in use.
            Dim result As Integer = MsgBox("Save PORT NUMBER: " & HPORT & " ?", MsgBoxStyle.YesNo)
            If result = MsgBoxResult.Yes Then
                If File.Exists(locpath & "\um_PROBE\GatewayPC_NET/PORT.txt") Then
                    Kill(locpath & "\um_PROBE\GatewayPC_NET/PORT.txt")
                End If
                Dim filename As String
                filename = locpath & "\um_PROBE\GatewayPC_NET/PORT.txt"
                Try
                    Using outfile As New StreamWriter(filename)
                        outfile.WriteLine(HPORT)

                        outfile.Close()
                    End Using

                Catch ex As Exception
                    MsgBox(ex.ToString)

                End Try
            ElseIf result = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' All polling runs only in link mode 2, which ToolStripButton4_Click sets before an
        ' upload.
        If ModRTUready = 2 Then
            ' Auto-scan counts ticks and moves on once the count passes autoscanTM. With
            ' autoscanTM = 5, the sensor changes on every sixth tick. Soffset runs from 0 to
            ' SensorNB inclusive and then wraps, so SensTabM needs SensorNB + 1 entries.
            If autoscanF = 1 And scanDB = 0 Then
                autoscanCNT += 1

                If autoscanCNT > autoscanTM Then

                    Soffset = Soffset + 1
                    autoscanCNT = 0
                    If Soffset > SensorNB Then
                        Soffset = 0
                    End If
                    SelSID0 = SensTabM(Soffset)

                    ret_val = 0
                    spd_tun = 0
                    SPDflag_T = 0
                    UploadFlag = 0
                    modbFP = 21
                    ModRTUready = 2

                    MODINI = 0
                    dzwonek = 0
                    SensorID = 0
                    CUSTOM_TANKS.Text = "Sensor ID " & SelSID0
                    ' OutFlag = 0 with DataReceived = 2 drops any pending request, so the
                    ' DataReceived = 2 branch below sends to the new sensor on this same tick.
                    OutFlag = 0
                    DataReceived = 2
                    Timeout = -1

                End If
            End If
            ' Timeout = -1 means no countdown: it is never decremented and never equals 0, so the
            ' timeout branch can fire only after a positive value counts down.
            If Timeout > 0 And OutFlag = 1 Then
                Timeout -= 1
            End If
            If OutFlag = 1 And Timeout = 0 Then
                ' retscn is tested before it is incremented. After a reply sets it to 0, six
                ' timeouts raise it to 6, and the seventh timeout during an upload adds the sensor
                ' to NOSDAT and moves to the next one. The next sensor then starts with retscn =
                ' 1.
                If scanDB = 1 And retscn = 6 And autoscanF = 0 Then
                    retscn = 0
                    CUSTOM_TANKS.NOSDAT.Visible = True
                    CUSTOM_TANKS.NOSDAT.Text = CUSTOM_TANKS.NOSDAT.Text & CStr(SelSID0) & " , "
                    tmsgid += 1
                    Soffset = Soffset + 1
                    ' Past the last sensor, the upload ends and "UPLOAD DONE" is shown, prefixed
                    ' to the no-data list if any sensor failed (tmsgid counts them).
                    If Soffset > SensorNB Then
                        scanDB = 0
                        Soffset = 0
                        SelSID0 = SensTabM(Soffset)
                        modbFP = 21
                        OutFlag = 0
                        DataReceived = 2
                        Timeout = -1
                        CUSTOM_TANKS.scanmsg.Visible = False
                        CUSTOM_TANKS.NOSDAT.Visible = True
                        If tmsgid <> 0 Then
                            CUSTOM_TANKS.NOSDAT.Text = "UPLOAD DONE, " & CUSTOM_TANKS.NOSDAT.Text
                        Else
                            CUSTOM_TANKS.NOSDAT.Text = "UPLOAD DONE"
                        End If
                    Else
                        SelSID0 = SensTabM(Soffset)
                    End If
                End If
                ' Every timeout ends by clearing the state and sending a new request, whether it
                ' is a retry of the same sensor or the first request to the next one. This reset
                ' also overrides the DataReceived = 2 set just above.
                bycnt = 0
                DataReceived = 0
                Timeout = -1
                OutFlag = 0
                retscn += 1
                SendNextReq()
            End If

            If RPFLAG = 1 Then
                rptim = Format(TimeOfDay, "HH:mm")

                ' rptim has minute resolution, so the report would match on many ticks within the
                ' minute. reportf latches after the first match, so Button4_Click runs once, and
                ' it is cleared once the minute differs. With startrp = "08:00", the report fires
                ' once at 08:00 and can fire again the next day.
                If rptim = startrp And reportf = 0 Then

                    reportf = 1
                    CUSTOM_TANKS.Button4_Click(1, e)
                End If
                If rptim <> startrp And reportf = 1 Then
                    reportf = 0
                End If
            End If

            If DataReceived = 1 And OutFlag = 0 Then
                ' A reply ends the retry count for this request, so a sensor is skipped only after
                ' consecutive timeouts.
                retscn = 0
                DataReceived = 0

                ' A first character below code 30 is treated as a reply frame and shown. From 30
                ' up the buffer is discarded and polling continues.
                If InBuffer <> "" And AscW(Mid(InBuffer, 1, 1)) < 30 Then

                    UpdateScreen()
                    WorkBuff = ""
                    bycnt = 0
                    Timeout = -1
                    SendNextReq()
                ElseIf AscW(Mid(InBuffer, 1, 1)) >= 30 Then
                    bycnt = 0
                    WorkBuff = ""
                    bycnt = 0
                    Timeout = -1
                    SendNextReq()

                End If
            End If
            ' DataReceived = 2 means "send now". ToolStripButton4_Click, the auto-scan switch and
            ' the upload steps set it to start the next request without waiting for a reply.
            If DataReceived = 2 Then

                OutFlag = 0
                bycnt = 0
                DataReceived = 0
                Timeout = -1
                SendNextReq()
            End If

            ' modbFP = 17 is taken as the end of the current sensor's upload. The next sensor
            ' starts again from modbFP = 0. After the last sensor, the upload finishes the same
            ' way as the timeout path and leaves modbFP = 21.
            If scanDB = 1 And modbFP = 17 Then
                Soffset += 1

                If Soffset > SensorNB Then
                    scanDB = 0
                    Soffset = 0
                    SelSID0 = SensTabM(Soffset)

                    modbFP = 21


                    OutFlag = 0
                    DataReceived = 2
                    Timeout = -1
                    CUSTOM_TANKS.scanmsg.Visible = False
                    CUSTOM_TANKS.NOSDAT.Visible = True
                    If tmsgid <> 0 Then
                        CUSTOM_TANKS.NOSDAT.Text = "UPLOAD DONE, " & CUSTOM_TANKS.NOSDAT.Text
                    Else
                        CUSTOM_TANKS.NOSDAT.Text = "UPLOAD DONE"
                    End If

                Else
                    SelSID0 = SensTabM(Soffset)

                    modbFP = 0
                    OutFlag = 0
                    DataReceived = 2
                    Timeout = -1
                End If

            End If
        End If
    End Sub

    Private Sub ResettoDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResettoDefaults.Click

        ' Reset is allowed only when idle and Radar = 1. It only raises request flags, and
        ' WindOutF is also raised when the calibration form shows wind output as ON.
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 And Radar = 1 Then
            If Calibration_Data.Wind.Text = "ON" Then
                WindOutF = 1
            End If
            pipeFlag = 2
            radarFilter = 2
            ResetDefaults = 1
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If
    End Sub


    Private Sub Celsius_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tempc.Click
        ' Applies only to non-radar units, and only when switching from Fahrenheit. The chart is
        ' rescaled to -40 to 60.
        If Radar = 0 Then

            If tempc.Checked = False Then
                tempc.Checked = True
                tempfr.Checked = False
                TEMPF = 0

                With temp_form.MSChart3

                    .Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale.Maximum = 60
                    .Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale.Minimum = -40
                    .Title.Text = " TEMPERATURE IN C SCALE "
                End With

                ' The 60-entry TempTab, the 10-point TempGraph and TGoffset are cleared so
                ' readings taken in the other scale aren't plotted against the new axis before
                ' tempSensor runs.
                For C = 0 To 59
                    TempTab(C) = 0
                Next C
                TGoffset = 0
                For Tj = 1 To 10
                    TempGraph(Tj) = 0
                Next Tj
                tempSensor()
            End If
        End If
    End Sub

  
End Class
