Imports PROBE_GATEWAY

Public Class DataWindowTests
    ''' <summary>
    ''' Reads column 1 of a row by moving the chart's Row and Column cursor and then reading Data.
    ''' The cursor is left where it was moved.
    ''' </summary>
    Private Shared Function Cell(chart As AxMSChart20Lib.AxMSChart, row As Integer) As String
        chart.Row = row
        chart.Column = 1
        Return chart.Data
    End Function

    ''' <summary>The value the probe stand-in last answered for register reg of probe id, or Nothing.</summary>
    Private Shared Function LastRead(id As Integer, reg As Integer) As String
        ' Takes the newest matching probe line. For "ID 4 read 24 -> 30", splitting on spaces
        ' gives ID, 4, read, 24, ->, 30, so index 5 is "30". If no line matches, the result is
        ' Nothing.
        Dim line = Ui.ProbeLines().LastOrDefault(Function(l) l.StartsWith($"ID {id} read {reg} -> "))
        Return line?.Split(" "c)(5)
    End Function

    <Fact>
    Public Sub TempSensorTrendsTheProbesTemperatureInTheChosenScale()
        Ui.StartLink()
        Ui.Do(Sub()
                  ' tempc is clicked before the window opens, so the chart starts in Celsius.
                  Forms.Form1.tempc.PerformClick()
                  Forms.Form1.TEMP_SENSOR.PerformClick()
              End Sub)
        ' The stand-in's temperature stays between 60 and 80 F (15.6 to 26.7 C).
        Assert.True(Ui.WaitFor(Function() Cell(Forms.temp_form.MSChart3, 1) <> ""))
        Assert.InRange(CDbl(Ui.Get(Function() Cell(Forms.temp_form.MSChart3, 1))), 15.5, 26.7)
        ' In Celsius the Y axis tops out at 60. After the switch to Fahrenheit, its minimum must
        ' be -10.
        Assert.Equal(60.0, Ui.Get(Function() Forms.temp_form.MSChart3.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale.Maximum))
        Ui.Do(Sub() Forms.Form1.tempfr.PerformClick())
        Assert.Equal(-10.0, Ui.Get(Function() Forms.temp_form.MSChart3.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale.Minimum))
        Assert.True(Ui.WaitFor(Function() Cell(Forms.temp_form.MSChart3, 1) <> ""))
        Assert.InRange(CDbl(Ui.Get(Function() Cell(Forms.temp_form.MSChart3, 1))), 60, 80)
        Ui.Do(Sub()
                  ' Celsius is restored and the menu item is clicked again, as it was at the
                  ' start.
                  Forms.Form1.tempc.PerformClick()
                  Forms.Form1.TEMP_SENSOR.PerformClick()
              End Sub)
    End Sub

    <Fact>
    Public Sub EchoChartRowsHoldTheProbesPeakWidths()
        Ui.StartLink()
        Dim id = Ui.Get(Function() Module1.SelSID0)
        ' Row k shows register 23 + k, so row 1 is register 24 and row 10 is register 33. The wait
        ' ends only when all ten rows match the log and at least one row reads 30.
        Ui.Do(Sub() Forms.Form1.echo_chart.PerformClick())
        ' Rows 1 to 10 hold what the probe last answered for registers 24 to 33; its echo is 30 wide.
        Assert.True(Ui.WaitFor(Function() Enumerable.Range(1, 10).All(Function(k) Cell(Forms.echo_form.MSChart4, k) = LastRead(id, 23 + k)) _
                                   AndAlso Enumerable.Range(1, 10).Any(Function(k) Cell(Forms.echo_form.MSChart4, k) = "30"), 60))
        Ui.Do(Sub() Forms.Form1.echo_chart.PerformClick())
    End Sub

    <Fact>
    Public Sub DiagnosticColoursTheErrorTheProbeReports()
        Ui.StartLink()
        Ui.Do(Sub() Forms.Form1.DIAGNOSTIC.PerformClick())
        ' The stand-in reports the noise flag (status bit 7, Ui.StartLink).
        Assert.True(Ui.WaitFor(Function() Forms.diagnostic_form.ER7.BackColor = Drawing.Color.Red AndAlso Forms.diagnostic_form.ER2.BackColor = Drawing.Color.Green))
        Ui.Do(Sub() Forms.Form1.DIAGNOSTIC.PerformClick())
    End Sub

    <Fact>
    Public Sub UpdateAllMarksTheAnsweringSensorsUpAndExitResumesPolling()
        Ui.StartLink()
        Ui.Do(Sub()
                  Forms.Form1.SensorSt.PerformClick()
                  ' Button14 of SensorStatusForm must mark SENS_ST(0) to SENS_ST(2) UP.
                  Forms.SensorStatusForm.Button14.PerformClick()
              End Sub)
        Assert.True(Ui.WaitFor(Function() {0, 1, 2}.All(Function(i) Forms.SensorStatusForm.SENS_ST(i).Text = "UP")))
        Ui.Do(Sub() Forms.SensorStatusForm.Button1.PerformClick())
        ' The line count is taken before the wait, so only reads logged after Exit can show that
        ' register 21 polling has resumed.
        Dim mark = Ui.ProbeLines().Count
        Dim id = Ui.Get(Function() Module1.SelSID0)
        Assert.True(Ui.WaitFor(Function() Ui.ProbeLines(mark).Any(Function(l) l.StartsWith($"ID {id} read 21 "))))
    End Sub

    <Fact>
    Public Sub ShowCalibDataShowsWhatTheLinkReadAndSaveToFileWritesIt()
        Ui.StartLink()
        Dim id = Ui.Get(Function() Module1.SelSID0)
        Ui.Do(Sub() Forms.Form1.PASSWORDToolStripMenuItem.PerformClick(), "1abm11")
        Ui.Do(Sub() Forms.Form1.serialnumb.PerformClick(), "120526789")
        Ui.Do(Sub() Forms.Form1.PASSWORDToolStripMenuItem.PerformClick())
        ' The four stored parts, joined in this order, must spell out the digits entered through
        ' serialnumb.
        Assert.True(Ui.WaitFor(Function() Module1.p_day & Module1.p_month & Module1.p_year & Module1.p_srnb = "120526789", 60))
        Ui.Do(Sub() Forms.Form1.ToolStripMenuItem6.PerformClick())
        Dim c = Ui.Get(Function() Forms.Calibration_Data)
        Assert.Equal({"120526789", CStr(id), "45 kHz", "Modbus RTU protocol", "12"},
                     Ui.Get(Function() {c.probenb.Text, c.SID1.Text, c.FQR1.Text, c.sPROT.Text, c.Srev1.Text}))
        ' MaxTM shows register 34 divided by 10; 455 would show 45.5.
        Assert.Equal(CInt(LastRead(id, 34)) / 10, CDbl(Ui.Get(Function() c.MaxTM.Text)))
        ' Register 35 holds two bytes. The low byte is shown in PWburst and the high byte in
        ' FILTERsz, so 1290 gives 10 and 5.
        Assert.Equal({CStr(CInt(LastRead(id, 35)) Mod 256), CStr(CInt(LastRead(id, 35)) \ 256)}, Ui.Get(Function() {c.PWburst.Text, c.FILTERsz.Text}))
        ' TR1 ends in " F deg". With that removed, the number must lie between 60 and 80.
        Assert.InRange(CDbl(Ui.Get(Function() c.TR1.Text).Replace(" F deg", "")), 60, 80)
        ' Neither distance may contain "?", so both must have been filled in.
        Assert.DoesNotContain("?", Ui.Get(Function() c.ETD1.Text & c.FTD1.Text))
        Dim csv = Path.Combine(Ui.DataRoot, "calib.csv")
        Ui.Do(Sub()
                  ' FileName is preset so the csv is written under DataRoot, and "Save" answers
                  ' the save step.
                  c.SaveFileDialog1.FileName = csv
                  c.SaveToFileToolStripMenuItem.PerformClick()
              End Sub, "Save")
        Assert.Contains("Serial Number = 120526789", File.ReadAllLines(csv))
        ' A click on a distance switches the units for the next opening: the 20 mA distance in cm is 2.54 times the inches.
        Dim inches = Val(Ui.Get(Function() c.FTD1.Text))
        Ui.Do(Sub()
                  Ui.Click(c.FTD1)
                  c.Close()
                  Forms.Form1.ToolStripMenuItem6.PerformClick()
              End Sub)
        c = Ui.Get(Function() Forms.Calibration_Data)
        Dim cm = Ui.Get(Function() c.FTD1.Text)
        ' The second click switches back to inches for later openings.
        Ui.Do(Sub() Ui.Click(c.FTD1))
        Assert.EndsWith(" cm", cm)
        ' The 0.2 margin allows for rounding: 100 inches must show between 253.8 and 254.2 cm.
        Assert.InRange(Val(cm), inches * 2.54 - 0.2, inches * 2.54 + 0.2)
        Ui.Do(Sub() Forms.Form1.ToolStripMenuItem6.PerformClick())
    End Sub
End Class
