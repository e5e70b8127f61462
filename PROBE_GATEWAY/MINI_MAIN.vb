' Menu handlers for a probe-settings form, mostly sharing one gate: each acts only when
' StartDataLink, autoscanF, AllSensorsStatus and logprof are all zero, and some also require Radar
' to be zero. A handler that passes the gate either sets a single request flag or reads a value
' from the user. When it reads a value, it checks the value, writes it into PICbuf(1) and
' PICbuf(2), and then sets the matching request flag. PICbuf is always filled before its flag is
' set, so the flag never goes up with stale buffer contents. A separate help item opens a help
' list in WordPad.
Imports System.Math
Imports System.Runtime.InteropServices
Public Class MINI_MAIN

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    ''' <summary>
    ''' Dir returns an empty string when the path does not exist, so WordPad is looked for at one
    ''' install path and then a second. The message is shown only if both lookups fail. The help
    ''' file path is built from locpath.
    ''' </summary>
    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim help As Object
        Dim FileToOpen As Object
        FileToOpen = Dir("C:\Program Files\Accessories\wordpad.exe")
        If FileToOpen <> "" Then
            help = locpath & "\UM_PROBE\GatewayPC_NET\PROBE_HELP.LST"
            Dim myProcess = Process.Start("C:\Program Files\Accessories\wordpad.exe", help)
        Else
            FileToOpen = Dir("C:\Program Files\windows nt\Accessories\wordpad.exe")
            If FileToOpen <> "" Then
                help = locpath & "\UM_PROBE\GatewayPC_NET\PROBE_HELP.LST"
                Dim myProcess = Process.Start("C:\Program Files\windows nt\Accessories\wordpad.exe ", help)
            ElseIf FileToOpen = "" Then
                MsgBox("Error to find Wordpad, use WORDPAD to open  C:\LEVEL\UM_PROBE\GatewayPC_NET\PROBE_HELP.LST")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Loading the form sets mini_flg to 1.
    ''' </summary>
    Private Sub MINI_MAIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        mini_flg = 1
    End Sub

    Private Sub MINI_MAIN_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' When the gate fails, RDsenID is left unchanged and only the message is shown.
    ''' </summary>
    Private Sub rsenid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            RDsenID = 1
        Else
            MsgBox("start data link, turn off auto-scan and profile logging")
        End If
    End Sub

    ''' <summary>
    ''' MsgBox returns 1 for OK, so ResetProbe is set only when the user confirms, and Cancel does
    ''' nothing. Unlike the sensor-ID request, this reset also needs Radar to be zero.
    ''' </summary>
    Private Sub RESETp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If StartDataLink = 0 And Radar = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            Dim mess, Respo
            mess = "Reset max Temperature ?"   ' Define message.
            Respo = MsgBox(mess, vbOKCancel)     ' Get user response.
            If Respo = 1 Then
                ResetProbe = 1
            Else
            End If
        Else
            MsgBox("start data link to ultrasonic probe or turn off auto-scan and profile logging")
        End If

    End Sub

    ''' <summary>
    ''' This handler shows no message when the gate fails; it simply does nothing.
    ''' </summary>
    Private Sub lofeco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Radar = 0 And StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then

            ' DiamFlag is cleared before the prompt, so it stays cleared even if the user cancels
            ' or enters bad data.
            DiamFlag = 0
            Dim lofetime
            ' The reply is a string compared as a number, so text that is not numeric is
            ' rejected with the out-of-range message.
            lofetime = InputBox("", "Enter loss of echo time in range 1 to 4 (minutes)")
            If lofetime = "" Then
                ' Do nothing
            ElseIf IsNumeric(lofetime) AndAlso (lofetime >= 1 And lofetime <= 4) Then
                ' Minutes are scaled by 50 before sending, so 3 becomes 150 in PICbuf(1). Across
                ' the accepted range the result stays between 50 and 200, which fits in one byte,
                ' so PICbuf(2) is 0.
                lofetime = lofetime * 50
                PICbuf(1) = lofetime
                PICbuf(2) = 0
                LossEchoFlag = 1
            Else
                MsgBox("Wrong data, out of range")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unlike most handlers here, this one does not check Radar.
    ''' </summary>
    Private Sub sel203_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            DiamFlag = 0
            Dim lofeset
            lofeset = InputBox("", "22 for 22mA or 2 for 2mA Loss of Echo")
            ' The reply is compared as exact text, so only "2" and "22" are accepted, and forms
            ' such as "02" or " 2" fall through to the error message. "2" sends 1 and "22" sends 0
            ' in PICbuf(1).
            If lofeset = "" Then
                ' Do nothing
            ElseIf lofeset = "2" Then
                PICbuf(1) = 1
                PICbuf(2) = 0
                SelectLossOfE = 1
            ElseIf lofeset = "22" Then
                PICbuf(1) = 0
                PICbuf(2) = 0
                SelectLossOfE = 1
            Else
                MsgBox("Wrong data")
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If

    End Sub

    ''' <summary>
    ''' With Radar at 0, the value 1 is sent under FACflag. With Radar at 1 and SoftRev above 7, the
    ''' same value is sent under AverageFlag. In every other case, including a failed gate, nothing
    ''' is set and no message appears.
    ''' </summary>
    Private Sub dumpoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            If Radar = 0 Then
                PICbuf(1) = 1
                PICbuf(2) = 0
                FACflag = 1
            ElseIf Radar = 1 And SoftRev > 7 Then
                PICbuf(1) = 1
                PICbuf(2) = 0
                AverageFlag = 1
            End If
        End If

    End Sub

    Private Sub dumpon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            ' On the Radar path, the range 2 to 255 fits in one byte, so the value goes straight
            ' into PICbuf(1) with 0 in PICbuf(2).
            If Radar = 1 Then
                DiamFlag = 0
                Dim damping
                damping = InputBox("", "Enter damping factor in range 2 to 255 sec")
                If damping <> "" Then
                    If IsNumeric(damping) AndAlso (damping >= 2 And damping <= 255) Then
                        PICbuf(1) = damping
                        PICbuf(2) = 0
                        AverageFlag = 1
                    Else
                        MsgBox("Wrong data, out of range")
                    End If
                End If
            ElseIf Radar = 0 Then
                ' If Radar is neither 0 nor 1, neither branch runs and no prompt appears.
                Dim damping
                damping = InputBox("", "Enter damping time in range 2 to 200 (1~3sec)")
                If damping <> "" Then
                    If IsNumeric(damping) AndAlso (damping >= 2 And damping <= 200) Then
                        ' The value is split into low and high bytes through its hex text. For
                        ' example, 200 is C8, so FAClow is 200 and FAChigh is 0. Within the
                        ' accepted range of 2 to 200, FAChigh is always 0.
                        FAClow = Val("&H" & (Microsoft.VisualBasic.Right(Hex(damping), 2)))
                        If Len(Hex(damping)) > 2 Then
                            FAChigh = Val("&H" & (Microsoft.VisualBasic.Left(Hex(damping), Len(Hex(damping)) - 2)))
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

    ''' <summary>
    ''' FTblankF takes no parameter, so PICbuf is left as it was.
    ''' </summary>
    Private Sub ftblank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            FTblankF = 1
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If

    End Sub

    Private Sub zonesetpoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zonesetpoint.Click
        ' The percentage is sent as-is in PICbuf(1); for example, 50 sends 50 with 0 in PICbuf(2).
        ' Values from 5 to 100 need only one byte.
        If StartDataLink = 0 And Radar = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            DiamFlag = 0
            Dim setpoint
            setpoint = InputBox("", "Enter Relay On Setpoint (5%-100% of Span)")
            If setpoint = "" Then
                ' Do nothing
            ElseIf IsNumeric(setpoint) AndAlso (setpoint >= 5 And setpoint <= 100) Then
                PICbuf(1) = setpoint
                PICbuf(2) = 0
                setpointFlag = 1
            Else
                MsgBox("Wrong data, out of range")
            End If
        Else
            MsgBox("start data link and turn off profile logging ")
        End If

    End Sub

    Private Sub SELALR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SELALR.Click
        ' SELEALR is a bare request flag with no buffer data, and it also needs Radar to be zero.
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And Radar = 0 And logprof = 0 Then
            SELEALR = 1
        Else
            MsgBox("start data link and turn off profile logging ")
        End If
    End Sub

End Class
