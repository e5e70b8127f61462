''' <summary>
''' Handles its base class's Load event with an empty handler, so loading runs no extra setup.
''' </summary>
Public Class aboutB

    Private Sub aboutB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
