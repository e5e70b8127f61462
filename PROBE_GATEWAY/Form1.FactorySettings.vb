' Factory-setup menu handlers and an alarm toggle for the gateway's main form. Most handlers first
' check shared form state (StartDataLink, Radar, autoscanF, AllSensorsStatus, logprof, SoftRev),
' then ask the user for a value or a confirmation. They then stage bytes in PICbuf or adjust
' stored values, and raise a request flag such as factory_set, AverageFlag, FACflag, butflag or
' DiamFlag. Nothing here transmits, so PICbuf must hold the staged bytes until whatever reads the
' flag has used them. The password handler decides which factory items can be used, and the alarm
' button keeps alarm.txt and the in-memory alarm arrays for the selected sensor in step.
Imports System.Math
Imports EASendMail
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports Microsoft.Win32
Imports System.Timers
Imports System.Net.Mail

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rescales the four Savetp values for the chosen pipe diameter on a radar probe in pipe mode,
    ''' then sets DiamFlag to 4. Every invalid or cancelled entry leaves through the timerus label
    ''' with the values unchanged, but DiamFlag stays 0 once the input prompt has been shown.
    ''' </summary>
    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click

        ' StartDataLink = 0 is treated as the link being up; the else branch asks the user to
        ' start it. Auto-scan, all-sensors status and profile logging must all be off as well.
        If StartDataLink = 0 And Radar = 1 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then ' LEVEL
            If rPIPE.Checked = False Then
                MsgBox("Select Pipe environment")
            Else

                If Radar = 1 And rPIPE.Checked = True Then
                    DiamFlag = 0
                    Dim vtest As Object = InputBox("valid diameters: 2,3,4 ", "Enter pipe diameter in inches")
                    ' An empty string covers both a Cancel press and a blank entry, so either one
                    ' exits without changing anything.
                    If vtest = "" OrElse Not IsNumeric(vtest) Then GoTo timerus
                    ' vtest holds the typed string, which late binding compares numerically, so
                    ' "3" and "3.0" both select Case 3. For a 2-inch pipe only DiamFac is set, and
                    ' selDia keeps its previous value.
                    Select Case vtest
                        Case 2
                            DiamFac = 0.9
                        Case 3
                            DiamFac = 1
                            selDia = 3
                        Case 4
                            DiamFac = 1
                            selDia = 4
                        Case Else
                            GoTo timerus

                    End Select

                    Dim msg3 As Object = "Selected diameter: " & vtest & " ? "
                    vtest = MsgBox(msg3, MsgBoxStyle.OkCancel)

                    If vtest = vbOK Then ' OK pressed

                        ' Dividing by DiamFac enlarges the values for a 2-inch pipe: a Savetp0 of
                        ' 900 becomes 900 / 0.9 = 1000. For 3 and 4 inches the factor is 1, so the
                        ' values are unchanged. CLng rounds each result to a whole number.
                        Savetp0 = CLng(Savetp0 / DiamFac)
                        Savetp1 = CLng(Savetp1 / DiamFac)
                        Savetp2 = CLng(Savetp2 / DiamFac)
                        Savetp3 = CLng(Savetp3 / DiamFac)
                        DiamFlag = 4
                    Else ' Cancel pressed
                    End If
                Else
                End If
            End If

        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If


timerus:

    End Sub

    ''' <summary>
    ''' Stages a damping factor in PICbuf(1..2). For radar it raises AverageFlag, and for ultrasonic
    ''' (Radar = 0) it raises FACflag; any other Radar value only shows the error box.
    ''' </summary>
    Private Sub averagef_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles averagef.Click
        Dim vtest As Object
        If Radar = 1 Then
            DiamFlag = 0
            vtest = InputBox("", "Enter damping factor in range 1 to 255 (1 for damping off)")
            If vtest <> "" Then
                ' The radar range is 1 to 255, which fits in one byte, so the second byte is
                ' always sent as 0.
                If IsNumeric(vtest) AndAlso (vtest >= 1 And vtest <= 255) Then
                    PICbuf(1) = vtest
                    PICbuf(2) = 0
                    AverageFlag = 1
                Else
                    MsgBox("Wrong data, out of range")
                End If
            Else
            End If
        ElseIf Radar = 0 Then
            vtest = InputBox("", "Enter damping factor in range 1 to 255 (1 for damping off)")
            If vtest <> "" Then
                ' The ultrasonic range stops at 200 rather than 255.
                If IsNumeric(vtest) AndAlso (vtest >= 1 And vtest <= 200) Then
                    ' The number is split through its hex text into low and high bytes. For 150,
                    ' Hex gives "96", so FAClow = 150 and FAChigh = 0. With the 200 limit the hex
                    ' text never exceeds two digits, so the high-byte branch always yields 0.
                    FAClow = Val("&H" & Strings.Right(Hex(vtest), 2))
                    If Len(Hex(vtest)) > 2 Then
                        FAChigh = Val("&H" & Strings.Left(Hex(vtest), Len(Hex(vtest)) - 2))
                    Else
                        FAChigh = 0
                    End If
                    PICbuf(1) = FAClow
                    PICbuf(2) = FAChigh
                    FACflag = 1
                Else
                    MsgBox("Wrong data, out of range")
                End If
            Else
            End If
        Else
            MsgBox("Wrong data, out of range")
        End If
    End Sub

    ''' <summary>
    ''' Splits a 9-character serial number into four PICbuf slots and flags it for the factory write
    ''' with serialnb = 2. Only the length is checked, not whether the characters are digits.
    ''' </summary>
    Private Sub serialnumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles serialnumb.Click
        Dim vtest As Object
        If StartDataLink = 0 Then

            DiamFlag = 0
            vtest = InputBox("", "enter serial number: ddmmyyxxx")
            If Len(vtest) = 9 Then

                ' For "010223123", PICbuf(1) gets "01" and PICbuf(2) gets "02". PICbuf(3) gets
                ' characters 5 to 6 ("23") and PICbuf(4) gets the last three ("123"). The slots
                ' are filled out of order, but each takes a fixed position in the string.
                PICbuf(1) = Strings.Left(vtest, 2)
                PICbuf(2) = Mid(vtest, 3, 2)
                PICbuf(4) = Strings.Right(vtest, 3)
                PICbuf(3) = Mid(vtest, 5, 2)
                serialnb = 2
                factory_set = 1
            ElseIf vtest = "" Then
            Else
                MsgBox("Wrong data")
            End If

        Else
            MsgBox("start data link ")
        End If
    End Sub

    ''' <summary>
    ''' Chooses the Modbus engineering-units calibration code from the probe type and firmware. A
    ''' radar with SoftRev above 10 gets 6, an ultrasonic probe gets 5, and a radar with SoftRev of
    ''' 10 or less gets 4. At most one of the three blocks can apply.
    ''' </summary>
    Private Sub modbusunits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles modbusunits.Click   ' change modbus units
        Dim msg3 As Object
        Dim vtest As Object
        ' 1m and 30m RA, 0.5 and 10m BCP
        If StartDataLink = 0 And Radar = 1 And SoftRev > 10 Then
            msg3 = "Modbus Engineering Units Calibration ?"
            vtest = MsgBox(msg3, MsgBoxStyle.OkCancel)
            If vtest = vbOK Then
                mod_units = 6
                factory_set = 1
            Else
            End If

        ElseIf StartDataLink <> 0 Then
            MsgBox("start data link")
            ' Leaving here stops the two later blocks from showing the same "start data link"
            ' message again.
            Exit Sub
        End If

        ' 1.5m and 90m IR, 0.5 and 10m BCP
        If StartDataLink = 0 And Radar = 0 Then
            msg3 = "Modbus Engineering Units Calibration ?"
            vtest = MsgBox(msg3, MsgBoxStyle.OkCancel)
            If vtest = vbOK Then
                mod_units = 5
                factory_set = 1
            Else
            End If

        ElseIf StartDataLink <> 0 Then
            MsgBox("start data link")
        End If

        ' 30cm and 60m RA radar  LR and 10 m BCP
        If StartDataLink = 0 And Radar = 1 And SoftRev <= 10 Then
            msg3 = "Modbus Engineering Units Calibration ?"
            vtest = MsgBox(msg3, MsgBoxStyle.OkCancel)
            If vtest = vbOK Then
                mod_units = 4
                factory_set = 1
            Else
            End If

        ElseIf StartDataLink <> 0 Then
            MsgBox("start data link")
        End If
    End Sub

    ''' <summary>
    ''' Asks to toggle the probe's calibration button and only sets butflag; the check does not
    ''' include StartDataLink even though the message mentions it.
    ''' </summary>
    Private Sub enbCBUT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles enbCBUT.Click
        'change calibbutton status
        Dim msg3 As Object
        Dim vtest As Object
        If autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            msg3 = "Change Status of Calib. Button ?"
            vtest = MsgBox(msg3, MsgBoxStyle.OkCancel)
            If vtest = vbOK Then
                butflag = 1

            Else
            End If
        Else
            MsgBox("start data link, turn off auto-scan & profile logging")
        End If
    End Sub

    Private Sub FactoryTools_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FactoryTools.Click

    End Sub

    ''' <summary>
    ''' The six handlers that follow share one pattern for ultrasonic probes. After confirmation,
    ''' each makes its own menu item the only checked one among frq0 to frq5 and FRQ6, sets its own
    ''' Pfreq flag and raises factory_set. None of them clears the other Pfreq flags.
    ''' </summary>
    Private Sub frq5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frq5.Click

        If StartDataLink = 0 And Radar = 0 Then
            Dim msg3 = "Set 45kHz frq ?"
            Dim vtest = MsgBox(msg3, MsgBoxStyle.OkCancel)

            If vtest = vbOK Then ' OK pressed
                ' All seven frequency items are written so the menu always shows exactly one
                ' checked choice after a confirmed change.
                frq1.Checked = False                ' Sets the checked property of the menu item to false
                frq2.Checked = False
                frq3.Checked = False
                frq0.Checked = False
                frq4.Checked = False
                FRQ6.Checked = False
                frq5.Checked = True
                Pfreq45 = 1
                factory_set = 1
                Radar = 0   'IR
            Else
            End If
        Else
            MsgBox("start data link to ultrasonic probe")
        End If
    End Sub

    Private Sub frq4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frq4.Click


        If StartDataLink = 0 And Radar = 0 Then
            Dim msg3 = "Set 52kHz frq ?"
            Dim vtest = MsgBox(msg3, MsgBoxStyle.OkCancel)


            If vtest = vbOK Then ' OK pressed
                frq1.Checked = False                ' Sets the checked property of the menu item to false
                frq2.Checked = False
                frq3.Checked = False
                frq0.Checked = False
                frq4.Checked = True
                FRQ6.Checked = False
                frq5.Checked = False
                Pfreq51 = 1
                factory_set = 1
                Radar = 0   'IR
            Else
            End If
        Else
            MsgBox("start data link to ultrasonic probe")
        End If
    End Sub

    Private Sub frq1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frq1.Click
        If StartDataLink = 0 And Radar = 0 Then
            Dim msg1 = "Set 69kHz frq ?"
            Dim vtest = MsgBox(msg1, MsgBoxStyle.OkCancel)
            If vtest = vbOK Then ' OK pressed
                frq1.Checked = True
                frq2.Checked = False
                frq3.Checked = False
                frq0.Checked = False
                frq4.Checked = False
                FRQ6.Checked = False
                frq5.Checked = False
                Pfreq69 = 1
                factory_set = 1
                Radar = 0  'IR

            Else
            End If
        Else
            MsgBox("start data link to ultrasonic probe")
        End If
    End Sub

    Private Sub frq0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frq0.Click


        If StartDataLink = 0 And Radar = 0 Then
            Dim msg3 = "Set 64kHz frq ?"
            Dim vtest = MsgBox(msg3, MsgBoxStyle.OkCancel)


            If vtest = vbOK Then ' OK pressed
                frq1.Checked = False ' Sets the checked property of the menu item to false
                frq0.Checked = True
                frq2.Checked = False
                frq3.Checked = False
                frq4.Checked = False
                frq5.Checked = False
                FRQ6.Checked = False
                Pfreq64 = 1
                factory_set = 1
                Radar = 0   'IR

            Else
            End If
        Else
            MsgBox("start data link to ultrasonic probe")
        End If
    End Sub

    Private Sub frq2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frq2.Click

        If StartDataLink = 0 And Radar = 0 Then
            Dim msg3 = "Set 80kHz frq ?"
            Dim vtest = MsgBox(msg3, MsgBoxStyle.OkCancel)


            If vtest = vbOK Then ' OK pressed
                frq1.Checked = False ' Sets the checked property of the menu item to false
                frq2.Checked = True
                frq3.Checked = False
                frq0.Checked = False
                frq4.Checked = False
                FRQ6.Checked = False
                frq5.Checked = False
                Pfreq80 = 1
                factory_set = 1
                Radar = 0   'IR
            Else
            End If
        Else
            MsgBox("start data link to ultrasonic probe")
        End If
    End Sub

    Private Sub frq3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frq3.Click


        If StartDataLink = 0 And Radar = 0 Then
            Dim msg3 = "Set 148kHz frq ?"
            Dim vtest = MsgBox(msg3, MsgBoxStyle.OkCancel)


            If vtest = vbOK Then ' OK pressed
                frq1.Checked = False                ' Sets the checked property of the menu item to false
                frq2.Checked = False
                frq3.Checked = True
                frq0.Checked = False
                frq4.Checked = False
                FRQ6.Checked = False
                frq5.Checked = False
                Pfreq148 = 1
                factory_set = 1
                Radar = 0   'IR

            Else
            End If
        Else
            MsgBox("start data link to ultrasonic probe")
        End If
    End Sub


    ''' <summary>
    ''' Compares the entry with two fixed codes. The first shows the factory menu but keeps
    ''' calibration, production calibration, serial-number and EEPROM-clear items disabled. The
    ''' second enables those items as well.
    ''' </summary>
    Private Sub PASSWORDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PASSWORDToolStripMenuItem.Click
        Dim testpaswd As Object
        testpaswd = InputBox("", "Enter password to change factory settings:")

        If testpaswd = "1abm1" Then
            FactoryTools.Enabled = True
            FactoryTools.Visible = True

            racalib.Enabled = False
            rbcalib.Enabled = False
            bcalib.Enabled = False
            acalib.Enabled = False
            prodcal.Enabled = False
            serialnumb.Enabled = False
            clrEE.Enabled = False
        ElseIf testpaswd = "1abm11" Then
            FactoryTools.Enabled = True
            FactoryTools.Visible = True
            racalib.Enabled = True
            rbcalib.Enabled = True
            bcalib.Enabled = True
            acalib.Enabled = True
            prodcal.Enabled = True
            serialnumb.Enabled = True
            clrEE.Enabled = True
        Else
            ' Any other entry, including Cancel, disables and hides only the top menu and leaves the
            ' sub-items as they were.
            FactoryTools.Enabled = False
            FactoryTools.Visible = False
        End If

    End Sub

    Private Sub FactoryTools_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles FactoryTools.DropDownOpening

    End Sub

    ''' <summary>
    ''' Toggles the alarm for the sensor at index SelSID0, with the button caption serving as the
    ''' stored state. alarm.txt holds one "0"/"1" line per sensor and must have at least SelSID0 + 1
    ''' lines, or the array write fails.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button15.Click
        '2nd alarm button
        Dim alpath As Object
        If Button15.Text = "Disable Alarm" Then
            Button15.Text = "Enable Alarm"
            ' dzwo is cleared before Form2 is hidden and closed, and is set back to 1 only after
            ' the file is updated on enable.
            dzwo(SelSID0) = 0
            Form2.Visible = False
            Form2.Close()
            alpath = locpath & "\um_PROBE\GatewayPC_NET\alarm.txt"
            ' The whole file is read, one line is replaced and the file is written back, so
            ' entries for other sensors are kept as they were.
            Dim alarmw() As String = System.IO.File.ReadAllLines(alpath)
            alarmw(SelSID0) = "0"
            alarm_s(SelSID0) = 0    ' its not initializes whne entereing unti counter 504
            System.IO.File.WriteAllLines(alpath, alarmw)
        ElseIf Button15.Text = "Enable Alarm" Then
            Button15.Text = "Disable Alarm"
            alpath = locpath & "\um_PROBE\GatewayPC_NET\alarm.txt"
            Dim alarmw() As String = System.IO.File.ReadAllLines(alpath)
            alarmw(SelSID0) = "1"
            alarm_s(SelSID0) = 1
            System.IO.File.WriteAllLines(alpath, alarmw)
            ' Disabling the alarm does not turn Timer3 off; only enabling the alarm touches it
            ' here.
            Timer3.Enabled = True ' restart delay
            dzwo(SelSID0) = 1
        End If
    End Sub


End Class
