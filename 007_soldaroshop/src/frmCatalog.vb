''' <summary>
''' Form whose close button simply closes it.
''' </summary>
Public Class frmCatalog

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
