''' <summary>
''' Lets the user define a new custom tank (Applications > BASE_TANK_Farm). Each button opens a
''' new window of one tank shape in build mode: CUSTOM is not the window's number and TNAME1 names
''' its template "TANK_n", so Load and BUILD CUSTOM TANK fill the fields from TANK_n.txt, and SAVE
''' (after CheckTank_name accepts the name) writes &lt;name&gt;.txt from the template and appends
''' "&lt;name&gt;  ID=&lt;id&gt;" to TNK_IDX.TXT.
''' </summary>
Public Class tanks

    ''' <summary>
    ''' Sets the globals for build mode with the template of window shape ("TANK_n").
    ''' </summary>
    Private Sub BuildMode(ByVal shape As String)
        ' CUSTOM = 0 is the "no tank in view" value (CUSTOM_TANKS.Button3_Click); the tank windows
        ' show the view mode only when CUSTOM equals their own number.
        CUSTOM = 0
        TNAME1 = shape
        TNAME = shape
    End Sub

    ' TANK_1: vertical cylinder (height, diameter).
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        BuildMode("TANK_1")
        Dim newtank As New TANK_1
        newtank.Visible = True
    End Sub

    ' TANK_6: vertical cylinder, variant of TANK_1 (height, diameter).
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        BuildMode("TANK_6")
        Dim newtank As New TANK_6
        newtank.Visible = True
    End Sub

    ' TANK_7: horizontal cylinder (length, diameter).
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        BuildMode("TANK_7")
        Dim newtank As New TANK_7
        newtank.Visible = True
    End Sub

    ' TANK_8: rectangular bin with a hopper (straight height, hopper height, length, width).
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        BuildMode("TANK_8")
        Dim newtank As New TANK_8
        newtank.Visible = True
    End Sub

    ' EXIT: hides the window; Form1 shows it again with tanks.Visible = True.
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Visible = False
    End Sub

End Class
