''' <summary>
''' Toggles a shared all-sensors status mode: Button14 sets AllSensorsStatus to 1 and restarts
''' Soffset at 0, while Button1 hides the form, clears the flag and puts Soffset back to
''' SaveSoffset.
''' </summary>
Public Class SensorStatusForm

    ''' <summary>
    ''' Bound 53 gives 54 labels each, indexes 0 through 53.
    ''' </summary>
    Public SENS_ID(53) As Label
    Public SENS_ST(53) As Label

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        AllSensorsStatus = 1
        Soffset = 0 'start at sensor 1
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Visible = False
        AllSensorsStatus = 0
        Soffset = SaveSoffset
    End Sub

    Private Sub SensorStatusForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Visible = False
        AllSensorsStatus = 0
        Soffset = SaveSoffset
    End Sub
End Class
