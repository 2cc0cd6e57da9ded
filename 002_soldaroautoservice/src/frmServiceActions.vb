' A form whose only shown behaviour is closing from its Close button.
Imports DevExpress.Utils

Public Class frmServiceActions


    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

End Class
