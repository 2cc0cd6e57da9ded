Imports taa.ui

Public Class ctrlQuickImageSnap
    ''' <summary>
    ''' Item id; SetItem only loads a thumbnail when this is positive, so zero or negative leaves
    ''' the picture empty.
    ''' </summary>
    Private c_id As Integer

    Public Sub SetItem(ByVal id As Integer)
        c_id = id
        If c_id > 0 Then
            picImage.ImageLocation = String.Format("http://snap.example/act/snaps/{0}_thumb.jpg", c_id)
        End If
    End Sub
    ''' <summary>
    ''' Clicking the picture toggles the checkbox, so Selected reports the same state whichever of
    ''' the two was clicked.
    ''' </summary>
    Private Sub picImage_Click(sender As Object, e As EventArgs) Handles picImage.Click
        chkItem.Checked = Not chkItem.Checked
    End Sub
    Public ReadOnly Property ID As Integer
        Get
            Return c_id
        End Get
    End Property
    Public ReadOnly Property Selected As Boolean
        Get
            Return chkItem.Checked
        End Get
    End Property
    ''' <summary>
    ''' Downloads the full-size image for the current id, not the thumbnail, to the chosen path;
    ''' download errors are shown to the user instead of propagating.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If dlgSave.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Using w As New System.Net.WebClient
            Try
                w.DownloadFile(String.Format("http://snap.example/act/snaps/{0}.jpg", c_id), dlgSave.FileName)
            Catch ex As Exception
                UI.Error(ex.Message, Nothing)
            End Try
            End Using
        End If
    End Sub
End Class
