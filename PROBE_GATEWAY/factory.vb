''' <summary>
''' Factory-settings window. Form1's Factory Settings items (Form1.FactoryCalibration) show it and make one frame
''' visible: Frame20mA / Frame4mA (DAC 20 mA / 4 mA calibration), Frame5 (Ntemp Radar) or Frame7
''' (Ntemp Transducer). Like the Form1 handlers, each SEND fills PICbuf(1) (low byte) and
''' PICbuf(2) (high byte) first and then raises the request flag with factory_set = 1; the link
''' sends the request.
''' Label16 (" Ntemp= ...") sits below the frames, not inside one: Form1.FactoryCalibration TNtemp_Click writes it
''' while only Frame7 is shown, and the radar path (Frame5) raises NtempDisp for it.
''' </summary>
Public Class factory

    ' Frame20mA / Frame4mA SEND: DAC count for 20 mA / 4 mA.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button3.Click
        Dim count As Object
        If StartDataLink = 0 Then
            If sender Is Button1 Then count = TextBox1.Text Else count = TextBox2.Text
            If IsNumeric(count) AndAlso (count >= 0 And count <= 65535) Then
                PICbuf(1) = count Mod 256
                PICbuf(2) = count \ 256
                If sender Is Button1 Then DAC20calib = 1 Else DAC4calib = 1
                factory_set = 1
            Else
                MsgBox("Wrong data, out of range")
            End If
        Else
            MsgBox("start data link")
        End If
    End Sub

    ' Frame5 SEND: Ntemp Radar calibration request (no value).
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If StartDataLink = 0 And Radar = 1 Then
            NtempFlag = 1
            factory_set = 1
        Else
            MsgBox("start datalink and connect to radar")
        End If
    End Sub

    ' Frame7 SEND: Ntemp Transducer value.
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If StartDataLink = 0 And Radar = 0 Then
            If IsNumeric(TextBox3.Text) AndAlso (TextBox3.Text >= 0 And TextBox3.Text <= 65535) Then
                TNtempV = TextBox3.Text
                PICbuf(1) = TNtempV Mod 256
                PICbuf(2) = TNtempV \ 256
                ' 2 asks the probe to take the value; 1 (Ntemp Radar) only asks for it.
                NtempDisp = 2
                factory_set = 1
            Else
                MsgBox("Wrong data, out of range")
            End If
        Else
            MsgBox("start data link")
        End If
    End Sub

    ' EXIT of each frame hides that frame.
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click, Button4.Click, Button6.Click, Button8.Click
        sender.Parent.Visible = False
    End Sub

End Class
