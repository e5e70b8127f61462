Imports PROBE_GATEWAY

Public Class ProfileDownloadTests
    Private Shared Sub OpenProfile()
        Ui.Do(Sub() Forms.Form1.echo_profile.PerformClick())
        Assert.True(Ui.WaitFor(Function() Forms.Form3.Label1.Text.StartsWith("distance to selected point")))
    End Sub

    <Fact>
    Public Sub EchoProfileShowsTheProbesSegmentsAndClosingEndsIt()
        Ui.StartLink()
        OpenProfile()
        ' The stand-in's echo is drawn at row (distance count) \ 70, in the segment that holds it (65 rows each).
        Assert.True(Ui.WaitFor(Function()
                                   Forms.Form3.MSChart1.Row = CInt(Module1.CTdist \ 70)
                                   Return Forms.Form3.MSChart1.Data = "200"
                               End Function))
        Ui.Do(Sub() Forms.Form3.command2.PerformClick())
        Assert.True(File.Exists(Path.Combine(Ui.DataRoot, "um_PROBE", "PROBE_profile.bmp")))
        Assert.Equal(1, Ui.Get(Function()
                                   Forms.Form3.Close()
                                   Return Module1.EchoProfile
                               End Function))
        Dim mark = Ui.ProbeLines().Count
        Assert.True(Ui.Reaches(mark, "ID 4 read 21"))
        Assert.False(Ui.Get(Function() Forms.Form1.Label11.Visible))
        Assert.DoesNotContain(Ui.ProbeLines(mark).Skip(1), Function(l) l.Contains("profile segment"))
    End Sub

    <Fact>
    Public Sub WindowOutMinOfAClickedPointReachesTheProbeAsCommand48()
        Ui.StartLink()
        OpenProfile()
        Ui.Do(Sub() Forms.Form3.command1.PerformClick())
        ' A click in the middle of the frozen chart.
        Dim chart = Ui.Get(Function() Forms.Form3.MSChart1)
        Dim clickMiddle As Action = Sub() GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(chart, {New MouseEventArgs(MouseButtons.Left, 1, chart.Width \ 2, chart.Height \ 2, 0)})
        Dim label = Ui.Get(Function()
                               clickMiddle()
                               Return Forms.Form3.Label1.Text
                           End Function)
        Dim marker = Ui.Get(Function() Module1.markerD)
        ' Row about 700 of 1400, 72 counts a row; the stand-in's calibration is 10 counts an inch from 20.
        Assert.InRange(marker, 600 * 72, 800 * 72)
        Assert.StartsWith("distance to selected point = " & CLng((marker - 20) / 10) \ 12 & " feet", label)
        Dim mark = Ui.ProbeLines().Count
        Ui.Do(Sub() Forms.Form3.command3.PerformClick())
        Assert.True(Ui.Reaches(mark, "ID 4 cmd 48 V=1 P=" & marker))
        ' A radar at software revision 10, a point below its switch point: the limits (1220 counts) take the lower
        ' segment's calibration, as the distance does (10 counts an inch from 20: 120 inches).
        Dim limit = Ui.Get(Function()
                               Dim saved = {Module1.Radar, Module1.SoftRev, Module1.switchP, Module1.ra, Module1.r0a, Module1.r0b, Module1.WindowOutTimer, Module1.WindowOutTimerM, Module1.markerD}
                               Module1.Radar = 1 : Module1.SoftRev = 10 : Module1.switchP = 100000 : Module1.ra = 0 : Module1.r0a = 10 : Module1.r0b = 20
                               Module1.WindowOutTimer = 1220 : Module1.WindowOutTimerM = 1220
                               Try
                                   clickMiddle()
                                   Return Forms.Form3.Label2.Text
                               Finally
                                   Module1.Radar = saved(0) : Module1.SoftRev = saved(1) : Module1.switchP = saved(2) : Module1.ra = saved(3) : Module1.r0a = saved(4) : Module1.r0b = saved(5)
                                   Module1.WindowOutTimer = saved(6) : Module1.WindowOutTimerM = saved(7) : Module1.markerD = saved(8)
                               End Try
                           End Function)
        Assert.StartsWith("WindowOutMin: 10 feet 0.0 inches", limit)
        Ui.Do(Sub() Forms.Form3.Close())
    End Sub

    <Fact>
    Public Sub DownloadOfAHexFileEndsAtLine3E00AndPollingGoesOn()
        Ui.StartLink()
        ' Code lines up to address 3E00 (the last one sent), then about 1040 bytes of lines the download leaves out
        ' (its progress bar counts on them).
        Dim hex = Path.Combine(Ui.DataRoot, "probe.hex")
        Dim lines As New List(Of String)
        For Each a In {&H0, &H10, &H20, &H3E00}.Concat(Enumerable.Range(0, 24).Select(Function(i) &HF000 + 16 * i))
            Dim sum = 16 + (a >> 8) + (a And 255) + 16 * 170
            lines.Add(":10" & a.ToString("X4") & "00" & StrDup(32, "A") & ((256 - sum Mod 256) Mod 256).ToString("X2"))
        Next
        lines.Add(":00000001FF")
        File.WriteAllLines(hex, lines)
        Dim mark = Ui.ProbeLines().Count
        Ui.Do(Sub()
                  Forms.Form1.s_download.PerformClick()
                  ' What SELECT .HEX FILE sets from its dialog: Mono's file dialog takes the name in a combo box,
                  ' which Ui's answerer can't type into.
                  Module1.selfile = hex : Forms.Form4.sr = New StreamReader(hex) : Module1.flength = FileLen(hex)
                  Forms.Form4.Command1.PerformClick()
              End Sub)
        Assert.True(Ui.WaitFor(Function() Forms.Form4.Label1.Text = "Progress: done"))
        Assert.Equal(0, Ui.Get(Function() Module1.DownloadF))
        Assert.True(Ui.Reaches(mark, "ID 4 cmd 62"))
        Assert.True(Ui.Reaches(mark, "ID 4 boot line 4 :103E0000"))
        mark = Ui.ProbeLines().Count
        Assert.True(Ui.Reaches(mark, "ID 4 read 21"))
        Ui.Do(Sub() Forms.Form4.Close())
    End Sub
End Class
