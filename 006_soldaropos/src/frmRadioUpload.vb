' Uploads a file for an ad group to a web endpoint and shows progress in a modal dialog.
' UploadFile starts the async upload, then blocks in ShowDialog. The completion handler closes the
' dialog: OK after reloading the group, or Cancel after showing the error.
Imports System.Net
Imports taa.ui

Public Class frmRadioUpload
    Private c_cont As RadiosGroupAds
    Private c_file As String

    Private WithEvents c_wc As New WebClient

    Private Sub c_wc_UploadProgressChanged(sender As Object, e As UploadProgressChangedEventArgs) Handles c_wc.UploadProgressChanged
        ' The upload percentage drives the bar directly.
        ProgressBar1.Value = e.ProgressPercentage
    End Sub

    Private Sub c_wc_UploadFileCompleted(sender As Object, e As UploadFileCompletedEventArgs) Handles c_wc.UploadFileCompleted
        If e.Error IsNot Nothing Then
            UI.Error(e.Error)
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Else

            Dim txt = System.Text.Encoding.UTF8.GetString(e.Result)

            ' The group is reloaded before closing, so the caller sees it refreshed when
            ' UploadFile returns true.
            c_cont.Reload()
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        End If
    End Sub

    Public Function UploadFile(file As String, cont As RadiosGroupAds) As Boolean
        c_cont = cont
        c_file = file
        ' The query string carries the lowercase group GUID and the current login.
        c_wc.UploadFileAsync(New Uri(WebHosts.Map("http://corp.example/services/radio/publish.php?id=") & c_cont.GUID.ToString.ToLower & "&uid=" & Session.CurrentLogin.Login), file)

        Return Me.ShowDialog(PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

End Class
