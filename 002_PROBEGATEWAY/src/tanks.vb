Imports System.IO

''' <summary>
''' Lets the user define a new custom tank (Applications > BASE_TANK_Farm). Each button opens a
''' new window of one tank shape in build mode: CUSTOM is not the window's number and TNAME1 names
''' its template "TANK_n", so Load and BUILD CUSTOM TANK fill the fields from TANK_n.txt, and SAVE
''' (after CheckTank_name accepts the name) writes &lt;name&gt;.txt from the template and appends
''' "&lt;name&gt;  ID=&lt;id&gt;" to TNK_IDX.TXT.
''' </summary>
Public Class tanks

    ''' <summary>
    ''' Sets the globals for build mode with the template of window shape ("TANK_n"). Returns
    ''' False, after a message, when the template file is missing (the tank window's Load reads it).
    ''' </summary>
    Private Function BuildMode(ByVal shape As String) As Boolean
        Dim templatePath As String = locpath & "\um_PROBE\GatewayPC_NET\" & shape & ".txt"
        If Not File.Exists(templatePath) Then
            MsgBox("Tank template not found: " & templatePath)
            Return False
        End If
        ' CUSTOM = 0 is the "no tank in view" value (CUSTOM_TANKS.Button3_Click); the tank windows
        ' show the view mode only when CUSTOM equals their own number.
        CUSTOM = 0
        TNAME1 = shape
        TNAME = shape
        Return True
    End Function

    ' TANK_1: vertical cylinder (height, diameter).
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If BuildMode("TANK_1") Then
            Dim newtank As New TANK_1
            newtank.Visible = True
        End If
    End Sub

    ' TANK_6: vertical cylinder, variant of TANK_1 (height, diameter).
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If BuildMode("TANK_6") Then
            Dim newtank As New TANK_6
            newtank.Visible = True
        End If
    End Sub

    ' TANK_7: horizontal cylinder (length, diameter).
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If BuildMode("TANK_7") Then
            Dim newtank As New TANK_7
            newtank.Visible = True
        End If
    End Sub

    ' TANK_8: rectangular bin with a hopper (straight height, hopper height, length, width).
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If BuildMode("TANK_8") Then
            Dim newtank As New TANK_8
            newtank.Visible = True
        End If
    End Sub

    ' EXIT: hides the window; Form1 shows it again with tanks.Visible = True.
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Visible = False
    End Sub

End Class
