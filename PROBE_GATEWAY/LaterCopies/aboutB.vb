''' <summary>
''' Declares a class whose handler for its base's Load event runs no code.
''' </summary>
Public Class aboutB


    Private Sub aboutB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
