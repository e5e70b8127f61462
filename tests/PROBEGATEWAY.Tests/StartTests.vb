Imports PROBE_GATEWAY

Public Class StartTests
    <Fact>
    Public Sub MainWindowLoadsTheDataFolder()
        Ui.Do(Sub() Forms.Form1.Show())
        Dim status = Ui.Get(Function() Forms.Form1.StatusBar1.Items(0).Text)
        Assert.Equal("PORT COM0 19200", status)
        Assert.Equal(2, Ui.Get(Function() Module1.SensorNB))
        Assert.Equal(3, Ui.Get(Function() Forms.Form1.List1.Items.Count))
        Assert.Empty(Ui.Seen)
    End Sub
End Class

Public Class ListTests
    <Fact>
    Public Sub PortAndSensorListsOpen()
        Ui.Do(Sub()
                  Forms.Form1.Show()
                  Forms.Form1.ToolStripMenuItem2.PerformClick()
                  Forms.Form1.SelSIDtoDis.PerformClick()
              End Sub)
        Assert.True(Ui.Get(Function() Forms.Form1.PortB.Visible))
        Assert.True(Ui.Get(Function() Forms.Form1.List1.Visible))
        Ui.Do(Sub() Forms.Form1.lofeco.PerformClick())
        Assert.Contains(Ui.Seen, Function(s) s.Contains("start data link"))
    End Sub
End Class
