Imports PROBE_GATEWAY

Public Class BuildAndStartTests
    <Fact>
    Public Sub MainWindowLoadsTheDataFolderAndItsListsOpen()
        ' Seen is cleared first, so the empty check below covers only what loading Form1 recorded.
        Ui.Seen.Clear()
        Ui.Do(Sub() Forms.Form1.Show())
        Assert.Equal("PORT COM0 19200", Ui.Get(Function() Forms.Form1.StatusBar1.Items(0).Text))
        Assert.True(Ui.Get(Function() Forms.Form1.StatusBar1.Items(1).Visible AndAlso IsDate(Forms.Form1.StatusBar1.Items(1).Text)))
        Assert.Equal(2, Ui.Get(Function() Module1.SensorNB))
        Assert.Empty(Ui.Seen)
        Ui.Do(Sub()
                  Forms.Form1.ToolStripMenuItem2.PerformClick()
                  Forms.Form1.SelSIDtoDis.PerformClick()
              End Sub)
        Assert.True(Ui.Get(Function() Forms.Form1.PortB.Visible))
        ' After these two menu clicks, List1 must hold exactly 4, 5 and 6.
        Assert.Equal({"4", "5", "6"}, Ui.Get(Function() Forms.Form1.List1.Items.Cast(Of String).ToArray()))
        Ui.Do(Sub() Forms.Form1.lofeco.PerformClick())
        ' lofeco must record a message containing "start data link".
        Assert.Contains(Ui.Seen, Function(s) s.Contains("start data link"))
    End Sub
End Class
