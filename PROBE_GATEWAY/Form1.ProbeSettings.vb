' Menu and button handlers on the main form that stage probe settings for sending. Each handler
' first checks the shared mode flags (StartDataLink, autoscanF, AllSensorsStatus, logprof and
' often Radar) and, when they all permit it, asks for a value. It writes the value or its low byte
' to PICbuf(1) and a second byte or parameter to PICbuf(2), then raises a per-command flag such as
' LossEchoFlag, Selectburst or FACflag. Nothing here transmits; the staged PICbuf bytes and the
' raised flag are all these handlers leave behind. Frame6 and Frame7 are panels that stay open for
' repeated PWM threshold and oil dielectric adjustments.
Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub lofeco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lofeco.Click
        Dim a As Object

        ' Two scalings depend on Radar: with Radar 0, minutes 0–4 are sent in 1/50-minute units;
        ' with Radar 1, minutes 0–3 are sent in 1/80-minute units, so either maximum (200 or 240)
        ' fits in one byte.
        If (Radar = 0) And (StartDataLink = 0) And (autoscanF = 0) And (AllSensorsStatus = 0) And logprof = 0 Then
            DiamFlag = 0
            a = InputBox("", "Enter loss of echo time in range 0 to 4 (minutes)", "")
            ' An empty reply (Cancel or blank) exits with no flag raised, though DiamFlag has
            ' already been cleared.
            If a = "" Then Exit Sub
            ' AndAlso keeps non-numeric text away from the numeric range comparison; fractional
            ' minutes pass, e.g. 1.5 becomes 75.
            If IsNumeric(a) AndAlso ((a >= 0) And (a <= 4)) Then
                a = a * 50 ' 1 = 1/50 of minute
                PICbuf(1) = a
                PICbuf(2) = 0
                LossEchoFlag = 1
            Else
                MsgBox("Wrong data, out of range")
            End If
        ElseIf (Radar = 1) And (StartDataLink = 0) And (autoscanF = 0) And (AllSensorsStatus = 0) And logprof = 0 Then
            DiamFlag = 0
            a = InputBox("", "Enter loss of echo time in range 0 to 3 (minutes)", "")
            If a = "" Then Exit Sub
            If IsNumeric(a) AndAlso ((a >= 0) And (a <= 3)) Then
                ' Example: 3 minutes gives 3 * 80 = 240.
                a = a * 80 ' 1 = 1/80 of minute
                PICbuf(1) = a
                PICbuf(2) = 0
                LossEchoFlag = 1
            Else
                MsgBox("Wrong data, out of range")
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If
    End Sub
    Private Sub cleanshot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cleanshot.Click
        ' Only raises CleanShotF; no value is staged in PICbuf.
        If (StartDataLink = 0) And (autoscanF = 0) And (AllSensorsStatus = 0) And (Radar = 0) And logprof = 0 Then
            CleanShotF = 1
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If
    End Sub
    Private Sub bursts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bursts.Click
        Dim a, b As Object
        Dim c As Integer ' defines sampling window length
        If (StartDataLink = 0) And (Radar = 0) And (autoscanF = 0) And (AllSensorsStatus = 0) And logprof = 0 Then
            DiamFlag = 0
            b = " (1 = 15 microseconds)"
            ' SenFrq only picks the unit text shown in the prompt; the raw count is sent
            ' unchanged. A SenFrq not listed keeps the 15 microsecond text.
            c = SenFrq
            If c = &H40 Then
                b = " (1 = 15 microseconds)"
            ElseIf c = &H45 Then
                b = " (1 = 15 microseconds)"
            ElseIf c = &H50 Then
                b = " (1 = 12 microseconds)"
            ElseIf c = &H94 Then
                b = " (1 = 7 microseconds)"
            ElseIf c = &H33 Then
                b = " (1 = 19 microseconds)"
            ElseIf c = &H2D Then
                b = " (1 = 22 microseconds)"
            ElseIf c = &H19 Then
                b = " (1 = 40 microseconds)"
            End If
            a = InputBox("", "Select Burst in range 3 to 250 " & b, "")
            If a = "" Then Exit Sub
            ' Example: a burst of 100 at the 12 microsecond unit spans about 1200 microseconds.
            If IsNumeric(a) AndAlso ((3 <= a) And (a <= 250)) Then
                PICbuf(1) = a
                PICbuf(2) = 0
                Selectburst = 1
            Else
                MsgBox("Wrong data")
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If
    End Sub
    Private Sub Filters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Filters.Click
        Dim a As Object
        If (StartDataLink = 0) And (Radar = 0) And (autoscanF = 0) And (AllSensorsStatus = 0) And logprof = 0 Then
            DiamFlag = 0
            a = InputBox("", "Select Filter Width in range 1 to 10 (1 = 4 inches)", "")
            ' An empty reply falls through every branch, doing nothing.
            If a = "" Then
            ElseIf IsNumeric(a) AndAlso ((1 <= a) And (a <= 10)) Then
                PICbuf(1) = a
                PICbuf(2) = 0
                Selectfilter = 1
            Else
                MsgBox("Wrong data")
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If
    End Sub
    Private Sub highpower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles highpower.Click
        ' Unlike most guards here, this one does not test Radar, so it works in either mode.
        If (StartDataLink = 0) And (autoscanF = 0) And (AllSensorsStatus = 0) And logprof = 0 Then
            highPWR = 1
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If
    End Sub
    Private Sub dumpoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dumpoff.Click
        If (StartDataLink = 0) And (autoscanF = 0) And (AllSensorsStatus = 0) And logprof = 0 Then
            ' Radar 0 stages 1 under FACflag; Radar 1 stages it under AverageFlag only when
            ' SoftRev is above 7. In every other case, including a failed guard, nothing happens
            ' and no message is shown.
            If Radar = 0 Then
                PICbuf(1) = 1
                PICbuf(2) = 0
                FACflag = 1
            ElseIf (Radar = 1) And (SoftRev > 7) Then
                PICbuf(1) = 1
                PICbuf(2) = 0
                AverageFlag = 1
            End If
        End If

    End Sub

    Private Sub dumpon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dumpon.Click
        Dim a As Object
        If (StartDataLink = 0) And (autoscanF = 0) And (AllSensorsStatus = 0) And logprof = 0 Then
            If Radar = 1 Then
                DiamFlag = 0
                a = InputBox("", "Enter damping/averaging number (positive integer)", "")
                If a <> "" AndAlso IsNumeric(a) Then
                    ' Averaging numbers 0 and 1 are raised to 2, the smallest value this path
                    ' stages.
                    If (a = 0) Or (a = 1) Then
                        a = 2
                    End If
                    ' Up to 255 the number goes in PICbuf(1) with PICbuf(2) = 1.
                    If a <= 255 Then
                        PICbuf(1) = a
                        PICbuf(2) = 1
                    ElseIf a > 255 Then
                        PICbuf(1) = 255
                        If ((a - 255) \ 255 + 1) <= 255 Then
                            PICbuf(2) = (a - 255) \ 255 + 1
                        Else
                            PICbuf(2) = 255
                        End If
                    End If
                    AverageFlag = 1
                Else
                    Exit Sub
                End If
            ElseIf Radar = 0 Then
                a = InputBox("", "Enter damping time in range 2 to 200 (1~3sec)", "")
                If a <> "" Then
                    If IsNumeric(a) AndAlso ((a >= 2) And (a <= 200)) Then
                        ' The value is split into low and high bytes through its hex text. Because
                        ' the range stops at 200 (at most "C8"), FAChigh is always 0 here; e.g.
                        ' 200 gives FAClow 200.
                        FAClow = Val("&H" & Microsoft.VisualBasic.Right(Hex(a), 2))
                        If Len(Hex(a)) > 2 Then
                            FAChigh = Val("&H" & Microsoft.VisualBasic.Left(Hex(a), Len(Hex(a)) - 2))
                        Else
                            FAChigh = 0
                        End If
                        PICbuf(1) = FAClow
                        PICbuf(2) = FAChigh
                        FACflag = 1
                    Else
                        MsgBox("Wrong data, out of range")
                    End If
                End If
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If
    End Sub

    Private Sub pwm_treshold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pwm_treshold.Click
        ' SoftRev must be above 10, a requirement the refusal message does not mention.
        If (StartDataLink = 0) And (autoscanF = 0) And (AllSensorsStatus = 0) And logprof = 0 And (SoftRev > 10) Then
            Frame6.Visible = True
            Frame6.BringToFront()
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If
    End Sub

    ' Frame6 (PWM Treshold Tuning): INC and DEC step the threshold shown in Label10 (one byte) and send it; EXIT closes it.
    Private Sub Command15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command15.Click, Command16.Click
        If sender Is Command15 Then
            ' Each click moves the value by one, clamped to 0..255, and stages it at once. At 255,
            ' INC keeps 255 and still re-sends it.
            Label10.Text = Math.Min(255, Val(Label10.Text) + 1)
        Else
            Label10.Text = Math.Max(0, Val(Label10.Text) - 1)
        End If
        PICbuf(1) = Val(Label10.Text)
        PICbuf(2) = 0
        PWMflag = 1
    End Sub

    Private Sub Command17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command17.Click
        Frame6.Visible = False
    End Sub

    Private Sub antena6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles antena6.Click
        ' The antenna selections need only an idle link and Radar 1; otherwise they do nothing
        ' silently.
        If (StartDataLink = 0) And (Radar = 1) Then
            ANTENA_6 = 1
        End If
    End Sub

    Private Sub antena8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles antena8.Click
        If (StartDataLink = 0) And (Radar = 1) Then
            ANTENA_8 = 1
        End If
    End Sub

    Private Sub oilcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oilcon.Click
        ' oil dielectric constant
        Dim a, b As Object
        ' The oil menu items are enabled only while oilapplication is 1, which the oilapp toggle
        ' below controls.
        If (Radar = 1) And (StartDataLink = 0) And (autoscanF = 0) And (AllSensorsStatus = 0) And logprof = 0 And (UploadFlag = 0) And (oilapplication = 1) Then
            a = "Oil Dielectric Constant calib.?"
            b = MsgBox(a, MsgBoxStyle.OkCancel)
            ' MsgBox returns 1 for OK.
            If b = 1 Then
                Frame7.Visible = True
                Frame7.BringToFront()
                ' oil_pic holds sqrt(constant) * 1000, so squaring oil_pic / 1000 recovers the
                ' constant; e.g. 2000 shows 4.000.
                Label15.Text = "current dielectric constant= " & Format((oil_pic / 1000) ^ 2, "0.000")
                ' This marks calibration as started and stages 1, but raises no send flag.
                oil_calib = 1
                PICbuf(1) = 1
                PICbuf(2) = 0
            Else
                Exit Sub
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging and select oil application")
        End If
    End Sub

    Private Sub command20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command20.Click
        Dim a As Object
        a = InputBox("", "Enter dielectric constant from 1 to 10, step 1", "")
        If a = "" Then Exit Sub
        If IsNumeric(a) AndAlso ((a <= 10) And (a >= 1)) Then
            OIL_VAL = a
            Label15.Text = "current dielectric constant= " & Format(OIL_VAL, "0.000")
            ' Example: 4 gives oil_pic 2000, and 10 gives about 3162.28.
            oil_pic = Math.Sqrt(OIL_VAL) * 1000
        Else
            MsgBox("Wrong data")
        End If
    End Sub

    Private Sub command21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command21.Click
        ' Sending is allowed only while oil_calib is 0; oilcon sets it to 1 and command18 to 2.
        If oil_calib = 0 Then
            ' oil_pic is split through its rounded hex text. Example: 2000 = &H7D0 gives PICbuf(1)
            ' = &HD0 = 208 and PICbuf(2) = 7. Likewise 3162.28 rounds to &HC5A, giving 90 and 12.
            PICbuf(1) = Val("&H" & Microsoft.VisualBasic.Right(Hex(oil_pic), 2))
            If (Len(Hex(oil_pic)) - 2) > 0 Then
                PICbuf(2) = Val("&H" & Microsoft.VisualBasic.Left(Hex(oil_pic), Len(Hex(oil_pic)) - 2))
            Else
                PICbuf(2) = 0
            End If
            oilflag = 1
        Else
            MsgBox("Calibration ERROR, exit and try again")
        End If
    End Sub

    Private Sub command18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command18.Click
        Frame7.Visible = False
        ' Closing Frame7 sets oil_calib to 2 and zeroes both PICbuf bytes without raising a flag.
        oil_calib = 2
        PICbuf(1) = 0
        PICbuf(2) = 0
    End Sub

    Private Sub oiltun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oiltun.Click
        Dim a As Object
        If (StartDataLink = 0) And (Radar = 1) And (autoscanF = 0) And (AllSensorsStatus = 0) And logprof = 0 Then
            DiamFlag = 0
            a = InputBox("", "Enter delay time in range from 3 to 200", "")
            If a = "" Then Exit Sub
            ' The value is staged as a single byte under oil_tuning, and only in Radar 1 mode.
            If IsNumeric(a) AndAlso ((1 <= a) And (a <= 200)) Then
                PICbuf(1) = a
                PICbuf(2) = 0
                oil_tuning = 1
            Else
                MsgBox("Wrong data")
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If
    End Sub

    Private Sub calbutt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calbutt.Click
        ' The guard does not test StartDataLink. OK only raises butflag, with no value staged, and
        ' Cancel leaves everything unchanged.
        If (autoscanF = 0) And (AllSensorsStatus = 0) And (logprof = 0) Then
            Dim a, b As Object
            a = "Change Status of Calib. Button ?"
            b = MsgBox(a, MsgBoxStyle.OkCancel)
            If b = 1 Then
                butflag = 1
                Exit Sub
            Else
                Exit Sub
            End If
        Else
            MsgBox("start data link, turn off auto-scan & profile logging")
        End If
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oilapp.Click
        ' This toggles oilapplication and, together with it, the check mark and the oil delay
        ' controls on Calibration_Data and the oilcon and oiltun items. Values other than 0 or 1
        ' are left untouched.
        If oilapplication = 1 Then
            oilapplication = 0
            oilapp.Checked = False
            Calibration_Data.ODLY.Enabled = False
            Calibration_Data.odelay.Enabled = False
            oilcon.Enabled = False
            oiltun.Enabled = False
        ElseIf oilapplication = 0 Then
            oilapplication = 1
            Calibration_Data.ODLY.Enabled = True
            Calibration_Data.odelay.Enabled = True
            oilapp.Checked = True
            oilcon.Enabled = True
            oiltun.Enabled = True
        End If
    End Sub

    Private Sub proflog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub echo_profile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles echo_profile.Click
        Dim i As Integer

        ' Opening the echo profile also requires no download in progress (DownloadF 0), no open
        ' profile (EchoProfile 0) and firstpass = 1.
        If (StartDataLink = 0) And (EchoProfile = 0) And (logprof = 0) And (autoscanF = 0) And (DownloadF = 0) And (AllSensorsStatus = 0) And (firstpass = 1) Then
            ' DoEvents lets pending window messages run before Form3 is shown.
            Application.DoEvents()
            Form3.Show()
            ' EchoProfile becomes 2 and all 661 ProfTab entries (0 to 660) are cleared, so the new
            ' profile starts from zeros.
            EchoProfile = 2

            For i = 0 To 660
                ProfTab(i) = 0
            Next

            Exit Sub
        ElseIf StartDataLink <> 0 Then
            MsgBox("start data link")
            echo_profile.Checked = False
            Exit Sub
        ElseIf (autoscanF = 1) Or (logprof = 1) Then
            MsgBox("auto scan and profile logging have to be off")
            echo_profile.Checked = False
            Exit Sub
        Else
            ' Any other refusal, such as a missing firstpass or an active download, unchecks the
            ' item silently.
            echo_profile.Checked = False
            Exit Sub
        End If
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Setting AllSensorsStatus to 1 makes every guard here that tests AllSensorsStatus = 0
        ' refuse.
        AllSensorsStatus = 1
    End Sub

    Private Sub s_download_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_download.Click
        If (StartDataLink = 0) And (autoscanF = 0) And (AllSensorsStatus = 0) And logprof = 0 Then
            ' On success Form4 is shown and the menu check is left as the click set it; on refusal
            ' the check is cleared.
            Form4.Show()
        Else
            MsgBox("start data link, auto scan & profile logging have to be off")
            s_download.Checked = False
            Exit Sub
        End If
    End Sub

End Class
