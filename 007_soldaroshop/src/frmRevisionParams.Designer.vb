<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmRevisionParams
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.ctrlParams = New soldaro.shop.ctrlRevisionParams()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ctrlParams.Location = New System.Drawing.Point(6, 6)
        Me.ctrlParams.Size = New System.Drawing.Size(598, 477)
        Me.btnOK.Location = New System.Drawing.Point(428, 490)
        Me.btnOK.Size = New System.Drawing.Size(85, 25)
        Me.btnOK.Text = "OK"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(519, 490)
        Me.btnCancel.Size = New System.Drawing.Size(85, 25)
        Me.btnCancel.Text = "Отмена"
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(610, 522)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ctrlParams, Me.btnOK, Me.btnCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Параметры инвентаризации"
    End Sub
    Friend WithEvents ctrlParams As soldaro.shop.ctrlRevisionParams
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
