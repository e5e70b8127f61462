Imports System.Threading
Imports System.Windows.Forms
Imports System.Collections.Generic

''' <summary>
''' Runs the program's own windows for the tests: every step runs on one UI thread (the program's default form
''' instances belong to the thread that makes them), the data root is a fresh copy of the shipped data folder,
''' and each modal dialog a handler opens (MsgBox, InputBox) is answered with the next given reply and its text
''' kept in Seen.
''' </summary>
Friend Module Ui
    Public Seen As New List(Of String)
    ' Exceptions the program let out of a handler since the last step; the next step fails on them.
    Private thrown As New List(Of String)
    Public DataRoot As String
    Private replies As New Queue(Of String)
    Private host As Control
    Private ready As New ManualResetEvent(False)

    ''' <summary>The program's default form instances (Form1, CUSTOM_TANKS, ...), used on the UI thread.</summary>
    Friend ReadOnly Property Forms As PROBE_GATEWAY.My.MyProject.MyForms
        Get
            Return PROBE_GATEWAY.My.MyProject.Forms
        End Get
    End Property

    Public Function RepoRoot() As String
        Return Reflection.Assembly.GetExecutingAssembly().GetCustomAttributes(GetType(Reflection.AssemblyMetadataAttribute), False).Cast(Of Reflection.AssemblyMetadataAttribute)().First(Function(a) a.Key = "RepoRoot").Value
    End Function

    Private Sub Start()
        If host IsNot Nothing Then Exit Sub
        DataRoot = Path.Combine(Path.GetTempPath(), "probe-gateway-tests-" & Process.GetCurrentProcess().Id)
        Dim shipped = Path.Combine(RepoRoot, "level")
        For Each f In Directory.GetFiles(shipped, "*", SearchOption.AllDirectories)
            Dim target = DataRoot & f.Substring(shipped.Length)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(f, target, True)
        Next
        PROBE_GATEWAY.My.MySettings.Default("locpath") = DataRoot
        Dim t As New Thread(
            Sub()
                ' As the Windows Forms exception dialog does, an exception in a handler is reported (in Seen) and the program goes on.
                Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
                AddHandler Application.ThreadException, Sub(o, e) Report(e.Exception)
                host = New Control()
                host.CreateControl()
                Dim answerer As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler answerer.Tick, AddressOf Answer
                answerer.Start()
                ready.Set()
                ' An exception that Mono lets out of a timer's handler is reported the same way, and the loop goes on.
                Do
                    Try
                        Application.Run()
                        Exit Do
                    Catch ex As Exception
                        Report(ex)
                    End Try
                Loop
            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ready.WaitOne()
        ' At exit Mono aborts the background threads and waits for them, and this one, pumping messages, did not
        ' always end (the runner hung after its summary): its loop is ended first.
        AddHandler AppDomain.CurrentDomain.ProcessExit,
            Sub()
                host.BeginInvoke(New MethodInvoker(AddressOf Application.ExitThread))
                t.Join(10000)
            End Sub
    End Sub

    Public ProbeLog As New List(Of String)
    Private probes As Process

    ''' <summary>
    ''' Starts the probe stand-in (stubs/ProbeStandIn) once, with probes 4, 5 and 6 (6 a radar) reporting the noise status
    ''' flag (--status 128) on a free port of this machine, points
    ''' the program's TCP/IP setting at it, selects TCP/IP in the program and starts the data link; waits for the upload.
    ''' </summary>
    Public Sub StartLink()
        Start()
        If probes Is Nothing Then
            Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            free.Start()
            Dim port = CType(free.LocalEndpoint, Net.IPEndPoint).Port
            free.Stop()
            Dim exe = Path.Combine(RepoRoot, Environment.GetEnvironmentVariable("PROBE_STANDIN"))
            probes = New Process With {.StartInfo = New ProcessStartInfo("mono", $"""{exe}"" {port} 4 5 R6 --status 128") With {.UseShellExecute = False, .RedirectStandardOutput = True}}
            Dim listening As New ManualResetEvent(False)
            AddHandler probes.OutputDataReceived,
                Sub(o, e)
                    If e.Data Is Nothing Then Exit Sub
                    SyncLock ProbeLog
                        ProbeLog.Add(e.Data)
                    End SyncLock
                    If e.Data.Contains("listening") Then listening.Set()
                End Sub
            probes.Start()
            probes.BeginOutputReadLine()
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() probes.Kill()
            listening.WaitOne(20000)
            PROBE_GATEWAY.My.MySettings.Default("ProbeHost") = "127.0.0.1"
            PROBE_GATEWAY.My.MySettings.Default("ProbePort") = port
        End If
        If [Get](Function() PROBE_GATEWAY.Module1.StartDataLink <> 0 OrElse Not Forms.Form1.Visible) Then
            [Do](Sub()
                     Forms.Form1.Show()
                     If PROBE_GATEWAY.Module1.tcp_flag = 0 Then Forms.Form1.TCPIPToolStripMenuItem.PerformClick()
                     If Forms.Form1.PortB.Visible Then Forms.Form1.ToolStripMenuItem2.PerformClick()
                     Forms.Form1.WindowState = FormWindowState.Normal
                     ' A refused Start stays checked until Stop, as a user finds it.
                     If Forms.Form1.ToolStripButton4.Checked Then Forms.Form1.ToolStripButton5.PerformClick()
                     Forms.Form1.ToolStripButton4.PerformClick()
                 End Sub)
        End If
        Assert.True(WaitFor(Function() PROBE_GATEWAY.Module1.scanDB = 0 AndAlso PROBE_GATEWAY.Module1.firstpass = 1, 120), "Start did not upload the sensors")
        ' Every test starts from probe 4 polled live.
        Choose("4")
        WaitFor(Function() PROBE_GATEWAY.Module1.SensorID = 4 AndAlso PROBE_GATEWAY.Module1.Radar = 0, 20)
    End Sub

    ''' <summary>Picks a sensor in Form1's SelectSensor_ID list as a click on it does.</summary>
    Public Sub Choose(id As String)
        [Do](Sub()
                 Forms.Form1.List1.SelectedItem = id
                 Click(Forms.Form1.List1)
             End Sub)
    End Sub

    ''' <summary>A mouse click on a control, through its Click event.</summary>
    Public Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Presses a button where it shows (on the UI thread); fails when another control covers it.</summary>
    Public Sub Press(b As Button)
        Dim at = b.PointToScreen(New Drawing.Point(b.Width \ 2, b.Height \ 2))
        Dim top As Control = b.FindForm()
        Do
            Dim inner = top.GetChildAtPoint(top.PointToClient(at))
            If inner Is Nothing Then Exit Do
            top = inner
        Loop
        Assert.True(top Is b, b.Name & " is covered by " & top.Name)
        b.PerformClick()
    End Sub

    ''' <summary>Form1's menu or toolbar item of that name (on the UI thread).</summary>
    Public Function Item(name As String) As ToolStripItem
        Return CType(GetType(PROBE_GATEWAY.Form1).GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(Forms.Form1), ToolStripItem)
    End Function

    ''' <summary>Waits until the probe stand-in logs a line holding text, after the mark.</summary>
    Public Function Reaches(mark As Integer, text As String) As Boolean
        Return WaitFor(Function() ProbeLines(mark).Any(Function(l) l.Contains(text)), 30)
    End Function

    ''' <summary>The stand-in's lines from the given count on.</summary>
    Public Function ProbeLines(Optional from As Integer = 0) As List(Of String)
        SyncLock ProbeLog
            Return ProbeLog.Skip(from).ToList()
        End SyncLock
    End Function

    ''' <summary>Runs a step on the UI thread, answering its dialogs with the replies in turn.</summary>
    Public Sub [Do](action As Action, ParamArray answers() As String)
        Start()
        SyncLock Seen
            replies = New Queue(Of String)(answers)
        End SyncLock
        host.Invoke(action)
        Check()
    End Sub

    Public Function [Get](Of T)(f As Func(Of T)) As T
        Start()
        Check()
        Return CType(host.Invoke(f), T)
    End Function

    Private Sub Report(ex As Exception)
        SyncLock Seen
            Seen.Add("EXCEPTION " & ex.ToString())
            thrown.Add(ex.ToString())
        End SyncLock
    End Sub

    ''' <summary>Fails the step when the program let an exception out of a handler since the last check.</summary>
    Private Sub Check()
        SyncLock Seen
            If thrown.Count = 0 Then Exit Sub
            Dim first = thrown(0)
            thrown.Clear()
            Assert.Fail("the program threw: " & first)
        End SyncLock
    End Sub

    ''' <summary>Lets the program's timers run until the condition holds; false if it never did.</summary>
    Public Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 30) As Boolean
        Dim until = Now.AddSeconds(seconds)
        Do
            If [Get](condition) Then Return True
            Thread.Sleep(50)
        Loop While Now < until
        Return False
    End Function

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim words As New List(Of String) From {f.Text}
            Dim box As TextBox = Nothing
            Dim buttons As New List(Of Button)
            Collect(f, words, box, buttons)
            ' Mono's message box draws its text itself and keeps it in a field.
            Dim message = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If message IsNot Nothing Then words.Add(CStr(message.GetValue(f)))
            Dim reply As String = Nothing
            SyncLock Seen
                Seen.Add(String.Join(" | ", words))
                If replies.Count > 0 Then reply = replies.Dequeue()
            End SyncLock
            If box IsNot Nothing Then
                If reply Is Nothing Then
                    f.CancelButton?.PerformClick()
                    If f.Visible Then f.DialogResult = DialogResult.Cancel
                    Continue For
                End If
                box.Text = reply
                reply = Nothing
            End If
            Dim press = buttons.FirstOrDefault(Function(b) reply IsNot Nothing AndAlso b.Text.Replace("&", "") = reply)
            If press Is Nothing Then press = TryCast(f.AcceptButton, Button)
            If press Is Nothing AndAlso buttons.Count > 0 Then press = buttons(0)
            If press IsNot Nothing Then press.PerformClick()
            If f.Visible Then f.DialogResult = If(press IsNot Nothing AndAlso press.DialogResult <> DialogResult.None, press.DialogResult, DialogResult.OK)
        Next
    End Sub

    Private Sub Collect(c As Control, words As List(Of String), ByRef box As TextBox, buttons As List(Of Button))
        For Each child As Control In c.Controls
            If TypeOf child Is TextBox Then
                box = CType(child, TextBox)
            ElseIf TypeOf child Is Button Then
                buttons.Add(CType(child, Button))
            ElseIf child.Text <> "" Then
                words.Add(child.Text)
            End If
            Collect(child, words, box, buttons)
        Next
    End Sub
End Module
