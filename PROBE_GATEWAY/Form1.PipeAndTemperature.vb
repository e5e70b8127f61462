' Handles menu, toolbar and button clicks for pipe-diameter selection, the temperature chart, the
' diagnostic, sensor-status and echo windows, and the 4 mA distance calibration frame. The
' handlers share form-level flags (StartDataLink, Radar, autoscanF, AllSensorsStatus, logprof,
' UploadFlag, mini_flg), and each action runs only when its flags hold the values it tests.
' Diameter selection divides the four Savetp values by a factor and sets DiamFlag to 4 once
' confirmed. Temperature handlers clear TempTab, TGoffset and TempGraph before calling tempSensor,
' so the chart starts again from zero.
Imports SymbolFactoryDotNet

Imports System.Data.OleDb
Imports System.String
Imports System.Math
Imports System.Threading.Thread

Imports System.Data.SqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub selDiam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selDiam.Click
        Dim MsgRet As Object

        ' The diameter dialog runs only when Radar is 1 and the other four flags are 0. In any
        ' other case the message at the end is shown instead.
        If StartDataLink = 0 And Radar = 1 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then

            If rPIPE.Checked = False Then
                MsgBox("Select Pipe environment")
                Exit Sub
            End If

            If Radar = 1 And rPIPE.Checked = True Then
                DiamFlag = 0
                MsgRet = InputBox("valid diameters: 2,3,4 ", "Enter pipe diameter in inches")
                ' InputBox returns an empty string on Cancel. Non-numeric text also exits here,
                ' because the late-bound comparison in Select Case would throw on it.
                If MsgRet = "" OrElse Not IsNumeric(MsgRet) Then 'workaround for clicking button "Cancel" in a dialog box
                    Exit Sub
                End If
                ' The numeric string is compared to integers by late binding, so "2" and "2.0"
                ' both match Case 2. The 2-inch case sets only DiamFac and leaves selDia as it
                ' was. Any other number exits with DiamFlag still 0.
                Select Case MsgRet
                    Case 2
                        DiamFac = 0.9363
                    Case 3
                        DiamFac = 1
                        selDia = 3
                    Case 4
                        DiamFac = 1
                        selDia = 4
                    Case Else
                        Exit Sub
                End Select

                Dim Mesg As Object
                Mesg = "Selected diameter: " & MsgRet & " ? "
                MsgRet = MsgBox(Mesg, MsgBoxStyle.OkCancel)

                ' MsgBox returns 1 for OK. Example: for a 2-inch pipe, a Savetp0 of 100 becomes
                ' 100 / 0.9363, about 106.8; 3 and 4 inches divide by 1 and leave the values
                ' unchanged. Cancel leaves DiamFlag at 0 and all four values as they were.
                If MsgRet = 1 Then
                    Savetp0 = CSng((Savetp0 / DiamFac))
                    Savetp1 = CSng((Savetp1 / DiamFac))
                    Savetp2 = CSng((Savetp2 / DiamFac))
                    Savetp3 = CSng((Savetp3 / DiamFac))
                    DiamFlag = 4
                Else

                End If
            Else

            End If

        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If
    End Sub


    ''' <summary>
    ''' Works like selDiam_Click but skips that handler's flag check and uses 0.9 for 2 inches, so
    ''' 100 becomes about 111.1.
    ''' </summary>
    Private Sub selDim()
        Dim MsgRet As Object

        If Radar = 1 And rPIPE.Checked = True Then
            DiamFlag = 0
            MsgRet = InputBox("valid diameters: 2,3,4 ", "Enter pipe diameter in inches")
            If MsgRet = "" OrElse Not IsNumeric(MsgRet) Then 'workaround for clicking button "Cancel" in a dialog box
                Exit Sub
            End If
            Select Case MsgRet
                Case 2
                    DiamFac = 0.9
                Case 3
                    DiamFac = 1
                    selDia = 3
                Case 4
                    DiamFac = 1
                    selDia = 4
                Case Else
                    Exit Sub
            End Select

            Dim Mesg As Object
            Mesg = "Selected diameter: " & MsgRet & " ? "
            MsgRet = MsgBox(Mesg, MsgBoxStyle.OkCancel)

            If MsgRet = 1 Then
                Savetp0 = CSng((Savetp0 / DiamFac))

                Savetp1 = CSng((Savetp1 / DiamFac))
                Savetp2 = CSng((Savetp2 / DiamFac))
                Savetp3 = CSng((Savetp3 / DiamFac))

                DiamFlag = 4


            Else

            End If

        Else

        End If
    End Sub
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DIAGNOSTIC.Click

        ' Unchecking only hides the diagnostic form. Checking shows it, and runs checkErrors only
        ' when the selected sensor SelSID0 matches SensorID.
        If DIAGNOSTIC.CheckState = CheckState.Unchecked Then
            diagnostic_form.Visible = False
        Else
            diagnostic_form.Show()
            If SelSID0 = SensorID Then  ' display errors only for sensor# = selected sensor
                checkErrors()
            End If
        End If

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorSt.Click
        Dim i As Integer

        If logprof = 0 Then
            ' If auto-scan is running, nothing happens and no message is shown.
            If autoscanF = 0 Then

                SensorStatusForm.Show()
                ' All 54 status labels, indices 0 to 53, start as DOWN each time the form is
                ' opened.
                For i = 0 To 53
                    SensorStatusForm.SENS_ST(i).Text = "DOWN"
                Next

            End If
        Else
            MsgBox("profile logging has to be off")
        End If

    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelSIDtoDis.Click
        If List1.Visible = False Then
            List1.Visible = True
        Else
            If List1.Visible = True Then
                List1.Visible = False
            End If
        End If
    End Sub
    Private Sub TEMP_SENSOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEMP_SENSOR.Click
        Dim i As Integer

        ' The temperature window opens only when Radar is 0 and auto-scan and the data link flag
        ' are both 0. Otherwise the window is hidden and a message is shown.
        If Radar = 0 And autoscanF = 0 And StartDataLink = 0 Then

            If TEMP_SENSOR.CheckState = CheckState.Unchecked Then
                temp_form.Visible = False
            Else
                temp_form.Show()

                ' TEMPF 0 gives a Celsius axis from -40 to 60, and TEMPF 1 gives a Fahrenheit axis
                ' from -10 to 140. Any other value leaves the axis and menu checks unchanged.
                If TEMPF = 0 Then
                    Dim TEMPsc As MSChart20Lib.ValueScale
                    TEMPsc = temp_form.MSChart3.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY, 1).ValueScale
                    TEMPsc.Maximum = 60
                    TEMPsc.Minimum = -40
                    temp_form.MSChart3.Title.Text = " TEMPERATURE IN C SCALE "
                    tempc.Checked = True
                    tempfr.Checked = False
                Else
                    If TEMPF = 1 Then
                        Dim TEMPsc1 As MSChart20Lib.ValueScale
                        TEMPsc1 = temp_form.MSChart3.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY, 1).ValueScale
                        TEMPsc1.Maximum = 140
                        TEMPsc1.Minimum = -10
                        temp_form.MSChart3.Title.Text = " TEMPERATURE IN F SCALE "
                        tempc.Checked = False
                        tempfr.Checked = True
                    End If
                End If

                ' Clears the 60-entry TempTab and TempGraph entries 1 to 10 (entry 0 is not
                ' touched), so the new scale does not plot values taken under the old one.
                For i = 0 To 59
                    TempTab(i) = 0
                Next i

                TGoffset = 0

                For i = 1 To 10
                    TempGraph(i) = 0
                Next i

                If SelSID0 = SensorID Then
                    tempSensor()
                End If


            End If
        Else
            temp_form.Visible = False
            MsgBox("Start Data Link")
        End If


    End Sub
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles echo_chart.Click
        ' Nothing happens while mini_flg is nonzero. Unchecking closes echo_form rather than
        ' hiding it; checking shows it and calls PeakWidth.
        If mini_flg = 0 Then
            If StartDataLink = 0 Then
                If echo_chart.CheckState = CheckState.Unchecked Then
                    echo_form.Close()
                Else

                    echo_form.Show()
                    PeakWidth()
                End If
            Else
                MsgBox("Start Data Link")
            End If
        End If
    End Sub

    Private Sub tempfr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tempfr.Click
        Dim i As Integer

        ' Acts only when Fahrenheit is not already selected. Unlike TEMP_SENSOR_Click, it calls
        ' tempSensor without comparing SelSID0 to SensorID.
        If Radar = 0 Then
            If tempfr.Checked = False Then
                tempfr.Checked = True
                tempc.Checked = False
                TEMPF = 1

                Dim TEMPsc As MSChart20Lib.ValueScale

                TEMPsc = temp_form.MSChart3.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY, 1).ValueScale
                TEMPsc.Maximum = 140
                TEMPsc.Minimum = -10
                temp_form.MSChart3.Title.Text = " TEMPERATURE IN F SCALE "

                For i = 0 To 59
                    TempTab(i) = 0
                Next i

                TGoffset = 0
                For i = 1 To 10
                    TempGraph(i) = 0
                Next i


                tempSensor()
            End If
        End If
    End Sub
    Private Sub DistanceCalib4ma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DistanceCalib4ma.Click
        Dim MsgRet As Object


        ' TankDist is set to 1 before the flag check, so it changes even when the calibration is
        ' refused.
        TankDist = 1

        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 And UploadFlag = 0 Then
            MsgRet = "4 mA distance calib. ?"
            MsgRet = MsgBox(MsgRet, MsgBoxStyle.OkCancel)

            ' On OK, the saved feet and inch values are put in the text boxes and feet and INCH
            ' are set to 0. Setting Check1 from SIUNITS raises Check1_CheckedChanged, which
            ' relabels the unit fields.
            If MsgRet = 1 Then
                Text1.Text = CStr(SAVEfeetE)
                feet = 0
                INCH = 0
                Text2.Text = CStr(SAVEinchE)
                Frame4.Text = "4 mA Distance"
                If SIUNITS = 0 Then
                    Check1.CheckState = CheckState.Unchecked
                Else
                    Check1.CheckState = CheckState.Checked
                End If
                Frame4.Visible = True
                Frame4.BringToFront()
            Else

            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging, wait for uploading calibration data ")
        End If
    End Sub
    Private Sub Check1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check1.CheckedChanged
        ' SIUNITS follows the checkbox: 0 means feet and inch, 1 means meter and cm.
        If Check1.CheckState = CheckState.Unchecked Then
            Label5.Text = "feet"
            Label6.Text = "inch"
            SIUNITS = 0
        Else
            If Check1.CheckState = CheckState.Checked Then
                Label5.Text = "meter"
                Label6.Text = "cm"
                SIUNITS = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes the calibration frame without applying values and clears ModifyMemory.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ModifyMemory = 0
        Frame4.Visible = False
    End Sub
End Class
