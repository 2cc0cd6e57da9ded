<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWorkReglamentTOSelect
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lstTO = New System.Windows.Forms.ListBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lstTO.SetBounds(12, 12, 360, 240)
        Me.btnOK.SetBounds(216, 262, 75, 25)
        Me.btnOK.Text = "OK"
        Me.btnCancel.SetBounds(297, 262, 75, 25)
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstTO, Me.btnOK, Me.btnCancel})
        Me.ClientSize = New System.Drawing.Size(384, 300)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Выбор ТО"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
    End Sub
    Friend WithEvents lstTO As System.Windows.Forms.ListBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
