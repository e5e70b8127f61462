' Menu handlers for factory calibration and setup of a probe that can be a radar or an ultrasonic
' unit. Most handlers first check shared state fields (StartDataLink, Radar, autoscanF,
' AllSensorsStatus, logprof, UploadFlag) and then ask for confirmation in an OK/Cancel box. On OK
' they record the request in a shared flag such as racalibF, R2Calib or clearEE, usually together
' with factory_set. When a command carries a value, the handler writes it into PICbuf(1) and
' PICbuf(2), low byte first. Other handlers open the factory form or Frame4 so the user can enter
' values, or switch the temperature chart scale.
Imports system.threading
Imports Microsoft.Win32
Imports System.text
Imports MSChart20Lib

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Menu"

    ''' <summary>
    ''' Runs only when every activity flag and Radar are 0, which means an ultrasonic probe. On OK
    ''' it sets ResetProbe to 1 and, unlike the calibration items, leaves factory_set unchanged.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        If StartDataLink = 0 And Radar = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            Dim msg As Object
            Dim ddd As Object
            msg = "Reset max Temperature ?"
            ddd = MsgBox(msg, MsgBoxStyle.OkCancel)
            ' MsgBox returns a MsgBoxResult in which Ok is 1 and Cancel is 2, so only OK reaches
            ' the assignment. The empty Else branches in these handlers mean Cancel changes
            ' nothing.
            If ddd = 1 Then
                ResetProbe = 1
            Else
            End If
        Else
            MsgBox("start data link to ultrasonic probe or turn off auto-scan and profile logging")
        End If
    End Sub

    ''' <summary>
    ''' This item and the next four calibration items check no link or scan state before they ask.
    ''' On OK each one raises its own request flag plus factory_set.
    ''' </summary>
    Private Sub racalib_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racalib.Click
        Dim msg As Object
        Dim ddd As Object
        msg = "Antenna/Transducer distance calib. ?"
        ddd = MsgBox(msg, MsgBoxStyle.OkCancel)
        If ddd = 1 Then
            racalibF = 1
            factory_set = 1
        Else
        End If
    End Sub

    Private Sub rbcalib_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbcalib.Click
        Dim msg As Object
        Dim ddd As Object
        msg = "Radar 30 inches calib. ?"
        ddd = MsgBox(msg, MsgBoxStyle.OkCancel)
        If ddd = 1 Then
            R2Calib = 1
            factory_set = 1
        Else
        End If
    End Sub

    Private Sub bcalib_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bcalib.Click
        Dim msg As Object
        Dim ddd As Object
        msg = "Short distance calib. ?"
        ddd = MsgBox(msg, MsgBoxStyle.OkCancel)
        If ddd = 1 Then
            SbCalib = 1
            factory_set = 1
        Else
        End If
    End Sub

    Private Sub acalib_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles acalib.Click
        Dim msg As Object
        Dim ddd As Object
        msg = "Long distance calib. ?"
        ddd = MsgBox(msg, MsgBoxStyle.OkCancel)
        If ddd = 1 Then
            LaCalib = 1
            factory_set = 1
        Else
        End If
    End Sub

    Private Sub clrEE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clrEE.Click
        Dim msg As Object
        Dim ddd As Object
        msg = "Clear EEPROM ?"
        ddd = MsgBox(msg, MsgBoxStyle.OkCancel)
        If ddd = 1 Then
            clearEE = 1
            factory_set = 1
        Else
        End If
    End Sub

    ''' <summary>
    ''' There is no confirmation and no state check here. A click at once sets FIXSID, sets SIDbuf
    ''' to 2 and raises factory_set.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        FIXSID = 1
        SIDbuf = 2
        factory_set = 1
    End Sub

    ''' <summary>
    ''' Opens the factory form with its 20 mA frame visible and raises DAC20calib without asking
    ''' first. The 4 mA handler below does the same with Frame4mA and DAC4calib.
    ''' </summary>
    Private Sub menu20dac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu20dac.Click
        If StartDataLink = 0 Then
            factory.Show()
            factory.Frame20mA.Visible = True
            DAC20calib = 1
            factory_set = 1
        Else
            MsgBox("start data link")
        End If
    End Sub

    Private Sub menu4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu4mA.Click
        If StartDataLink = 0 Then
            factory.Show()
            factory.Frame4mA.Visible = True
            DAC4calib = 1
            factory_set = 1
        Else
            MsgBox("start data link")
        End If
    End Sub

    ''' <summary>
    ''' TankDist is set before the state check, so it becomes 1 even when the request is refused and
    ''' the message box appears instead.
    ''' </summary>
    Private Sub ETdistance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ETdistance.Click
        TankDist = 1
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 And UploadFlag = 0 Then
            Dim msg As Object
            Dim ddd As Object

            msg = "4 mA distance calib. ?"
            ddd = MsgBox(msg, MsgBoxStyle.OkCancel)
            If ddd = 1 Then
                ' Fills the entry boxes with the saved 4 mA feet and inch values and zeroes the
                ' feet and INCH working values before Frame4 opens.
                Text1.Text = SAVEfeetE
                feet = 0.0
                INCH = 0.0
                Text2.Text = SAVEinchE
                Frame4.Text = "4 mA Distance"

                ' Check1 mirrors SIUNITS: a value of 0 leaves the box unchecked, and any other
                ' value checks it.
                If SIUNITS = 0 Then
                    Check1.CheckState = 0
                Else
                    Check1.CheckState = 1
                End If

                ' Frame4 is shared by both distance handlers. Only its caption and TankDist tell
                ' which end of the range is being entered.
                Frame4.Visible = True
                Frame4.BringToFront()

            Else
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging, wait for uploading calibration data ")
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the 4 mA handler, but uses TankDist = 2 and the SAVEfeetF and SAVEinchF values.
    ''' </summary>
    Private Sub fultankdist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fultankdist.Click
        TankDist = 2
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 And UploadFlag = 0 Then
            Dim msg As Object
            Dim ddd As Object

            msg = "20 mA distance calib. ?"
            ddd = MsgBox(msg, MsgBoxStyle.OkCancel)
            If ddd = 1 Then
                Text1.Text = SAVEfeetF
                Text2.Text = SAVEinchF
                feet = 0.0
                INCH = 0.0
                Frame4.Text = "20 mA Distance"

                If SIUNITS = 0 Then
                    Check1.CheckState = 0
                Else
                    Check1.CheckState = 1
                End If

                Frame4.Visible = True
                Frame4.BringToFront()

            Else
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging, wait for uploading calibration data ")
        End If
    End Sub

    ''' <summary>
    ''' Frequency items for radar need Radar = 1. On OK the three menu checks become mutually
    ''' exclusive. PICbuf(1) gets the code 5, 6 or 7 that matches the item, PICbuf(2) is zeroed, and
    ''' the matching rfreq flag is raised.
    ''' </summary>
    Private Sub radar5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radar5.Click
        If StartDataLink = 0 And Radar = 1 Then
            Dim msg As Object
            Dim ddd As Object

            msg = "Set 5.8GHz frq ?"
            ddd = MsgBox(msg, MsgBoxStyle.OkCancel)
            If ddd = 1 Then
                radar5.Checked = True
                radar6.Checked = False
                radar7.Checked = False

                PICbuf(1) = 5
                PICbuf(2) = 0
                rfreq5 = 1
                factory_set = 1

            Else
            End If
        Else
            MsgBox("start data link")
        End If

    End Sub

    Private Sub radar6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radar6.Click
        If StartDataLink = 0 And Radar = 1 Then
            Dim msg As Object
            Dim ddd As Object

            msg = "Set 6.3GHz frq ?"
            ddd = MsgBox(msg, MsgBoxStyle.OkCancel)
            If ddd = 1 Then
                radar5.Checked = False
                radar6.Checked = True
                radar7.Checked = False
                rfreq6 = 1
                factory_set = 1
                PICbuf(1) = 6
                PICbuf(2) = 0
            Else
            End If
        Else
            MsgBox("start data link")
        End If
    End Sub

    Private Sub radar7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radar7.Click
        If StartDataLink = 0 And Radar = 1 Then
            Dim msg As Object
            Dim ddd As Object

            msg = "Set 26GHz frq ?"
            ddd = MsgBox(msg, MsgBoxStyle.OkCancel)
            If ddd = 1 Then
                radar5.Checked = False
                radar6.Checked = False
                radar7.Checked = True
                rfreq7 = 1
                factory_set = 1
                PICbuf(1) = 7
                PICbuf(2) = 0
            Else
            End If
        Else
            MsgBox("start data link to probe")
        End If
    End Sub

    ''' <summary>
    ''' This is the ultrasonic counterpart and needs Radar = 0. It unchecks the six other frequency
    ''' items before checking itself. Setting Radar to 0 afterwards has no effect, because the guard
    ''' already required it.
    ''' </summary>
    Private Sub FRQ6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FRQ6.Click
        If StartDataLink = 0 And Radar = 0 Then
            Dim msg As Object
            Dim ddd As Object

            msg = "Set 25kHz frq ?"
            ddd = MsgBox(msg, MsgBoxStyle.OkCancel)
            If ddd = 1 Then
                frq1.Checked = False
                frq2.Checked = False
                frq3.Checked = False
                frq0.Checked = False
                frq4.Checked = False
                frq5.Checked = False
                FRQ6.Checked = True
                Pfreq25 = 1
                factory_set = 1
                Radar = 0
            Else
            End If
        Else
            MsgBox("start data link to ultrasonic probe")
        End If
    End Sub

    ''' <summary>
    ''' Acts only if Celsius is not already checked, so clicking the active scale does nothing. It
    ''' sets TEMPF to 0 and the chart's Y axis to -40..60.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        If Radar = 0 Then
            If ToolStripMenuItem13.Checked = False Then
                ToolStripMenuItem13.Checked = True
                ToolStripMenuItem14.Checked = False
                TEMPF = 0
                temp_form.MSChart3.Plot.Axis(VtChAxisId.VtChAxisIdY).ValueScale.Maximum = 60
                temp_form.MSChart3.Plot.Axis(VtChAxisId.VtChAxisIdY).ValueScale.Minimum = -40
                temp_form.MSChart3.Title.Text = " TEMPERATURE IN C SCALE "
                ' Clears the 60-entry TempTab, the offset and the 10 graph points before
                ' tempSensor() runs, so no values recorded under the previous scale remain.
                For i = 0 To 59
                    TempTab(i) = 0
                Next i
                TGoffset = 0

                For i = 1 To 10
                    TempGraph(i) = 0
                Next i
                tempSensor()

            Else
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Fahrenheit counterpart of the Celsius item: it sets TEMPF to 1, uses a Y axis of -10..140
    ''' and clears the same history.
    ''' </summary>
    Private Sub ToolStripMenuItem14_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        If Radar = 0 Then
            If ToolStripMenuItem14.Checked = False Then
                ToolStripMenuItem14.Checked = True
                ToolStripMenuItem13.Checked = False
                TEMPF = 1
                temp_form.MSChart3.Plot.Axis(VtChAxisId.VtChAxisIdY).ValueScale.Maximum = 140
                temp_form.MSChart3.Plot.Axis(VtChAxisId.VtChAxisIdY).ValueScale.Minimum = -10
                temp_form.MSChart3.Title.Text = " TEMPERATURE IN F SCALE "
                For i = 0 To 59
                    TempTab(i) = 0
                Next i
                TGoffset = 0

                For i = 1 To 10
                    TempGraph(i) = 0
                Next i
                tempSensor()
            Else
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' The guard also needs CalibInProgress = 0. The message appears only when StartDataLink is
    ''' nonzero, so a click while a calibration is in progress is ignored without notice.
    ''' </summary>
    Private Sub tmpC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmpC.Click
        If StartDataLink = 0 And CalibInProgress = 0 Then
            Dim msg As Object
            Dim ddd As Object
            msg = "Temperature Calibration ?"
            ddd = MsgBox(msg, MsgBoxStyle.OkCancel)
            If ddd = 1 Then
                TTcalibration = 1
                factory_set = 1
            Else
            End If
        Else
            If StartDataLink <> 0 Then MsgBox("start data link")
        End If
    End Sub

    ''' <summary>
    ''' Needs NtempFlag to be 0 and then sets it to 1. A second click while the flag is still 1
    ''' shows the message instead of opening the frame again.
    ''' </summary>
    Private Sub Rntemp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rntemp.Click
        If StartDataLink = 0 And NtempFlag = 0 And Radar = 1 Then
            factory.Show()
            NtempFlag = 1
            factory.Frame5.Visible = True
            NtempDisp = 1
        Else
            MsgBox("start datalink and connect to radar")
        End If

    End Sub

    ''' <summary>
    ''' Ultrasonic counterpart of the radar Ntemp item. It shows TNtempV in Label16 and gives no
    ''' message when the guard fails.
    ''' </summary>
    Private Sub TNtemp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNtemp.Click
        If StartDataLink = 0 And Radar = 0 Then
            factory.Show()
            factory.Frame7.Visible = True
            factory.Label16.Text = " Ntemp= " & TNtempV
            factory.Label17.Text = "Ready"
            factory_set = 1
        End If
    End Sub

    Private Sub Blanking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Radar = 1 Then
        End If
    End Sub

    ''' <summary>
    ''' Each range item stores a radarRange code. When ra is nonzero it also turns its fixed
    ''' RADARData count into RADARData * ra + rb and splits that into two bytes in PICbuf. With ra =
    ''' 0 only radarRange and factory_set change.
    ''' </summary>
    Private Sub range17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles range17.Click
        radarRange = 5
        factory_set = 1
        If ra <> 0 Then
            Dim BUFFER As Long
            Dim bytHighBits, bytLowBits As Integer
            Dim RADARData As Integer
            RADARData = 204
            BUFFER = RADARData * ra + rb
            ' The split works on hex text: the last two digits give the low byte and the remaining
            ' digits give the high part. For example, with ra = 1 and rb = 0 the value 204 becomes
            ' "CC", so the low byte is 204. Left(...,0) then gives "", and Val("&H") gives 0 for
            ' the high byte.
            bytLowBits = Val("&H" & Microsoft.VisualBasic.Right(Hex(BUFFER), 2))
            bytHighBits = Val("&H" & Microsoft.VisualBasic.Left(Hex(BUFFER), Len(Hex(BUFFER)) - 2))
            PICbuf(1) = bytLowBits
            PICbuf(2) = bytHighBits
        End If
    End Sub

    Private Sub radar33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radar33.Click
        radarRange = 1
        factory_set = 1
        If ra <> 0 Then
            Dim BUFFER As Long
            Dim bytHighBits, bytLowBits As Integer
            Dim RADARData As Integer
            RADARData = 396
            BUFFER = RADARData * ra + rb
            ' Example with ra = 1 and rb = 0: 396 becomes "18C". The low byte "8C" is 140 and the
            ' high part "1" is 1, and 1 * 256 + 140 rebuilds 396.
            bytLowBits = Val("&H" & Microsoft.VisualBasic.Right(Hex(BUFFER), 2))
            bytHighBits = Val("&H" & Microsoft.VisualBasic.Left(Hex(BUFFER), Len(Hex(BUFFER)) - 2))
            PICbuf(1) = bytLowBits
            PICbuf(2) = bytHighBits
        End If
    End Sub

    ''' <summary>
    ''' Uses the same radarRange code, 1, as the item above. The two items differ only in RADARData.
    ''' </summary>
    Private Sub radar50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radar50.Click
        radarRange = 1
        factory_set = 1
        If ra <> 0 Then
            Dim BUFFER As Long
            Dim bytHighBits, bytLowBits As Integer
            Dim RADARData As Integer
            RADARData = 600
            BUFFER = RADARData * ra + rb
            bytLowBits = Val("&H" & Microsoft.VisualBasic.Right(Hex(BUFFER), 2))
            bytHighBits = Val("&H" & Microsoft.VisualBasic.Left(Hex(BUFFER), Len(Hex(BUFFER)) - 2))
            PICbuf(1) = bytLowBits
            PICbuf(2) = bytHighBits
        End If
    End Sub

    Private Sub radar100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radar100.Click
        radarRange = 2
        factory_set = 1
        If ra <> 0 Then
            Dim BUFFER As Long
            Dim bytHighBits, bytLowBits As Integer
            Dim RADARData As Integer
            RADARData = 1200
            BUFFER = RADARData * ra + rb
            bytLowBits = Val("&H" & Microsoft.VisualBasic.Right(Hex(BUFFER), 2))
            bytHighBits = Val("&H" & Microsoft.VisualBasic.Left(Hex(BUFFER), Len(Hex(BUFFER)) - 2))
            PICbuf(1) = bytLowBits
            PICbuf(2) = bytHighBits
        End If
    End Sub

    Private Sub radar140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radar140.Click
        radarRange = 3
        factory_set = 1
        If ra <> 0 Then
            Dim BUFFER As Long
            Dim bytHighBits, bytLowBits As Integer
            Dim RADARData As Integer
            RADARData = 1680
            BUFFER = RADARData * ra + rb
            bytLowBits = Val("&H" & Microsoft.VisualBasic.Right(Hex(BUFFER), 2))
            bytHighBits = Val("&H" & Microsoft.VisualBasic.Left(Hex(BUFFER), Len(Hex(BUFFER)) - 2))
            PICbuf(1) = bytLowBits
            PICbuf(2) = bytHighBits
        End If
    End Sub

    Private Sub radar200_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radar200.Click
        radarRange = 4
        factory_set = 1
        If ra <> 0 Then
            Dim BUFFER As Long
            Dim bytHighBits, bytLowBits As Integer
            Dim RADARData As Integer
            ' Example with ra = 2 and rb = 10: 2880 * 2 + 10 = 5770 = &H168A. That gives a low
            ' byte of &H8A = 138 and a high part of &H16 = 22, and 22 * 256 + 138 = 5770.
            RADARData = 2880
            BUFFER = RADARData * ra + rb
            bytLowBits = Val("&H" & Microsoft.VisualBasic.Right(Hex(BUFFER), 2))
            bytHighBits = Val("&H" & Microsoft.VisualBasic.Left(Hex(BUFFER), Len(Hex(BUFFER)) - 2))
            PICbuf(1) = bytLowBits
            PICbuf(2) = bytHighBits
        End If
    End Sub

    ''' <summary>
    ''' Besides the usual activity flags, the guard also needs PWRadjst = 0. The direction is chosen
    ''' from radarfilt.Checked: radarFilter 1 requests the filter on and 2 requests it off. The menu
    ''' check itself is not changed here.
    ''' </summary>
    Private Sub ToolStripMenuItem15_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        If Radar = 1 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 And PWRadjst = 0 Then
            Dim msg As Object
            Dim ddd As Object
            Dim msg1 As Object
            Dim ddd1 As Object
            If radarfilt.Checked = False Then ' in checking cond., use not only var, but prop too
                msg = "Turn ON Low Dielectric Material Filter"
                ddd = MsgBox(msg, MsgBoxStyle.OkCancel)
                If ddd = 1 Then
                    radarFilter = 1
                Else
                End If
            ElseIf radarfilt.Checked = True Then
                msg1 = "Turn OFF Low Dielectric Material Filter"
                ddd1 = MsgBox(msg1, MsgBoxStyle.OkCancel)
                If ddd1 = 1 Then
                    radarFilter = 2
                Else
                End If
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If
    End Sub

    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        Dim msg As Object
        Dim ddd As Object
        Dim msg1 As Object
        Dim ddd1 As Object
        If Radar = 1 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            ' This notice appears on every accepted click, before the OK/Cancel prompt. Unlike the
            ' filter item, this handler checks neither PWRadjst nor StartDataLink.
            MsgBox("Window Out has to be OFF")
            ' The choice follows rPIPE.Checked: pipeFlag 1 asks for the pipe environment and 2
            ' asks to turn it off. The menu check is left as it is.
            If rPIPE.Checked = False Then
                msg = "SELECT PIPE environment"
                ddd = MsgBox(msg, MsgBoxStyle.OkCancel)
                If ddd = 1 Then
                    pipeFlag = 1
                Else
                End If
            ElseIf rPIPE.Checked = True Then
                msg1 = "Turn OFF PIPE environment"
                ddd1 = MsgBox(msg1, MsgBoxStyle.OkCancel)
                If ddd1 = 1 Then
                    pipeFlag = 2
                Else
                End If
            End If

        Else
            MsgBox("start data link, turn off auto-scan & profile logging")
        End If
    End Sub


#End Region

End Class
