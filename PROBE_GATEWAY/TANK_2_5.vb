''' <summary>
''' Tank layouts 2 to 5. No shape for them can be derived from the code: their callers use only
''' the Name ("TANK_n", matched against line 18 of a tank file), a parameterless New and Timer1.
''' </summary>
Public MustInherit Class PlainTank
    Inherits System.Windows.Forms.Form
    Friend Timer1 As New System.Windows.Forms.Timer
    Public Sub New()
        Me.Name = Me.GetType().Name
    End Sub
End Class

Public Class TANK_2
    Inherits PlainTank
End Class

Public Class TANK_3
    Inherits PlainTank
End Class

Public Class TANK_4
    Inherits PlainTank
End Class

Public Class TANK_5
    Inherits PlainTank
End Class
