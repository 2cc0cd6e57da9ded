''' <summary>
''' Shows the form modally over the primary window and reports whether OK closed it.
''' </summary>
Public Class frmExternalDocumentCashReport

    Public Function Edit(ByVal ed As [ExternalDocuments]) As Boolean
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

End Class
