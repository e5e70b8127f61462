''' <summary>
''' Toggles a shared AllSensorsStatus mode: Button14 turns it on and zeroes Soffset, and Button1
''' hides the form, turns it off and restores Soffset from SaveSoffset.
''' </summary>
Public Class SensorStatusForm

    ''' <summary>
    ''' Upper bound 66 gives each array 67 label slots.
    ''' </summary>
    Public SENS_ID(66) As Label, SENS_ST(66) As Label

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        AllSensorsStatus = 1
        Soffset = 0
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
        ' Soffset is restored from SaveSoffset, which must already hold the earlier value because
        ' Button14 overwrites Soffset without saving it.
        Soffset = SaveSoffset
    End Sub
End Class
