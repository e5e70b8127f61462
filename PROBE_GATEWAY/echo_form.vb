''' <summary>
''' Echo chart window. Form1 shows it (Echo Chart button) and PeakWidth() (Module1.UploadDownload) writes the
''' peak widths into MSChart4 rows 1 to 10, column 1.
''' </summary>
Public Class echo_form

    ''' <summary>
    ''' Load runs inside echo_form.Show(), before PeakWidth() writes rows 1 to 10.
    ''' </summary>
    Private Sub echo_form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MSChart4.RowCount = 10
    End Sub

End Class
