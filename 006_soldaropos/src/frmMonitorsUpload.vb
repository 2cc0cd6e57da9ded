Imports System.Net

''' <summary>Uploads a monitor content file to the content server and waits for it with a progress bar.</summary>
Public Class frmMonitorsUpload
    Private c_cont As MonitorsGroupAds
    Private WithEvents c_wc As New WebClient

    ''' <summary>
    ''' The upload starts asynchronously before the modal dialog opens; the dialog stays up until
    ''' UploadFileCompleted sets its result.
    ''' </summary>
    Public Function UploadFile(file As String, cont As MonitorsGroupAds) As Boolean
        c_cont = cont
        ' The target address carries the content group's GUID in lower case and the current login,
        ' passed through WebHosts.Map.
        c_wc.UploadFileAsync(New Uri(WebHosts.Map("http://content.example/services/pos-monitor/publish.php?id=" & cont.GUID.ToString.ToLower & "&uid=" & Program.Session.CurrentLogin.Login)), file)
        Return ShowDialog(Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub c_wc_UploadProgressChanged(sender As Object, e As UploadProgressChangedEventArgs) Handles c_wc.UploadProgressChanged
        ProgressBar1.Value = e.ProgressPercentage
    End Sub

    Private Sub c_wc_UploadFileCompleted(sender As Object, e As UploadFileCompletedEventArgs) Handles c_wc.UploadFileCompleted
        ' A failed upload shows its error and sets Cancel, so UploadFile returns False.
        If e.Error IsNot Nothing Then
            UI.Error(e.Error, Nothing)
            DialogResult = DialogResult.Cancel
        Else
            DialogResult = DialogResult.OK
        End If
        Close()
    End Sub
End Class
