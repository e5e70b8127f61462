Imports PROBE_GATEWAY

Public Class LinkTests
    ''' <summary>Restores the main window, opens the ID keypad with the named Tools item, types the ID and presses OK.</summary>
    Private Shared Sub Keypad(opener As String, id As String, ParamArray answers() As String)
        Ui.Do(Sub()
                  ' The window is set back to Normal before the opener is clicked, as the other
                  ' keypad and calibration steps also do.
                  Forms.Form1.WindowState = FormWindowState.Normal
                  Ui.Item(opener).PerformClick()
                  Forms.Form1.Text3.Text = id
                  Ui.Press(Forms.Form1.command13)
              End Sub, answers)
    End Sub

    <Fact>
    Public Sub StartUploadsEachSensorThenShowsTheLiveLevel()
        Ui.StartLink()
        ' NOSDAT's text is checked right after the link starts, so the upload must already have
        ' finished by then.
        Assert.StartsWith("UPLOAD DONE", Ui.Get(Function() Forms.CUSTOM_TANKS.NOSDAT.Text))
        For Each id In {4, 5, 6}
            ' Each of the three shipped sensor IDs must have had its own "read 16" line sent.
            Assert.Contains(Ui.ProbeLines(), Function(l) l.StartsWith("ID " & id & " read 16"))
        Next
        Dim first = Ui.Get(Function() Module1.CTdist)
        ' CTdist is checked for a change from its first value, which shows that polling keeps
        ' running after the upload.
        Assert.True(Ui.WaitFor(Function() Module1.CTdist <> first))
        Assert.InRange(Ui.Get(Function() Module1.arrpomiar(2)), 0, 100)
        Assert.InRange(Ui.Get(Function() Module1.CTdisp), 12, 240)
    End Sub

    <Fact>
    Public Sub StopEndsPollingAndStartResumesIt()
        Ui.StartLink()
        Ui.Do(Sub() Forms.Form1.ToolStripButton5.PerformClick())
        Assert.Equal("Data Link stopped", Ui.Get(Function() Forms.Form1.StatusBar1.Items(2).Text))
        Dim mark = Ui.ProbeLines().Count
        Threading.Thread.Sleep(500)
        ' At most one probe line may arrive after the stop, which allows for a request already in
        ' flight.
        Assert.InRange(Ui.ProbeLines(mark).Count, 0, 1)
        ' A sensor picked while the link is stopped: the upload still files each probe's registers under its own tank.
        Ui.Choose("5")
        Ui.Seen.Clear()
        Ui.StartLink()
        ' After a fresh start, StartDataLink is expected back at 0.
        Assert.Equal(0, Ui.Get(Function() Module1.StartDataLink))
        Assert.DoesNotContain(Ui.Seen, Function(s) s.Contains("tank data error"))
    End Sub

    <Fact>
    Public Sub SensorIdsAreAddedFixedReadAndRemoved()
        Ui.StartLink()
        Ui.Seen.Clear()
        ' An empty ID is refused with "Select ID ?" and ID 4 with "already in use", so SelSID.txt
        ' gets no new line from either.
        Keypad("ADDSENSOR", "", "OK")
        Keypad("ADDSENSOR", "4", "OK")
        Assert.Contains(Ui.Seen, Function(s) s.Contains("Select ID ?"))
        Assert.Contains(Ui.Seen, Function(s) s.Contains("already in use"))
        Keypad("ADDSENSOR", "7", "OK")
        Keypad("ADDSENSOR", "8", "OK")
        Dim listed = Path.Combine(Ui.DataRoot, "um_PROBE/GatewayPC_NET/SelSID.txt")
        ' SelSID.txt keeps one ID per line in the order they were added: the three shipped IDs,
        ' then 7 and 8.
        Assert.Equal({"4", "5", "6", "7", "8"}, File.ReadAllLines(listed))
        ' The probe with ID 6 takes the chosen sensor's ID 5; then a probe with ID 5 takes 6 again.
        Ui.Choose("5")
        Dim mark = Ui.ProbeLines().Count
        ' Fix ID with the chosen sensor 5 and the typed 6 addresses the probe at 6 and sends P=5.
        ' The next call reverses this, so both probes end with their first IDs.
        Keypad("FIXID", "6", "OK")
        Assert.True(Ui.Reaches(mark, "ID 6 cmd 0B V=1 P=5"))
        Ui.Choose("6")
        Keypad("FIXID", "5", "OK")
        Assert.True(Ui.Reaches(mark, "ID 5 cmd 0B V=1 P=6"))
        Ui.Do(Sub() Forms.Form1.rsenid.PerformClick())
        ' Reading the sensor ID back must show "Sensor ID 4" on the status bar's first panel.
        Assert.True(Ui.WaitFor(Function() Forms.Form1.StatusBar1.Items(0).Text = "Sensor ID 4"))
        Ui.Seen.Clear()
        Keypad("REMOVEID", "7", "OK")
        Assert.Equal({"4", "5", "6", "8"}, File.ReadAllLines(listed))
        Keypad("REMOVEID", "8", "OK")
        Assert.Equal({"4", "5", "6"}, File.ReadAllLines(listed))
        ' Exactly two messages are expected, one for each removal.
        Assert.Equal(2, Ui.Seen.Count)
        ' An ID that is not listed removes nothing.
        Keypad("REMOVEID", "9", "OK")
        Assert.Equal({"4", "5", "6"}, File.ReadAllLines(listed))
        ' Sensor 4 is chosen again because later tests expect it.
        Ui.Choose("4")
    End Sub

    <Fact>
    Public Sub DistanceCalibrationsReachTheProbeAndAreReadBack()
        Ui.StartLink()
        Ui.Choose("4")
        Dim mark = Ui.ProbeLines().Count
        ' The user restores the main window; 4 mA at 18 ft 0 in: (216 in * ra 10) + rb 20 = 2180 counts.
        Ui.Do(Sub()
                  Forms.Form1.WindowState = FormWindowState.Normal
                  Forms.Form1.DistanceCalib4ma.PerformClick()
                  Forms.Form1.Text1.Text = "18"
                  Forms.Form1.Text2.Text = "0"
                  ' The calibration is sent by pressing Button2 after both boxes are filled; feet
                  ' go in Text1 and inches in Text2.
                  Ui.Press(Forms.Form1.Button2)
              End Sub, "OK")
        ' Label11 is shown while the program waits for the probe, and must be hidden again once
        ' ETCdist is read back.
        Assert.True(Ui.Get(Function() Forms.Form1.Label11.Visible))
        Assert.True(Ui.Reaches(mark, "ID 4 cmd 07 V=1 P=2180"))
        Assert.True(Ui.WaitFor(Function() Not Forms.Form1.Label11.Visible AndAlso Module1.ETCdist = 2180))
        ' 20 mA at 0.5 m (19.7 in), metric.
        Ui.Do(Sub()
                  Forms.Form1.DistanceCalib20ma.PerformClick()
                  ' Check1 switches the boxes to metres and centimetres. It is cleared in the same
                  ' step, so the next calibration is typed in feet again.
                  Forms.Form1.Check1.Checked = True
                  Forms.Form1.Text1.Text = "0"
                  Forms.Form1.Text2.Text = "50"
                  Ui.Press(Forms.Form1.Button2)
                  Forms.Form1.Check1.Checked = False
              End Sub, "OK")
        Assert.True(Ui.Reaches(mark, "ID 4 cmd 08"))
        ' Only a change from 140 and the hidden wait label are checked here; no exact count is
        ' asserted for the metric case.
        Assert.True(Ui.WaitFor(Function() Module1.FTCdist <> 140 AndAlso Not Forms.Form1.Label11.Visible))
        ' Distance to Target at 10 ft 0 in: 1220 counts, as the full count.
        mark = Ui.ProbeLines().Count
        Ui.Do(Sub()
                  Forms.Form1.DistanceToTargetToolStripMenuItem.PerformClick()
                  Forms.Form1.Text1.Text = "10"
                  Forms.Form1.Text2.Text = "0"
                  Ui.Press(Forms.Form1.Button2)
              End Sub, "OK")
        ' With the same 10 counts an inch from 20, 10 ft is 120 in, and 120 * 10 + 20 = 1220.
        Assert.True(Ui.Reaches(mark, "ID 4 cmd 08 V=1 P=1220"))
        Assert.True(Ui.WaitFor(Function() Module1.FTCdist = 1220 AndAlso Not Forms.Form1.Label11.Visible))
        ' WAIT showed three times; the main window still fits the screen.
        Assert.InRange(Ui.Get(Function() Forms.Form1.Width), 1, Screen.PrimaryScreen.Bounds.Width)
        ' The toolbar's 4 mA calibration takes the probe's present distance.
        Ui.Do(Sub() Forms.Form1.CALIB4.PerformClick(), "OK")
        Assert.True(Ui.Reaches(mark, "ID 4 cmd 57"))
        ' The count is taken from the last probe line holding the command: the text after ">" and
        ' before "(" is read as a Long.
        Dim count = Function(c As String) CLng(Ui.ProbeLines(mark).Last(Function(l) l.Contains(c)).Split(">"c)(1).Split("("c)(0))
        ' The toolbar calibration sends the probe's present distance, so ETCdist must settle at
        ' exactly the value sent.
        Assert.True(Ui.WaitFor(Function() Module1.ETCdist = count("cmd 57")))
    End Sub

    <Fact>
    Public Sub OneValueSettingsReachTheProbeAsTheirCommands()
        Ui.StartLink()
        Ui.Choose("4")
        ' Each entry holds the item name, the expected command text and the answers to its
        ' prompts; a few items need no answer.
        Dim settings As New List(Of Tuple(Of String, String, String())) From {
            Tuple.Create("lofeco", "cmd 38 V=1 P=100", {"2"}),
            Tuple.Create("sel203", "cmd 3A V=1 P=1", {"2"}),
            Tuple.Create("bursts", "cmd 39 V=1 P=20", {"20"}),
            Tuple.Create("Filters", "cmd 34 V=1 P=5", {"5"}),
            Tuple.Create("cleanshot", "cmd 44", New String() {}),
            Tuple.Create("highpower", "cmd 45", New String() {}),
            Tuple.Create("dumpoff", "cmd 37 V=1 P=1", New String() {}),
            Tuple.Create("ftblank", "cmd 46", {"OK"}),
            Tuple.Create("windowout", "cmd 47", {"OK"}),
            Tuple.Create("calbutt", "cmd 51", {"OK"}),
            Tuple.Create("RESETp", "cmd 43", {"OK"}),
            Tuple.Create("ToolStripMenuItem3", "cmd 30 V=1 P=11", {"OK"})}
        For Each s In settings
            Dim mark = Ui.ProbeLines().Count
            Ui.Do(Sub() Ui.Item(s.Item1).PerformClick(), s.Item3)
            Assert.True(Ui.Reaches(mark, s.Item2), s.Item1 & " did not reach the probe as " & s.Item2)
        Next
        ' The radar's settings, on probe 6.
        Ui.Choose("6")
        Assert.True(Ui.WaitFor(Function() Module1.Radar = 1 AndAlso Module1.SensorID = 6))
        Dim radar As New List(Of Tuple(Of String, String, String())) From {
            Tuple.Create("antena6", "ID 6 cmd 4E", New String() {}),
            Tuple.Create("antena8", "ID 6 cmd 4F", New String() {}),
            Tuple.Create("radarfilt", "ID 6 cmd 4B", {"OK"}),
            Tuple.Create("rPIPE", "ID 6 cmd 4A", {"OK", "OK"}),
            Tuple.Create("selDiam", "ID 6 cmd 4D", {"3"}),
            Tuple.Create("PowerCoefToolStripMenuItem", "ID 6 cmd 33 V=1 P=9", {"3"}),
            Tuple.Create("dumpon", "ID 6 cmd 36 V=1 P=266", {"10"}),
            Tuple.Create("ResettoDefaults", "ID 6 cmd 4C", New String() {})}
        For Each s In radar
            Dim mark = Ui.ProbeLines().Count
            Ui.Do(Sub() Ui.Item(s.Item1).PerformClick(), s.Item3)
            Assert.True(Ui.Reaches(mark, s.Item2), s.Item1 & " did not reach the probe as " & s.Item2)
            ' The pipe mode's check mark follows the probe's acknowledgement (on, or off when it was on); Pipe Diameter needs it on.
            If s.Item1 = "rPIPE" AndAlso Not Ui.WaitFor(Function() Forms.Form1.rPIPE.Checked, 5) Then Ui.Do(Sub() Forms.Form1.rPIPE.PerformClick(), "OK", "OK")
            If s.Item1 = "rPIPE" Then Assert.True(Ui.WaitFor(Function() Forms.Form1.rPIPE.Checked))
        Next
        Ui.Choose("4")
        ' Going back to probe 4 must also clear the Radar flag.
        Assert.True(Ui.WaitFor(Function() Module1.Radar = 0 AndAlso Module1.SensorID = 4))
        ' The PWM threshold frame is opened first. Command15 then sends "cmd 61 V=1 P=1", and
        ' Command17 closes Frame6.
        Ui.Do(Sub() Forms.Form1.pwm_treshold.PerformClick())
        Dim before = Ui.ProbeLines().Count
        Ui.Do(Sub() Forms.Form1.Command15.PerformClick())
        Assert.True(Ui.Reaches(before, "cmd 61 V=1 P=1"))
        Ui.Do(Sub() Forms.Form1.Command17.PerformClick())
        Assert.False(Ui.Get(Function() Forms.Form1.Frame6.Visible))
        ' "2" was accepted above, while both an out-of-range number and text that is not a number
        ' give "out of range".
        For Each typed In {"9", "x"}
            Ui.Seen.Clear()
            Ui.Do(Sub() Forms.Form1.lofeco.PerformClick(), typed)
            Assert.Contains(Ui.Seen, Function(s) s.Contains("out of range"))
        Next
    End Sub

    <Fact>
    Public Sub AutoScanMovesThroughTheSensors()
        Ui.StartLink()
        Dim seen As New HashSet(Of Integer)
        Ui.Do(Sub() Forms.Form1.auto_scan.PerformClick(), "5")
        ' AndAlso binds tighter than OrElse, so each poll records the current SelSID0 and passes
        ' once three different sensors have been seen.
        Assert.True(Ui.WaitFor(Function() seen.Add(Module1.SelSID0) AndAlso seen.Count = 3 OrElse seen.Count = 3, 30))
        Ui.Do(Sub() Forms.Form1.auto_scan.PerformClick())
        ' A second click on auto_scan turns scanning off, which leaves autoscanF at 0.
        Assert.Equal(0, Ui.Get(Function() Module1.autoscanF))
        ' A time above the 5 s minimum is kept as entered.
        Ui.Do(Sub() Forms.Form1.auto_scan.PerformClick(), "7")
        Assert.Equal(7, Ui.Get(Function() Module1.autoscanTM))
        Ui.Do(Sub() Forms.Form1.auto_scan.PerformClick())
    End Sub

    <Fact>
    Public Sub ProtocolChoicesSetTheLinkState()
        Ui.StartLink()
        Ui.Do(Sub() Forms.Form1.MDprot.PerformClick(), "OK")
        ' The Modbus choice sets ModRTU to 1 and the RS choice sets it to 2. The TCP/IP item then
        ' sets tcp_flag and the status text.
        Assert.Equal(1, Ui.Get(Function() Module1.ModRTU))
        Ui.Do(Sub() Forms.Form1.RSprot.PerformClick())
        Assert.Equal(2, Ui.Get(Function() Module1.ModRTU))
        Assert.Equal(0, Ui.Get(Function() Module1.tcp_flag))
        Ui.Do(Sub() Forms.Form1.TCPIPToolStripMenuItem.PerformClick())
        Assert.Equal(1, Ui.Get(Function() Module1.tcp_flag))
        Assert.Equal("TCP/IP Connected", Ui.Get(Function() Forms.Form1.StatusBar1.Items(0).Text))
    End Sub
End Class
