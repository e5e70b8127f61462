''' <summary>
''' Tank layouts 2 to 5. No shape for them can be derived from the code: their callers use only
''' the Name ("TANK_n", matched against line 18 of a tank file), a parameterless New and Timer1.
''' </summary>
Public Class TANK_2
    Inherits System.Windows.Forms.Form
    Friend Timer1 As New System.Windows.Forms.Timer
    Public Sub New()
        Me.Name = "TANK_2"
    End Sub
End Class

Public Class TANK_3
    Inherits System.Windows.Forms.Form
    Friend Timer1 As New System.Windows.Forms.Timer
    Public Sub New()
        Me.Name = "TANK_3"
    End Sub
End Class

Public Class TANK_4
    Inherits System.Windows.Forms.Form
    Friend Timer1 As New System.Windows.Forms.Timer
    Public Sub New()
        Me.Name = "TANK_4"
    End Sub
End Class

Public Class TANK_5
    Inherits System.Windows.Forms.Form
    Friend Timer1 As New System.Windows.Forms.Timer
    Public Sub New()
        Me.Name = "TANK_5"
    End Sub
End Class
