Imports PROBE_GATEWAY

Public Class FactoryTests
    <Fact>
    Public Sub WrongPasswordKeepsFactorySettingsShut()
        ' The main window is shown first so the PASSWORD item can be checked as visible and
        ' enabled before it is clicked.
        Ui.Do(Sub() Forms.Form1.Show())
        Assert.True(Ui.Get(Function() Forms.Form1.PASSWORDToolStripMenuItem.Visible AndAlso Forms.Form1.PASSWORDToolStripMenuItem.Enabled))
        Ui.Seen.Clear()
        ' "wrong" goes along with the click as the typed password, so the prompt appears and the
        ' factory tools stay shut.
        Ui.Do(Sub() Forms.Form1.PASSWORDToolStripMenuItem.PerformClick(), "wrong")
        Assert.Contains(Ui.Seen, Function(s) s.Contains("Enter password to change factory settings"))
        ' Both Visible and Enabled must be False; either one set alone fails the check.
        Assert.False(Ui.Get(Function() Forms.Form1.FactoryTools.Visible OrElse Forms.Form1.FactoryTools.Enabled))
    End Sub

    <Fact>
    Public Sub HelpAboutOpensAboutWindow()
        Ui.Do(Sub()
                  Forms.Form1.Show()
                  Forms.Form1.AboutToolStripMenuItem.PerformClick()
              End Sub)
        Assert.True(Ui.Get(Function() Forms.aboutB.Visible))
        Ui.Do(Sub() Forms.aboutB.Close())
    End Sub

    <Fact>
    Public Sub FactoryCommandsReachTheProbeBehindThePassword()
        Ui.StartLink()
        ' The first password leaves the calibration, serial number and EEPROM items shut.
        Ui.Do(Sub() Forms.Form1.PASSWORDToolStripMenuItem.PerformClick(), "1abm1")
        ' After the first password the FactoryTools menu shows, but racalib and serialnumb stay
        ' disabled until the second password is given.
        Assert.True(Ui.Get(Function() Forms.Form1.FactoryTools.Visible AndAlso Not Forms.Form1.racalib.Enabled AndAlso Not Forms.Form1.serialnumb.Enabled))
        Ui.Do(Sub() Forms.Form1.PASSWORDToolStripMenuItem.PerformClick(), "1abm11")
        Assert.True(Ui.Get(Function() Forms.Form1.racalib.Enabled AndAlso Forms.Form1.clrEE.Enabled))
        ' Each entry holds the menu item's name, the text its probe line must contain, and the
        ' answers given to its prompts. An empty array means the item asks nothing.
        Dim commands As New List(Of Tuple(Of String, String, String())) From {
            Tuple.Create("racalib", "cmd 58", {"OK"}),
            Tuple.Create("rbcalib", "cmd 59", {"OK"}),
            Tuple.Create("bcalib", "cmd 5A", {"OK"}),
            Tuple.Create("acalib", "cmd 5B", {"OK"}),
            Tuple.Create("clrEE", "cmd 5C", {"OK"}),
            Tuple.Create("SPD0", "cmd 31 V=1 P=22", New String() {}),
            Tuple.Create("frq5", "cmd 54 V=45", {"OK"}),
            Tuple.Create("tmpC", "cmd 55", {"OK"}),
            Tuple.Create("averagef", "cmd 37 V=1 P=10", {"10"}),
            Tuple.Create("serialnumb", "serial P1=15 P2=12 P3=26 P4=123", {"151226123"})}
        ' The serial number entry splits the typed "151226123" into P1=15, P2=12, P3=26 and
        ' P4=123.
        For Each c In commands
            ' The count is taken before each click, so the check looks only at probe lines that
            ' came after it.
            Dim mark = Ui.ProbeLines().Count
            Ui.Do(Sub() Ui.Item(c.Item1).PerformClick(), c.Item3)
            Assert.True(Ui.Reaches(mark, c.Item2), c.Item1 & " did not reach the probe as " & c.Item2)
        Next
        Ui.Seen.Clear()
        ' "1512" is too short to split into the four serial fields, so "Wrong data" is expected
        ' instead of a probe line.
        Ui.Do(Sub() Forms.Form1.serialnumb.PerformClick(), "1512")
        Assert.Contains(Ui.Seen, Function(s) s.Contains("Wrong data"))
        ' The factory window's frames: DAC 20 mA and the transducer's Ntemp.
        Dim before = Ui.ProbeLines().Count
        Ui.Do(Sub()
                  Forms.Form1.menu20dac.PerformClick()
                  Forms.factory.TextBox1.Text = "4000"
                  Forms.factory.Button1.PerformClick()
              End Sub)
        ' The value 4000 typed into TextBox1 goes out unchanged as P=4000.
        Assert.True(Ui.Reaches(before, "cmd 5D V=1 P=4000"))
        Ui.Do(Sub()
                  Forms.Form1.TNtemp.PerformClick()
                  Forms.factory.TextBox3.Text = "123"
                  Forms.factory.Button7.PerformClick()
              End Sub)
        ' The same mark is reused; it still precedes this click, so the later frame is found too.
        Assert.True(Ui.Reaches(before, "cmd 60 V=2 P=123"))
        ' The window confirms the write by showing the value back in Label16 and "Ready" in
        ' Label17.
        Assert.True(Ui.WaitFor(Function() Forms.factory.Label16.Text = " Ntemp= 123" AndAlso Forms.factory.Label17.Text = "Ready"))
        ' The radar's factory items, on probe 6.
        Ui.Choose("6")
        ' The radar items are only tried once the program has switched to probe 6 and flagged it
        ' as a radar.
        Assert.True(Ui.WaitFor(Function() Module1.Radar = 1 AndAlso Module1.SensorID = 6))
        Dim radar As New List(Of Tuple(Of String, String, String())) From {
            Tuple.Create("radar5", "ID 6 cmd 3C V=1 P=5", {"OK"}),
            Tuple.Create("range17", "ID 6 cmd 3B V=5", New String() {}),
            Tuple.Create("modbusunits", "ID 6 cmd 53 V=6", {"OK"})}
        For Each c In radar
            Dim mark = Ui.ProbeLines().Count
            Ui.Do(Sub() Ui.Item(c.Item1).PerformClick(), c.Item3)
            Assert.True(Ui.Reaches(mark, c.Item2), c.Item1 & " did not reach the probe as " & c.Item2)
        Next
        ' Ntemp Radar asks the probe for its Ntemp (this one has the start value) and shows it; it can be asked again.
        For i = 1 To 2
            ' Label16 is emptied each pass, so the second pass cannot succeed on the text left by
            ' the first.
            Ui.Do(Sub() Forms.factory.Label16.Text = "")
            Ui.Do(Sub() Forms.Form1.Rntemp.PerformClick())
            Assert.True(Ui.WaitFor(Function() Forms.factory.Label16.Text = " Ntemp= 512"))
        Next
        ' Fix Sensor ID=2 gives the chosen probe ID 2; the keypad's Fix ID gives it back its ID 4.
        Ui.Choose("4")
        before = Ui.ProbeLines().Count
        ' This menu item always sends P=2 to whichever probe is chosen, here ID 4.
        Ui.Do(Sub() Forms.Form1.ToolStripMenuItem5.PerformClick())
        Assert.True(Ui.Reaches(before, "ID 4 cmd 0B V=1 P=2"))
        Ui.Do(Sub()
                  Forms.Form1.WindowState = FormWindowState.Normal
                  Forms.Form1.FIXID.PerformClick()
                  Forms.Form1.Text3.Text = "2"
                  ' The keypad's text "2" picks the probe now holding ID 2 and gives it back 4, so
                  ' later tests find probe 4 where they expect it.
                  Ui.Press(Forms.Form1.command13)
              End Sub, "OK")
        Assert.True(Ui.Reaches(before, "ID 2 cmd 0B V=1 P=4"))
        ' The factory window is closed so that later tests start without it.
        Ui.Do(Sub() Forms.factory.Close())
    End Sub
End Class
