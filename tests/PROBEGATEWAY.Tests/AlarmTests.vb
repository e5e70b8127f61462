Imports System.Net
Imports System.Net.Sockets
Imports PROBE_GATEWAY

''' <summary>
''' Tests of setpoints, alarm and silence flags, mail setup, report mailing and the report time,
''' each checked through the text files under the data folder that Form1 and CUSTOM_TANKS read and
''' write.
''' </summary>
Public Class AlarmTests
    ''' <summary>
    ''' Every file used here lies in um_PROBE/GatewayPC_NET under Ui.DataRoot, where these tests
    ''' expect the program to keep them.
    ''' </summary>
    Private Shared Function DataFile(name As String) As String
        Return Path.Combine(Ui.DataRoot, "um_PROBE", "GatewayPC_NET", name)
    End Function

    <Fact>
    Public Sub SetpointsAreWrittenAndReadBackFromTheFiles()
        Ui.Do(Sub() Forms.Form1.Show())
        ' The test reads each file as lines indexed by sensor id. Line sid holds the setpoint, and
        ' line sid + 100 is expected to read "1" after a save.
        Dim names = {"HH_DAT.txt", "H_DAT.txt", "L_DAT.txt", "LL_DAT.txt"}
        ' The old contents are kept so the Finally block can restore them, because the clicks
        ' below overwrite files that other tests also read.
        Dim saved = names.Select(Function(n) File.ReadAllText(DataFile(n))).ToArray()
        Try
            Dim sid = Ui.Get(Function() Module1.SelSID0)
            ' With Check2 checked, Button14 stores "12.5" in HH_DAT and "11" in H_DAT. Button18
            ' stores the lower pair in reverse order: "2" goes to L_DAT and "1.5" to LL_DAT.
            Ui.Do(Sub()
                      Forms.Form1.Check2.Checked = True
                      Forms.Form1.Button14.PerformClick()
                  End Sub, "12.5", "11")
            Ui.Do(Sub() Forms.Form1.Button18.PerformClick(), "1.5", "2")
            Dim expected = {"12.5", "11", "2", "1.5"}
            For i = 0 To 3
                Dim lines = File.ReadAllLines(DataFile(names(i)))
                Assert.Equal(expected(i), lines(sid))
                Assert.Equal("1", lines(sid + 100))
            Next
            ' Next start: Form1_Load reads the files, selecting the sensor in List1 shows them.
            Ui.Do(Sub()
                      Forms.Form1.Close()
                      Forms.Form1.Show()
                      ' Check2 is cleared before the sensor is selected, so the later check shows
                      ' that the selection itself sets it again from the saved flag.
                      Forms.Form1.Check2.Checked = False
                      Forms.Form1.List1.SelectedItem = CStr(sid)
                      Ui.Click(Forms.Form1.List1)
                  End Sub)
            ' Label16 to Label19 must show HH, H, L and LL in the order of expected.
            Assert.Equal(expected, Ui.Get(Function() {Forms.Form1.Label16.Text, Forms.Form1.Label17.Text, Forms.Form1.Label18.Text, Forms.Form1.Label19.Text}))
            Assert.True(Ui.Get(Function() Forms.Form1.Check2.Checked))
        Finally
            For i = 0 To 3
                File.WriteAllText(DataFile(names(i)), saved(i))
            Next
            ' Check2 is cleared again so the next test starts with it unchecked.
            Ui.Do(Sub() Forms.Form1.Check2.Checked = False)
        End Try
    End Sub

    <Fact>
    Public Sub AlarmAndSilenceButtonsRewriteTheirFiles()
        Ui.Do(Sub() Forms.Form1.Show())
        Dim sid = Ui.Get(Function() Module1.SelSID0)
        Ui.Do(Sub()
                  ' The captions are set first so the starting state is known. The first click of
                  ' each button writes 1 at line sid of alarm.txt and silence.txt. The second
                  ' click writes 0, and both captions end up as they began.
                  Forms.Form1.Button15.Text = "Enable Alarm"
                  Forms.Form1.silen.Text = "Silence ON"
                  Forms.Form1.Button15.PerformClick()
                  Forms.Form1.silen.PerformClick()
              End Sub)
        Assert.Equal("1", File.ReadAllLines(DataFile("alarm.txt"))(sid))
        Assert.Equal("1", File.ReadAllLines(DataFile("silence.txt"))(sid))
        Ui.Do(Sub()
                  Forms.Form1.Button15.PerformClick()
                  Forms.Form1.silen.PerformClick()
              End Sub)
        Assert.Equal("0", File.ReadAllLines(DataFile("alarm.txt"))(sid))
        Assert.Equal("0", File.ReadAllLines(DataFile("silence.txt"))(sid))
        Assert.Equal({"Enable Alarm", "Silence ON"}, Ui.Get(Function() {Forms.Form1.Button15.Text, Forms.Form1.silen.Text}))
    End Sub

    <Fact>
    Public Sub EmailSetupIsWrittenAndCancelKeepsTheOldFile()
        Ui.Do(Sub() Forms.Form1.Show())
        Dim saved = File.ReadAllText(DataFile("EMAIL.txt"))
        Try
            ' EMAIL.txt is expected to hold these eight values as eight lines, in the order they
            ' are given.
            Dim values = {"a@here", "b@there", "user", "secret", "smtp.there", "587", "1", "c@there"}
            Ui.Do(Sub() Forms.Form1.SEND_PROFILE_MENU.PerformClick(), values)
            Assert.Equal(values, File.ReadAllLines(DataFile("EMAIL.txt")))
            ' Only three values are given this time. The file must stay exactly as the full entry
            ' left it.
            Ui.Do(Sub() Forms.Form1.SEND_PROFILE_MENU.PerformClick(), "x@here", "y@there", "other")
            Assert.Equal(values, File.ReadAllLines(DataFile("EMAIL.txt")))
        Finally
            File.WriteAllText(DataFile("EMAIL.txt"), saved)
        End Try
    End Sub

    <Fact>
    Public Sub SendReportMailsTheReportFile()
        ' Binding port 0 lets the system pick a free loopback port. The port is released at once
        ' so the mail receiver can bind to it.
        Dim free As New TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim port = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        Dim received As New Text.StringBuilder
        ' With -u the receiver's output is unbuffered, so each line arrives at once. The aiosmtpd
        ' default handler prints every message it receives, ending with an END MESSAGE line, which
        ' the wait below looks for.
        Dim smtp As New Process With {.StartInfo = New ProcessStartInfo("/usr/bin/python3", "-u -m aiosmtpd -n -l 127.0.0.1:" & port) With {.UseShellExecute = False, .RedirectStandardOutput = True}}
        AddHandler smtp.OutputDataReceived, Sub(s, e)
                                                 ' Output lines arrive on another thread, so the
                                                 ' builder is locked here and wherever it is read.
                                                 SyncLock received
                                                     received.AppendLine(e.Data)
                                                 End SyncLock
                                             End Sub
        Dim saved = File.ReadAllText(DataFile("EMAIL.txt"))
        smtp.Start()
        smtp.BeginOutputReadLine()
        Try
            ' The assertions show how these lines are used: the second line becomes the To header,
            ' and the fifth and sixth lines are the server and port the mail is sent to.
            File.WriteAllLines(DataFile("EMAIL.txt"), {"probe@localhost", "operator@localhost", "probe", "probe", "127.0.0.1", CStr(port), "0", ""})
            ' A refused connection raises SocketException and counts as not listening yet. The
            ' wait goes on until a connection is accepted.
            Assert.True(Ui.WaitFor(Function()
                                       Try
                                           Using c As New TcpClient("127.0.0.1", port)
                                           End Using
                                           Return True
                                       Catch ex As SocketException
                                           Return False
                                       End Try
                                   End Function, 10))
            Ui.Do(Sub()
                      Forms.CUSTOM_TANKS.Show()
                      Forms.CUSTOM_TANKS.Button4_Click(Nothing, EventArgs.Empty)
                  End Sub)
            Assert.True(Ui.WaitFor(Function()
                                       SyncLock received
                                           Return received.ToString().Contains("END MESSAGE")
                                       End SyncLock
                                   End Function, 10))
            Assert.Contains("To: operator@localhost", received.ToString())
            Assert.Contains("rtmp.txt", received.ToString())
            ' With the receiver gone the mail fails: the failure is logged and the program goes on.
            smtp.Kill()
            smtp.WaitForExit()
            ' A missing log counts as empty text. After the failed send, the log must differ from
            ' this snapshot.
            Dim log = DataFile("log/log.txt")
            Dim logged = If(File.Exists(log), File.ReadAllText(log), "")
            Ui.Do(Sub() Forms.CUSTOM_TANKS.Button4_Click(Nothing, EventArgs.Empty))
            Assert.NotEqual(logged, File.ReadAllText(log))
        Finally
            ' The receiver is killed only if it is still running, and the mail setup is restored
            ' in every case.
            If Not smtp.HasExited Then smtp.Kill()
            File.WriteAllText(DataFile("EMAIL.txt"), saved)
        End Try
    End Sub

    <Fact>
    Public Sub EnabledAlarmTurnsTheTanksBarRedPastASetpoint()
        Ui.StartLink()
        Dim names = {"HH_DAT.txt", "H_DAT.txt", "alarm.txt", "silence.txt"}
        Dim saved = names.Select(Function(n) File.ReadAllText(DataFile(n))).ToArray()
        Try
            Ui.Choose("4")
            Ui.Do(Sub()
                      Forms.Form1.Check2.Checked = False
                      ' Probe 4's distance stays under 300 inches, so a High Alarm ON point of 300 is passed.
                      Forms.Form1.Button14.PerformClick()
                  End Sub, "300", "310")
            Ui.Do(Sub()
                      Forms.Form1.silen.Text = "Silence ON"
                      Forms.Form1.silen.PerformClick()
                      Forms.Form1.Button15.Text = "Enable Alarm"
                      Forms.Form1.Button15.PerformClick()
                  End Sub)
            ' With the High Alarm point passed and the alarm enabled, tbar(1) must turn red.
            ' Disabling the alarm must bring it back to blue.
            Assert.True(Ui.WaitFor(Function() Forms.CUSTOM_TANKS.tbar(1).FillColor = Drawing.Color.Red, 20))
            Ui.Do(Sub() Forms.Form1.Button15.PerformClick())
            Assert.True(Ui.WaitFor(Function() Forms.CUSTOM_TANKS.tbar(1).FillColor = Drawing.Color.Blue, 20))
        Finally
            For i = 0 To 3
                File.WriteAllText(DataFile(names(i)), saved(i))
            Next
            ' The files are restored, and Button14 is also run with 0 and 0 so the setpoints
            ' applied through the form are reset as well.
            Ui.Do(Sub() Forms.Form1.Button14.PerformClick(), "0", "0")
        End Try
    End Sub

    <Fact>
    Public Sub ReportIsWrittenAtTheReportTime()
        Ui.StartLink()
        Dim report = DataFile("log/rtmp.txt")
        File.Delete(report)
        ' If fewer than ten seconds of the minute are left, the next minute is used so the time
        ' has not already passed when the click takes effect. At hh:34:55, for example, hh:35 is
        ' set.
        Dim at = If(Now.Second < 50, Now, Now.AddMinutes(1))
        Ui.Do(Sub() Forms.Form1.SenderIPAddress.PerformClick(), Format(at, "HH:mm"))
        ' The wait is longer than a minute, so a report time at the next minute can still be
        ' reached.
        Assert.True(Ui.WaitFor(Function() File.Exists(report), 75))
    End Sub
End Class
