' Stand-in for the third-party ActiveX MAPI session and messages wrappers (AxMSMAPI.AxMAPISession,
' AxMSMAPI.AxMAPIMessages). This is NOT the original: they are empty, invisible placeholders that
' only let PROBE_GATEWAY's main form build and load; nothing in the program calls them.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace AxMSMAPI

    Public Class AxMAPISession
        Inherits Control
        Implements ISupportInitialize

        Public Sub New()
            Visible = False
        End Sub

        Public Property OcxState As Object

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class AxMAPIMessages
        Inherits Control
        Implements ISupportInitialize

        Public Sub New()
            Visible = False
        End Sub

        Public Property OcxState As Object

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
