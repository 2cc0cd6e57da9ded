<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmNaryadEntryDiscardReason
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lblReason = New System.Windows.Forms.Label()
        Me.txtReason = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblReason.SetBounds(12, 9, 360, 16)
        Me.lblReason.Text = "Причина аннулирования:"
        Me.txtReason.SetBounds(12, 28, 360, 80)
        Me.txtReason.Multiline = True
        Me.txtReason.MaxLength = 500
        Me.btnOK.SetBounds(216, 118, 75, 25)
        Me.btnOK.Text = "OK"
        Me.btnCancel.SetBounds(297, 118, 75, 25)
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblReason, Me.txtReason, Me.btnOK, Me.btnCancel})
        Me.ClientSize = New System.Drawing.Size(384, 155)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Аннулирование"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
    End Sub
    Friend WithEvents lblReason As System.Windows.Forms.Label
    Friend WithEvents txtReason As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
