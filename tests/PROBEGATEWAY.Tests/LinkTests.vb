Imports PROBE_GATEWAY

Public Class LinkTests
    <Fact>
    Public Sub StartUploadsEachSensorThenShowsTheLiveLevel()
        Ui.StartLink()
        Assert.StartsWith("UPLOAD DONE", Ui.Get(Function() Forms.CUSTOM_TANKS.NOSDAT.Text))
        For Each id In {4, 5, 6}
            Assert.Contains(Ui.ProbeLines(), Function(l) l.StartsWith("ID " & id & " read 16"))
        Next
        Dim first = Ui.Get(Function() Module1.CTdist)
        Assert.True(Ui.WaitFor(Function() Module1.CTdist <> first))
        Dim percent = Ui.Get(Function() Module1.arrpomiar(2))
        Assert.InRange(percent, 0, 100)
    End Sub
End Class
