''' <summary>
''' Shows a document as a modal dialog over the primary window: Open stores the document, returns
''' True only on an OK result, and disposes the form whatever happens.
''' </summary>
Public Class frmDocumentPersonalEnterPrikaz
    Private c_doc As soldaro.documents.ext.Documents

    Friend Function Open(ByVal doc As soldaro.documents.ext.Documents) As Boolean
        c_doc = doc
        LoadInfo()
        Try
            Return ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK
        Finally
            Dispose()
        End Try
    End Function

    Private Sub LoadInfo()

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing a modal form without a DialogResult makes Open return False.
        Me.Close()
    End Sub

    Private Sub btnSigned_Click(sender As Object, e As EventArgs) Handles btnSigned.Click


    End Sub
End Class
