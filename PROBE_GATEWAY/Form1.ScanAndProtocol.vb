' Handles the form's menu, slider and list events that stage commands for the probe, and switches
' the link to TCP/IP. Most handlers first check that StartDataLink, autoscanF, AllSensorsStatus
' and logprof are all zero. They then put a command value in PICbuf(1), zero PICbuf(2) and raise a
' flag such as PWRadjst, reflection_flag, DAC_flag, Selectfilter, SPDflag or SPDflagF to mark that
' command as pending. TCPIPToolStripMenuItem_Click connects tcpClient, takes its stream and starts
' Timer2. Timer2_Tick then builds replies in myReadBuffer, with bycnt as the fill count, and moves
' a finished reply into InBuffer according to BootFlag, OutFlag and ModRTU.
Imports PROBE_GATEWAY.Module1
Imports System.Security.Cryptography
Imports System.Math
Imports System.Threading
Imports System

Imports System.IO.Ports
Imports System.data.OleDb
Imports System.Drawing.Printing
Imports System.Data
Imports System.Windows.Forms
Imports System.Net.Sockets


Imports SymbolFactoryDotNet.SpnParser
Imports SymbolFactoryDotNet.SpnParser.Opcodes
Imports System.Diagnostics.Process
Imports System.Data.SqlClient
Imports System.Convert
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds 68 bytes (indices 0 to 67), the size of the full reply Timer2_Tick waits for; bycnt is
    ''' the offset where the next read lands.
    ''' </summary>
    Private myReadBuffer(67) As Byte

    Public Sub auto_scan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles auto_scan.Click
        Dim atmp As Object

        ' Auto scan can be changed only while data link, all-sensors status, profile logging and
        ' ini_speed are all zero; otherwise only the message is shown and no flag changes.
        If StartDataLink = 0 And AllSensorsStatus = 0 And logprof = 0 And ini_speed = 0 Then
            ' Unchecked means scanning is being turned off: autoscanF clears, UploadFlg0 is raised
            ' and SensorSt is usable again.
            If Not (auto_scan.Checked) Then

                autoscanF = 0
                UploadFlg0 = 1
                SelSIDtoDis.Enabled = False
                SensorSt.Enabled = True
            Else

                SelSIDtoDis.Enabled = False
                SensorSt.Enabled = False
                List1.Visible = False
                atmp = InputBox("", "Enter scan time in sec (min 5s, default=20s)")
                ' Empty or non-numeric input gives 20, anything below 5 gives 5, and any other
                ' number is kept as typed, so "abc" gives 20, "3" gives 5 and "30" gives 30.
                If atmp = "" OrElse Not IsNumeric(atmp) Then
                    autoscanTM = 20
                ElseIf atmp < 5 Then
                    autoscanTM = 5
                Else
                    ' The count is Timer1's ticks, one a second, as the tank farm's Auto Scan sets it:
                    ' the 20 s default gives 20, and entering 15 gives 15.
                    autoscanTM = atmp
                End If
                ' autoscanF is raised only after autoscanTM has a value from the rules above.
                autoscanF = 1
            End If
        Else
            MsgBox("start data link, profile logging has to be off")
        End If
    End Sub


    Private Sub slider1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles slider1.MouseUp
        Dim btncontent, btn As Object

        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then

            btncontent = "Do you want to change power ? "
            ' Style 1+16+32 shows OK and Cancel buttons; a return value of 1 means OK was pressed.
            btn = MsgBox(btncontent, 1 + 16 + 32)
            If btn = 1 Then

                ' With Radar 0 the slider value is sent as it is. With Radar 1 it is
                ' integer-divided by 10, so 57 gives 5, and 0 is replaced by 20. Any other Radar
                ' value leaves PICbuf(1) unchanged but still raises PWRadjst.
                If Radar = 0 Then
                    PICbuf(1) = slider1.Value
                ElseIf Radar = 1 Then 'Guide Wave,graphite probe
                    If slider1.Value <> 0 Then
                        PICbuf(1) = slider1.Value \ 10
                    Else
                        PICbuf(1) = 20
                    End If

                End If

                PICbuf(2) = 0
                PWRadjst = 1
            Else

            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If
    End Sub

    Private Sub List1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.Click
        Dim id As Object
        If AllSensorsStatus = 0 Then
            id = List1.SelectedItem
            If id <> Nothing Then
                id = List1.SelectedItem.ToString
                ' id is the list item's text, so the comparison converts it to a number: "5" is
                ' accepted, while "1" or "3" gives INVALID ID.
                If (id >= 2 And (id <> 3)) Then
                    List1.Visible = False
                    SelSID0 = id
                    Text = "Sensor ID=" & id 'name of a form
                    dzwonek = 0
                    ' The four alarm arrays are indexed directly by sensor ID.
                    Label16.Text = HHalarm(id)
                    Label17.Text = Halarm(id)
                    Label18.Text = Lalarm(id)
                    Label19.Text = LLalarm(id)
                    ' The units flag is stored at index ID+100. It is read from LLalarm when the
                    ' LL level is nonzero, otherwise from HHalarm, so ID 5 reads LLalarm(105). If
                    ' both levels are zero, a_units keeps its previous value.
                    If LLalarm(SelSID0) <> 0 Then
                        a_units = Convert.ToUInt16(LLalarm(SelSID0 + 100))
                    ElseIf HHalarm(SelSID0) <> 0 Then
                        a_units = Convert.ToUInt16(HHalarm(SelSID0 + 100))
                    End If

                    If a_units = 1 Then
                        Check2.Checked = True
                    Else : Check2.Checked = False

                    End If

                    ' The button offers the opposite of the stored state: alarm_s 0 shows "Enable
                    ' Alarm" and clears dzwo for this ID.
                    If alarm_s(id) = 0 Then
                        Button15.Text = "Enable Alarm"
                        dzwo(id) = 0

                    Else
                        Button15.Text = "Disable Alarm"
                        dzwo(id) = 1

                    End If
                    ' silence_s 1 labels the button "Silence OFF" and sets silencef to match.
                    If silence_s(id) = 1 Then
                        silen.Text = "Silence OFF"
                        silencef = 1
                    Else
                        silen.Text = "Silence ON"
                        silencef = 0
                    End If
                Else

                    MsgBox("INVALID ID")

                End If

            End If


        End If

    End Sub


    Private Sub PowerCoefToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PowerCoefToolStripMenuItem.Click
        Dim mes As Object

        ' Only for Radar 1; with any other Radar value the click does nothing, not even the
        ' message.
        If StartDataLink = 0 And Radar = 1 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            mes = InputBox("", "Enter value: 0 to 6 or 40")

            ' An empty answer, as from Cancel, sends nothing.
            If mes = "" Then
            ElseIf Not IsNumeric(mes) Then
                MsgBox("Wrong data")
            ElseIf (0 <= mes) And (mes <= 6) Then
                ' Values 1 to 6 are sent shifted by 6, so 4 becomes 10, while 0 is sent as 0.
                If mes <> 0 Then
                    PICbuf(1) = mes + 6
                Else
                    PICbuf(1) = 0
                End If

                PICbuf(2) = 0
                reflection_flag = 1
            ElseIf (mes = 40 And ftblank.Text = "20 mA Blanking OFF") Then
                PICbuf(1) = mes
                PICbuf(2) = 0
                reflection_flag = 1

            Else
                MsgBox("Wrong data")
            End If

        Else
            If Radar = 1 Then
                MsgBox("start data link, turn off auto-scan and profile logging ")
            End If

        End If
    End Sub

    Private Sub MiniProbeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MINIProbeToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MINIProbeToolStripMenuItem.Click

    End Sub

    Private Sub ToolStripMenuItem1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mail_from = InputBox("", "Enter sender EMail address")

    End Sub

    Private Sub SenderIPAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SenderIPAddress.Click
        Dim t, d As String
        t = Format(TimeOfDay, "HH:mm")
        d = Format(Today, "MM/dd/yy")
        ' The time is stored exactly as typed, with no check of the HH:MM format, and RPFLAG marks
        ' a report time as set.
        startrp = InputBox("", "Enter time to send report in format HH:MM  ")
        RPFLAG = 1
    End Sub

    Private Sub TCPIPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCPIPToolStripMenuItem.Click

        With StatusBar1.Items
            .Item(0).Text = "TCP/IP Communication"
            .Item(1).Text = Now
        End With

        Try
            ' Timer2 only starts after a successful connect; on failure the protocol checks are
            ' left as they were. A link already connected (TCP/IP chosen again after another protocol) is kept.
            If Not tcpClient.Connected Then tcpClient.Connect(My.Settings.ProbeHost, My.Settings.ProbePort)
        Catch ex As Exception
            StatusBar1.Items.Item(0).Text = "TCP/IP Not Connected"

            Exit Sub
        End Try
        StatusBar1.Items.Item(0).Text = "TCP/IP Connected"
        ' The stream is taken only after the connect succeeds, because Timer2_Tick reads through
        ' networkStream.
        networkStream = tcpClient.GetStream()
        Timer2.Enabled = True
        RSprot.Checked = False
        MDprot.Checked = False
        TCPIPToolStripMenuItem.Checked = True

        ' ModRTU 2 marks TCP mode, so Timer2_Tick's ModRTU = 1 branch is not taken until ModRTU
        ' changes.
        ModRTU = 2
        tcp_flag = 1

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        'TCP/IP Timer

        Dim i As Integer
        If networkStream.CanRead Then

            If networkStream.DataAvailable Then
                ' Reads at most 68 - bycnt bytes starting at offset bycnt, so a reply split across
                ' ticks builds up without running past the buffer; with 30 bytes held, up to 38
                ' more are read.
                numberOfBytesRead = networkStream.Read(myReadBuffer, bycnt, 68 - bycnt)

                bycnt = bycnt + numberOfBytesRead
                numberOfBytesRead = 0

                ' In this mode, while OutFlag is 1, two bytes are enough to hand the reply over.
                ' All bytes go to InBuffer, then the count resets, Timeout becomes -1 and OutFlag
                ' clears.
                If BootFlag = 2 And OutFlag = 1 And bycnt >= 2 Then

                    For i = 0 To bycnt - 1
                        ' ChrW maps each byte to the character with the same code, 0 to 255, one
                        ' to one.
                        InBuffer = InBuffer & ChrW(myReadBuffer(i))
                    Next
                    bycnt = 0
                    Timeout = -1
                    OutFlag = 0

                ElseIf ModRTU = 1 Then

                    ' A 7-byte reply whose first byte equals SensorID switches ModRTU to 0 and
                    ' checks MDprot and ToolStripButton5 instead of RSprot.
                    If myReadBuffer(0) = SensorID And bycnt > 0 And bycnt = 7 Then
                        ModRTU = 0
                        RSprot.Checked = False
                        MDprot.Checked = True
                        ToolStripButton5.Checked = True
                    End If

                ElseIf OutFlag = 1 And bycnt >= 68 Then

                    For i = 0 To bycnt - 1
                        InBuffer = InBuffer & ChrW(myReadBuffer(i))
                    Next
                    bycnt = 0
                    Timeout = -1
                    UpdateSensorFile()
                    OutFlag = 0
                End If

            End If

        Else
            ' When the stream cannot be read, every tick tries to reconnect to the address and port
            ' of the ProbeHost and ProbePort settings.
            Try
                tcpClient.Connect(My.Settings.ProbeHost, My.Settings.ProbePort)
                networkStream = tcpClient.GetStream()

            Catch ex As Exception
                StatusBar1.Items.Item(0).Text = "TCP/IP Not Connected"

            End Try
        End If
    End Sub

    Private Sub DistanceToTargetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DistanceToTargetToolStripMenuItem.Click
        Dim mes, btncontent As Object
        ' Also requires UploadFlag to be 0, so the dialog cannot open while calibration data is
        ' being uploaded.
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 And UploadFlag = 0 Then

            ' TankDist is set before the confirmation, so it stays 3 even when Cancel is chosen.
            TankDist = 3
            btncontent = "Enter distance to a target ?"
            mes = MsgBox(btncontent, MsgBoxStyle.OkCancel)
            If mes = 1 Then
                ' The text boxes are prefilled with the saved feet and inch values, while feet and
                ' INCH are reset to 0 for the new entry.
                Text1.Text = SAVEfeetE
                feet = 0
                INCH = 0
                Text2.Text = SAVEinchE
                Frame4.Text = "Distance to Target"

                ' Check1 mirrors SIUNITS: 0 leaves it unchecked, and any other value checks it.
                If SIUNITS = 0 Then

                    Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
                Else : Check1.CheckState = System.Windows.Forms.CheckState.Checked
                End If
                Frame4.Visible = True
                Frame4.BringToFront()
            Else

            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging, wait for uploading calibration data ")
        End If

    End Sub

    Private Sub ToolStripMenuItem1_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SOLID_LIQUID_RADAR_ToolStripMenuItem1.Click
        Dim mes As Object

        ' Unlike most handlers, a failed precondition here shows no message.
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 And Radar = 1 Then
            DiamFlag = 0
            mes = InputBox("", "SOLID Material: 0 , LIQUID: 1")

            If mes = "" Then
            ElseIf IsNumeric(mes) AndAlso ((0 <= mes) And (mes <= 1)) Then

                PICbuf(1) = mes

                PICbuf(2) = 0

                Selectfilter = 1


            Else
                MsgBox("Wrong data")
            End If
        End If

    End Sub

    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TANKDISPLAYToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TANKDISPLAYToolStripMenuItem.Click
        tanks.Visible = True

    End Sub
    ''' <summary>
    ''' Sends 22 paired with 9600 and sets both Hspeed and Nspeed to it; the status bar then shows
    ''' the port and this speed.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click_4(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        'menu bar speed 1
        PICbuf(1) = 22
        PICbuf(2) = 0
        SPDflag = 1
        Hspeed = 9600
        Nspeed = 9600

        With StatusBar1.Items
            .Item(0).Text = "PORT COM" & HPORT & " " & Hspeed
            .Item(1).Text = Now
        End With
    End Sub

    ''' <summary>
    ''' Sends 11 paired with 19200 and sets both Hspeed and Nspeed to it.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        'menu bar speed 2
        PICbuf(1) = 11
        PICbuf(2) = 0
        SPDflag = 1
        Hspeed = 19200
        Nspeed = 19200

        With StatusBar1.Items
            .Item(0).Text = "PORT COM" & HPORT & " " & Hspeed
            .Item(1).Text = Now
        End With
    End Sub

    ''' <summary>
    ''' Sets only Hspeed, leaving Nspeed as it was, with SPDflag 3.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'menu bar speed 3
        PICbuf(1) = 5
        PICbuf(2) = 0
        SPDflag = 3
        Hspeed = 38000
        With StatusBar1.Items
            .Item(0).Text = "PORT COM" & HPORT & " " & Hspeed
            .Item(1).Text = Now
        End With
    End Sub

    ''' <summary>
    ''' Sets only Hspeed, leaving Nspeed as it was, with SPDflag 4.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'menu bar speed 4
        PICbuf(1) = 3
        PICbuf(2) = 0
        SPDflag = 4
        Hspeed = 56000
        With StatusBar1.Items
            .Item(0).Text = "PORT COM" & HPORT & " " & Hspeed
            .Item(1).Text = Now
        End With
    End Sub

    Private Sub CUSTOMTANKFarmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CUSTOMTANKFarmToolStripMenuItem.Click
        CUSTOM_TANKS.Show()


    End Sub

    Private Sub DACoffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DACoffset.Click
        Dim d, i As Object
        If StartDataLink = 0 And Radar = 1 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            ' The sign picks the base: "+" adds the number to &HC0 and "-" adds it to &H80, so
            ' "+4" gives 196 and "-6" gives 134. Values 0 to 50 are accepted, and input without a
            ' leading sign does nothing.
            d = InputBox("", "Enter DAC offset (1 to 50) in format: +4 or -6")
            If Strings.Left(d, 1) = "+" Then
                i = Strings.Right(d, Len(d) - 1)
                If IsNumeric(i) AndAlso ((0 <= i) And (i <= 50)) Then
                    PICbuf(1) = &HC0 + i
                    PICbuf(2) = 0
                    DAC_flag = 1
                Else
                    MsgBox("Wrong data")
                End If
            ElseIf Strings.Left(d, 1) = "-" Then
                i = Strings.Right(d, Len(d) - 1)
                If IsNumeric(i) AndAlso ((0 <= i) And (i <= 50)) Then
                    PICbuf(1) = &H80 + i
                    PICbuf(2) = 0
                    DAC_flag = 1
                Else
                    MsgBox("Wrong data")
                End If
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")

        End If
    End Sub

    ''' <summary>
    ''' Raises SPDflagF and factory_set rather than SPDflag, and keeps SPD0 and SPD1 mutually
    ''' exclusive; only Hspeed is changed.
    ''' </summary>
    Private Sub SPD0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SPD0.Click
        'Menu Bar
        SPD0.Checked = True
        SPD1.Checked = False

        PICbuf(1) = 22
        PICbuf(2) = 0
        SPDflagF = 1
        Hspeed = 9600

        With StatusBar1.Items
            .Item(0).Text = "PORT COM" & HPORT & " " & Hspeed
            .Item(1).Text = Now

        End With

        factory_set = 1

    End Sub

    ''' <summary>
    ''' Same as SPD0_Click but with 11, 19200 and SPDflagF 2.
    ''' </summary>
    Private Sub SPD1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SPD1.Click
        'menu bar speed2
        SPD0.Checked = False
        SPD1.Checked = True

        PICbuf(1) = 11
        PICbuf(2) = 0
        SPDflagF = 2
        Hspeed = 19200

        With StatusBar1.Items
            .Item(0).Text = "PORT COM" & HPORT & " " & Hspeed
            .Item(1).Text = Now
        End With

        factory_set = 1

    End Sub




    Private Sub ToolStripMenuItem4_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            ' Only raises RDsenID, after the same four state checks as the other command handlers.
            RDsenID = 1
        Else
            MsgBox("start data link, turn off auto-scan and profile logging")

        End If
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        Dim btncontent, btn As Object
        Dim errorCode As Byte

        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then

            errorCode = 92
            btncontent = "Do you want to set selected new Sensor ID ? "
            btn = MsgBox(btncontent, 1 + 16 + 32)
            If btn = 1 Then
                ' frame5 is reused with a title and label for changing the ID, and Text3 is
                ' cleared so the new ID starts empty.
                frame5.Text = "Fix new Sensor ID"
                Label13.Text = "OLD ID"

                Text3.Text = ""
                frame5.Visible = True
                frame5.BringToFront()
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If
    End Sub


End Class
