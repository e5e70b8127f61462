' Shows an echo profile on an MSChart line chart and converts a clicked chart point into a
' distance in feet, inches and metres. Load sizes the form, places the labels and buttons under
' the chart, picks the row count from Radar with SenFrq or radarRflag, and blanks every row.
' PointSelected turns the clicked row into the timer value markerD and maps it through the
' calibration coefficients for the current mode. Buttons store markerD as the window-out minimum
' or maximum, toggle FreezeProfile, or save a screenshot, and module-level variables carry this
' state, with form3fl set to 1 by Load and back to 0 on closing.
Imports AxMSChart20Lib
Imports MSChart20Lib

Public Class Form3

    ''' <summary>
    ''' Undoes what Load set up: form3fl goes back to 0 so the rest of the program sees the profile
    ''' window as closed, and Form1's Label11 is shown again.
    ''' </summary>
    Private Sub Form3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        EchoProfile = 1
        Form1.Label11.Visible = True
        form3fl = 0
        ' Processes pending window messages so Form1's label change is handled before the form
        ' finishes closing.
        Application.DoEvents()

    End Sub

    Private Sub Form3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        ' The form takes two thirds of the working-area width and four fifths of its height, so a
        ' 1920 by 1080 working area gives 1280 by 864.
        Me.Width = My.Computer.Screen.WorkingArea.Width * 4 / 6
        Me.Height = My.Computer.Screen.WorkingArea.Height * 4 / 5

        ' The three labels stack down from the chart's bottom edge at its horizontal midpoint,
        ' each offset by the heights of the labels above it, so they follow whatever size the
        ' chart has when Load runs.
        Label1.Location = New System.Drawing.Point(MSChart1.Location.X + MSChart1.Size.Width / 2, MSChart1.Size.Height + MSChart1.Location.Y + 1)
        Label2.Location = New System.Drawing.Point(MSChart1.Location.X + MSChart1.Size.Width / 2, MSChart1.Size.Height + MSChart1.Location.Y + Label1.Height + 1)
        Label3.Location = New System.Drawing.Point(MSChart1.Location.X + MSChart1.Size.Width / 2, MSChart1.Size.Height + MSChart1.Location.Y + Label1.Height + Label2.Height + 1)

        ' Buttons sit at the chart's left edge in two rows: command1 and command2 on the first,
        ' then command3, command5 and command4 side by side on the second, each placed 4 pixels to
        ' the right of the previous one.
        command1.Location = New System.Drawing.Point(MSChart1.Location.X + 5, MSChart1.Size.Height + MSChart1.Location.Y + 1)
        command3.Location = New System.Drawing.Point(MSChart1.Location.X + 5, MSChart1.Size.Height + MSChart1.Location.Y + command1.Height + 4)
        command5.Location = New System.Drawing.Point(command3.Location.X + command3.Size.Width + 4, MSChart1.Size.Height + MSChart1.Location.Y + command1.Height + 4)
        command4.Location = New System.Drawing.Point(command5.Location.X + command5.Size.Width + 4, MSChart1.Size.Height + MSChart1.Location.Y + command1.Height + 4)
        command2.Location = New System.Drawing.Point(command1.Location.X + command1.Size.Width + 4, MSChart1.Size.Height + MSChart1.Location.Y + 1)

        ' The full layout with window-out labels and the Min/Max buttons appears only when both
        ' miniprobe and mini_flg are 0; any other value hides them and drops "WindowOut" from
        ' command1's caption.
        If miniprobe = 0 And mini_flg = 0 Then
            Label2.Visible = True
            Label3.Visible = True
            command3.Visible = True
            command5.Visible = True
            command1.Text = "Freeze/Update/WindowOut"
        Else
            command3.Visible = False
            command4.Visible = False
            command5.Visible = False
            command1.Text = "Freeze/Update"
            Label2.Visible = False
            Label3.Visible = False
        End If
        If Radar = 0 Then
            ' Each SenFrq value fixes psize and the number of chart rows; the 0 case sets only
            ' psize, so NBpoints keeps whatever value it already had, and an unlisted SenFrq
            ' changes neither.
            Select Case SenFrq
                Case 0
                    psize = 4
                Case 64
                    NBpoints = 700
                    psize = 10
                Case 69
                    psize = 10
                    NBpoints = 700
                Case 80
                    psize = 5
                    NBpoints = 350
                Case 148
                    psize = 5
                    NBpoints = 400
                Case 51
                    psize = 20
                    NBpoints = 1400
                Case 45
                    psize = 20
                    NBpoints = 1400
                Case 25
                    psize = 30
                    NBpoints = 2100
            End Select
            ' The chart is resized to NBpoints rows and each row is given an empty label and empty
            ' data, so the plot starts blank until profile data is written into those rows.
            MSChart1.RowCount = NBpoints
            For i = 1 To NBpoints
                MSChart1.Row = i
                MSChart1.RowLabel = ""
                MSChart1.Data = ""
            Next
            With MSChart1.Plot.Axis(VtChAxisId.VtChAxisIdX) 'Use an existing blank line chart
                ' One label and tick every NBpoints/70 rows keeps about 70 divisions on the axis:
                ' 700 rows gives 10, 2100 gives 30, and 400 gives CShort(5.71), which rounds to 6.
                .CategoryScale.DivisionsPerLabel = CShort(NBpoints / 70)
                .CategoryScale.DivisionsPerTick = CShort(NBpoints / 70)
                .CategoryScale.LabelTick = True
            End With
        ElseIf Radar = 1 Then
            ' In radar mode radarRflag picks the sizes: flag 7 uses 780 rows with psize 12, the
            ' others listed use 550 rows, and only flag 4 raises psize to 10.
            Select Case radarRflag
                Case 1
                    NBpoints = 550
                    psize = 4
                Case 2
                    NBpoints = 550
                    psize = 4
                Case 3
                    NBpoints = 550
                    psize = 4
                Case 4
                    NBpoints = 550
                    psize = 10
                Case 5
                    NBpoints = 550
                    psize = 4
                Case 6
                    NBpoints = 550
                    psize = 4
                Case 7
                    NBpoints = 780
                    psize = 12
            End Select
            MSChart1.RowCount = NBpoints
            For i = 1 To NBpoints
                MSChart1.Row = i
                MSChart1.RowLabel = ""
                MSChart1.Data = ""
            Next
            With MSChart1.Plot.Axis(VtChAxisId.VtChAxisIdX) 'Use an existing blank line chart
                ' Radar mode uses a fixed spacing of 20 rows per label and tick, whatever NBpoints
                ' is.
                .CategoryScale.DivisionsPerLabel = 20
                .CategoryScale.DivisionsPerTick = 20
                .CategoryScale.LabelTick = True
            End With
        End If
        ' Every opening starts unfrozen; command1 toggles this flag afterwards.
        FreezeProfile = 0

        form3fl = 1
        Me.Text = "Echo Profile for Sensor ID= " & SelSID0
        Application.DoEvents()

    End Sub

    Private Sub MSChart1_PointSelected(ByVal sender As Object, ByVal e As _DMSChartEvents_PointSelectedEvent) Handles MSChart1.PointSelected

        ' inchPart and footPart are Objects, so Format receives whatever numeric value the
        ' arithmetic leaves in them.
        Dim iRow As Integer, inchPart, footPart As Object, dist As Single, distMin, distMax As Single


        ' dataPoint is the index of the clicked row among the NBpoints rows laid out in Load.
        iRow = e.dataPoint
        If miniprobe = 0 And mini_flg = 0 Then
            command3.Visible = True
            command5.Visible = True
        End If
        If Radar = 0 Then
            ' The row index is scaled by 72 in normal mode or 28 when mini_flg is set; for
            ' example, row 10 gives 720 or 280.
            dist = iRow
            If mini_flg = 0 Then
                dist *= 72
            Else
                dist *= 28
            End If
            ' markerD is updated only when the event carries mouse flags; otherwise it keeps its
            ' earlier value and the labels below are recomputed from that older marker. At SenFrq
            ' 25 the marker is half the scaled value, so row 10 with mini_flg 0 gives 360.
            If e.mouseFlags <> 0 Then
                If SenFrq = 25 Then
                    markerD = dist / 2
                Else
                    markerD = dist
                End If
            End If
            ' Each sensor frequency has two linear calibrations, split at switchP, and distance is
            ' recovered as the absolute value of (timer − b) / a. If a were 2 and b were 100, a
            ' markerD of 720 would give 310. The same coefficient pair is applied to the two
            ' stored window-out timers, so all three readings share one scale. An unlisted SenFrq
            ' leaves dist at its scaled row value and distMin and distMax at 0.
            Select Case SenFrq
                Case 64
                    If markerD > switchP Then
                        dist = Math.Abs((markerD - f64b) / f64a)
                        distMin = Math.Abs((WindowOutTimer - f64b) / f64a)
                        distMax = Math.Abs((WindowOutTimerM - f64b) / f64a)
                    ElseIf markerD <= switchP Then
                        dist = Math.Abs((markerD - f64d) / f64c)
                        distMin = Math.Abs((WindowOutTimer - f64d) / f64c)
                        distMax = Math.Abs((WindowOutTimerM - f64d) / f64c)
                    End If
                Case 69
                    If markerD > switchP Then
                        distMin = Math.Abs((WindowOutTimer - f69b) / f69a)
                        distMax = Math.Abs((WindowOutTimerM - f69b) / f69a)
                        dist = Math.Abs((markerD - f69b) / f69a)
                    ElseIf markerD <= switchP Then
                        dist = Math.Abs((markerD - f69d) / f69c)
                        distMin = Math.Abs((WindowOutTimer - f69d) / f69c)
                        distMax = Math.Abs((WindowOutTimerM - f69d) / f69c)
                    End If
                Case 80
                    If markerD > switchP Then
                        distMin = Math.Abs((WindowOutTimer - f80b) / f80a)
                        distMax = Math.Abs((WindowOutTimerM - f80b) / f80a)
                        dist = Math.Abs((markerD - f80b) / f80a)
                    ElseIf markerD <= switchP Then
                        distMin = Math.Abs((WindowOutTimer - f80d) / f80c)
                        distMax = Math.Abs((WindowOutTimerM - f80d) / f80c)
                        dist = Math.Abs((markerD - f80d) / f80c)
                    End If
                ' This frequency uses a single coefficient pair with no switchP split.
                Case 148
                    distMin = Math.Abs((WindowOutTimer - f140d) / f140c)
                    distMax = Math.Abs((WindowOutTimerM - f140d) / f140c)
                    dist = Math.Abs((markerD - f140d) / f140c)
                Case 51
                    If markerD > switchP Then
                        dist = Math.Abs((markerD - f52b) / f52a)
                        distMin = Math.Abs((WindowOutTimer - f52b) / f52a)
                        distMax = Math.Abs((WindowOutTimerM - f52b) / f52a)
                    ElseIf markerD <= switchP Then
                        dist = Math.Abs((markerD - f52d) / f52c)
                        distMin = Math.Abs((WindowOutTimer - f52d) / f52c)
                        distMax = Math.Abs((WindowOutTimerM - f52d) / f52c)
                    End If
                Case 45
                    If markerD > switchP Then
                        distMin = Math.Abs((WindowOutTimer - f45b) / f45a)
                        distMax = Math.Abs((WindowOutTimerM - f45b) / f45a)
                        dist = Math.Abs((markerD - f45b) / f45a)
                    ElseIf markerD <= switchP Then
                        distMin = Math.Abs((WindowOutTimer - f45d) / f45c)
                        distMax = Math.Abs((WindowOutTimerM - f45d) / f45c)
                        dist = Math.Abs((markerD - f45d) / f45c)
                    End If
                Case 25
                    If markerD > switchP Then
                        distMin = Math.Abs((WindowOutTimer - f25b) / f25a)
                        distMax = Math.Abs((WindowOutTimerM - f25b) / f25a)
                        dist = Math.Abs((markerD - f25b) / f25a)
                    ElseIf markerD <= switchP Then
                        dist = Math.Abs((markerD - f25d) / f25c)
                        distMin = Math.Abs((WindowOutTimer - f25d) / f25c)
                        distMax = Math.Abs((WindowOutTimerM - f25d) / f25c)
                    End If
            End Select
            ' The distance is split into whole feet and leftover inches; for example, 50.5 gives
            ' 50 \ 12 = 4 feet and 50.5 − 48 = 2.5 inches.
            inchPart = dist - (Int(dist) \ 12) * 12
            footPart = (Int(dist) \ 12)
            ' The metre text takes whatever savmetr holds after FEETO returns, so each FEETO call
            ' must come right before the label that reads savmetr.
            FEETO(dist)
            Label1.Text = "distance to selected point = " & Format(footPart, "0") & " feet " & Format(inchPart, "0.0") & " inches   " & Format(savmetr, "0.000") & " m "
            ' If either window-out timer is still 0, both min and max read as zero rather than
            ' showing a distance computed from an unset timer.
            If WindowOutTimer = 0 Or WindowOutTimerM = 0 Then
                distMin = 0
                distMax = 0
            End If
            inchPart = distMin - (Int(distMin) \ 12) * 12
            footPart = (Int(distMin) \ 12)
            FEETO(distMin)
            Label2.Text = "WindowOutMin: " & Format(footPart, "0") & " feet " & Format(inchPart, "0.0") & " inches   " & Format(savmetr, "0.000") & " m "
            inchPart = distMax - (Int(distMax) \ 12) * 12
            footPart = (Int(distMax) \ 12)
            FEETO(distMax)
            Label3.Text = "WindowOutMax: " & Format(footPart, "0") & " feet " & Format(inchPart, "0.0") & " inches   " & Format(savmetr, "0.000") & " m "

        Else
            ' In radar mode every row counts 54, regardless of mini_flg, so row 10 gives a markerD
            ' of 540.
            dist = iRow * 54

            If e.mouseFlags <> 0 Then markerD = dist
            ' Newer firmware (SoftRev above 10) uses three calibration segments: above switchP
            ' uses ra/rb, between switchP0 and switchP uses r1a/r1b, and at or below switchP0 uses
            ' r0a/r0b. A segment is used only if its slope is nonzero, and when none applies the
            ' labels keep their previous text.
            If SoftRev > 10 Then
                If markerD > switchP And ra <> 0 Then
                    dist = Math.Abs((markerD - rb) / ra)
                    distMin = Math.Abs((WindowOutTimer - rb) / ra)
                    distMax = Math.Abs((WindowOutTimerM - rb) / ra)
                    inchPart = dist - (Int(dist) \ 12) * 12
                    footPart = (Int(dist) \ 12)
                    FEETO(dist)
                    Label1.Text = "distance to selected point = " & Format(footPart, "0") & " feet " & Format(inchPart, "0.0") & " inches   " & Format(savmetr, "0.000") & " m "
                    If WindowOutTimer = 0 Or WindowOutTimerM = 0 Then
                        distMin = 0
                        distMax = 0
                    End If
                    inchPart = distMin - (Int(distMin) \ 12) * 12
                    footPart = (Int(distMin) \ 12)
                    FEETO(distMin)
                    Label2.Text = "WindowOutMin: " & Format(footPart, "0") & " feet " & Format(inchPart, "0.0") & " inches   " & Format(savmetr, "0.000") & " m "
                    inchPart = distMax - (Int(distMax) \ 12) * 12
                    footPart = (Int(distMax) \ 12)
                    FEETO(distMax)
                    Label3.Text = "WindowOutMax: " & Format(footPart, "0") & " feet " & Format(inchPart, "0.0") & " inches   " & Format(savmetr, "0.000") & " m "
                ElseIf markerD <= switchP And r1a <> 0 And markerD > switchP0 Then
                    dist = Math.Abs((markerD - r1b) / r1a)
                    distMin = Math.Abs((WindowOutTimer - r1b) / r1a)
                    distMax = Math.Abs((WindowOutTimerM - r1b) / r1a)
                    inchPart = dist - (Int(dist) \ 12) * 12
                    footPart = (Int(dist) \ 12)
                    FEETO(dist)
                    Label1.Text = "distance to selected point = " & Format(footPart, "0") & " feet " & Format(inchPart, "0.0") & " inches   " & Format(savmetr, "0.000") & " m "
                    If WindowOutTimer = 0 Or WindowOutTimerM = 0 Then
                        distMin = 0
                        distMax = 0


                    End If
                    inchPart = distMin - (Int(distMin) \ 12) * 12
                    footPart = (Int(distMin) \ 12)
                    FEETO(distMin)
                    Label2.Text = "WindowOutMin: " & Format(footPart, "0") & " feet " & Format(inchPart, "0.0") & " inches   " & Format(savmetr, "0.000") & " m "
                    inchPart = distMax - (Int(distMax) \ 12) * 12
                    footPart = (Int(distMax) \ 12)
                    FEETO(distMax)
                    Label3.Text = "WindowOutMax: " & Format(footPart, "0") & " feet " & Format(inchPart, "0.0") & " inches   " & Format(savmetr, "0.000") & " m "
                ElseIf markerD <= switchP0 And r0a <> 0 Then
                    dist = Math.Abs((markerD - r0b) / r0a)
                    distMin = Math.Abs((WindowOutTimer - r0b) / r0a)
                    distMax = Math.Abs((WindowOutTimerM - r0b) / r0a)
                    inchPart = dist - (Int(dist) \ 12) * 12
                    footPart = (Int(dist) \ 12)
                    FEETO(dist)
                    Label1.Text = "distance to selected point = " & Format(footPart, "0") & " feet " & Format(inchPart, "0.0") & " inches   " & Format(savmetr, "0.000") & " m "
                    If WindowOutTimer = 0 Or WindowOutTimerM = 0 Then
                        distMin = 0
                        distMax = 0
                    End If
                    inchPart = distMin - (Int(distMin) \ 12) * 12
                    footPart = (Int(distMin) \ 12)
                    FEETO(distMin)
                    Label2.Text = "WindowOutMin: " & Format(footPart, "0") & " feet " & Format(inchPart, "0.0") & " inches   " & Format(savmetr, "0.000") & " m "
                    inchPart = distMax - (Int(distMax) \ 12) * 12
                    footPart = (Int(distMax) \ 12)
                    FEETO(distMax)
                    Label3.Text = "WindowOutMax: " & Format(footPart, "0") & " feet " & Format(inchPart, "0.0") & " inches   " & Format(savmetr, "0.000") & " m "
                End If
            End If
            ' SoftRev 10 and below uses only two segments, split at switchP, with r0a/r0b below
            ' it; r1a/r1b and switchP0 play no part here.
            If SoftRev <= 10 Then
                If markerD > switchP And ra <> 0 Then
                    dist = Math.Abs((markerD - rb) / ra)
                    distMin = Math.Abs((WindowOutTimer - rb) / ra)
                    distMax = Math.Abs((WindowOutTimerM - rb) / ra)
                    inchPart = dist - (Int(dist) \ 12) * 12
                    footPart = (Int(dist) \ 12)
                    FEETO(dist)
                    Label1.Text = "distance to selected point = " & Format(footPart, "0") & " feet " & Format(inchPart, "0.0") & " inches   " & Format(savmetr, "0.000") & " m "
                    If WindowOutTimer = 0 Or WindowOutTimerM = 0 Then
                        distMin = 0
                        distMax = 0
                    End If
                    inchPart = distMin - (Int(distMin) \ 12) * 12
                    footPart = (Int(distMin) \ 12)
                    FEETO(distMin)
                    Label2.Text = "WindowOutMin: " & Format(footPart, "0") & " feet " & Format(inchPart, "0.0") & " inches   " & Format(savmetr, "0.000") & " m "
                    inchPart = distMax - (Int(distMax) \ 12) * 12
                    footPart = (Int(distMax) \ 12)
                    FEETO(distMax)
                    Label3.Text = "WindowOutMax: " & Format(footPart, "0") & " feet " & Format(inchPart, "0.0") & " inches   " & Format(savmetr, "0.000") & " m "
                ElseIf markerD <= switchP And r0a <> 0 Then
                    dist = Math.Abs((markerD - r0b) / r0a)
                    distMin = Math.Abs((WindowOutTimer - r0b) / r0a)
                    distMax = Math.Abs((WindowOutTimerM - r0b) / r0a)
                    inchPart = dist
                    inchPart = dist - (Int(dist) \ 12) * 12
                    footPart = (Int(dist) \ 12)
                    FEETO(dist)
                    Label1.Text = "distance to selected point = " & Format(footPart, "0") & " feet " & Format(inchPart, "0.0") & " inches   " & Format(savmetr, "0.000") & " m "
                    If WindowOutTimer = 0 Or WindowOutTimerM = 0 Then
                        distMin = 0
                        distMax = 0
                    End If
                    inchPart = distMin - (Int(distMin) \ 12) * 12
                    footPart = (Int(distMin) \ 12)
                    FEETO(distMin)
                    Label2.Text = "WindowOutMin: " & Format(footPart, "0") & " feet " & Format(inchPart, "0.0") & " inches   " & Format(savmetr, "0.000") & " m "
                    inchPart = distMax - (Int(distMax) \ 12) * 12
                    footPart = (Int(distMax) \ 12)
                    FEETO(distMax)
                    Label3.Text = "WindowOutMax: " & Format(footPart, "0") & " feet " & Format(inchPart, "0.0") & " inches   " & Format(savmetr, "0.000") & " m "
                End If
            End If
        End If

    End Sub

    Private Sub command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command1.Click

        ' Freezing hides the window-out readouts. Unfreezing hides the Min/Max buttons, which
        ' PointSelected shows again in full mode, and restores the readouts only when mini_flg is
        ' 0. FreezeProfile stays 0 or 1 here, and any other value makes the click do nothing.
        If FreezeProfile = 0 Then
            FreezeProfile = 1
            Label2.Visible = False
            Label3.Visible = False
            MSChart1.Focus()
        ElseIf FreezeProfile = 1 Then
            FreezeProfile = 0
            MSChart1.Focus()
            command3.Visible = False
            command5.Visible = False


            If mini_flg = 0 Then
                Label2.Visible = True
                Label3.Visible = True
            End If
        End If

    End Sub

    Private Sub command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command3.Click
        ' The current marker becomes the window-out minimum that PointSelected converts into the
        ' WindowOutMin distance.
        WindowOutTimer = markerD
        WindowOutFlag = 1

    End Sub

    Private Sub command5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command5.Click
        ' The current marker becomes the window-out maximum; this button sets its flag to 2, while
        ' the minimum's flag is 1.
        WindowOutTimerM = markerD
        WindowOutFlagM = 2

    End Sub

    Private Sub command4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command4.Click
        ' Zeroing the minimum timer makes PointSelected show both window-out readouts as zero
        ' until a new minimum is set.
        WindowOutTimer = 0
        WindowOutFlag = 1
    End Sub


    Private Sub command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command2.Click

        Dim MyGraphics As Graphics
        Dim MySize As System.Drawing.Size
        Dim MyBitmap As Bitmap

        ' Focus moves to the chart and pending messages are processed before capture, so the
        ' screenshot reflects the form after any queued repaint.
        MSChart1.Focus()
        Application.DoEvents()
        MyGraphics = Me.CreateGraphics()
        MySize = Me.Size
        MyBitmap = New Bitmap(MySize.Width, MySize.Height, MyGraphics)

        MyGraphics = Graphics.FromImage(MyBitmap)
        ' The bitmap is filled from the screen pixels at the form's position and size, so anything
        ' on screen over the form at that moment is captured too.
        MyGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, MySize)

        ' File.Create overwrites any earlier PROBE_profile.bmp in the um_PROBE folder under
        ' locpath, and the Using block closes the stream once the bitmap is written.
        Using f As IO.Stream = IO.File.Create(locpath & "\um_PROBE\" & "PROBE_profile.bmp")
            MyBitmap.Save(f, System.Drawing.Imaging.ImageFormat.Bmp)
        End Using
    End Sub


    Private Sub command1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command1.GotFocus
        ' Each button hands focus straight back to the chart, so clicks still run their handlers
        ' while keyboard focus stays on the plot.
        MSChart1.Focus()
    End Sub

    Private Sub command2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command2.GotFocus
        MSChart1.Focus()
    End Sub


    Private Sub command3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command3.GotFocus
        MSChart1.Focus()
    End Sub

    Private Sub command5_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command5.GotFocus
        MSChart1.Focus()
    End Sub

    Private Sub command4_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command4.GotFocus
        MSChart1.Focus()
    End Sub

    Private Sub MSChart1_ChartSelected(ByVal sender As Object, ByVal e As _DMSChartEvents_ChartSelectedEvent) Handles MSChart1.ChartSelected
    End Sub
End Class
