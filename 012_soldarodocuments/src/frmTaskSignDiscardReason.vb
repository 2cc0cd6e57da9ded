''' <summary>Asks why the document is refused; OK only with a reason.</summary>
Public Class frmTaskSignDiscardReason
    Private Sub txtMemo_TextChanged(sender As Object, e As EventArgs) Handles txtMemo.TextChanged
        btnOK.Enabled = txtMemo.Text.Trim() <> ""
    End Sub
End Class
