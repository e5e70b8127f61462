''' <summary>
''' Lets the user pick a hex file, opens it into sr, and leaves the sending to Timer1: Command1 sets
''' DownloadF, and each tick calls DownloadPIC while Timeout is negative, or counts Timeout down and
''' resends through SendToSensor when a reply is overdue. selfile, flength, Timeout, OutFlag and the
''' counters are shared with code outside this class.
''' </summary>
Public Class Form4
Inherits System.Windows.Forms.Form
Public sr As System.IO.StreamReader
Public SW As System.IO.StreamWriter


Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    ' SELECT A FILE TO DOWNLOAD TO PROBE
    Dir1.InitialDirectory = "c:\"
    Dir1.Filter = "hex|"
    Dir1.FilterIndex = 1
    Dir1.RestoreDirectory = True
    If Dir1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
        selfile = Dir1.FileName

        If selfile IsNot Nothing Then
            ' Close any reader left from an earlier pick so only one file stays open.
            If sr IsNot Nothing Then sr.Close()
            sr = New System.IO.StreamReader(selfile)
            flength = FileLen(selfile)
        Else
            MsgBox("Select File")
        End If
    Else

    Exit Sub
    End If
 
End Sub

Private Sub Form4_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Timer1.Enabled = False
    If sr IsNot Nothing Then sr.Close()
    ' Closing also unchecks Form1's download option.
    Form1.s_download.Checked = False
    Application.DoEvents()
End Sub

Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ProgressBar1.Value = 0
    BootFlag = 0
    selfile = ""
End Sub

Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
    DownloadF = 1 'Set flag for timer to begin processing file.
End Sub

Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    ' TIME DOWNLOADING / RESEND ON RESPONSE TIMEOUT
    If Timeout < 0 Then DownloadPIC()
    If Timeout > 0 Then Timeout = Timeout - 1
    ' With a send outstanding and the countdown at zero, clear the flag and byte counters before
    ' resending.
    If OutFlag = 1 And Timeout = 0 Then  'response timeout
        OutFlag = 0
        bycnt = 0
        numberOfBytesRead = 0
        SendToSensor()
        Label3.Text = "T  " & LineCount & "  " & OutBuffer1
    End If

End Sub

End Class
