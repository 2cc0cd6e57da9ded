''' <summary>
''' Form hosting a web browser control: Navigate loads the given URL, and the close button closes
''' the form.
''' </summary>
Public Class frmWebBrowser

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Public Sub Navigate(ByVal url As String)
        Me.webBrowser.Navigate(url)
    End Sub
End Class
