Imports PROBE_GATEWAY

Public Class FactoryTests
    <Fact>
    Public Sub WrongPasswordKeepsFactorySettingsShut()
        Ui.Do(Sub() Forms.Form1.Show())
        Assert.True(Ui.Get(Function() Forms.Form1.PASSWORDToolStripMenuItem.Visible AndAlso Forms.Form1.PASSWORDToolStripMenuItem.Enabled))
        Ui.Seen.Clear()
        Ui.Do(Sub() Forms.Form1.PASSWORDToolStripMenuItem.PerformClick(), "wrong")
        Assert.Contains(Ui.Seen, Function(s) s.Contains("Enter password to change factory settings"))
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
    Public Sub OperatingInstructionWithoutViewerKeepsRunning()
        Ui.Do(Sub() Forms.Form1.Show())
        Ui.Seen.Clear()
        Ui.Do(Sub() Forms.Form1.ToolStripMenuItem19.PerformClick())
        ' Whatever a missing viewer gives is shown; the shipped PDF itself is found.
        Assert.DoesNotContain(Ui.Seen, Function(s) s.Contains("Cannot find"))
        Assert.True(Ui.Get(Function() Forms.Form1.Visible))
    End Sub
End Class
