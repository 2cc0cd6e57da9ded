<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmShedule
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.CtrlShedule1 = New ctrlShedule()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.CtrlShedule1.SetBounds(12, 9, 420, 260)
        Me.btnOK.SetBounds(276, 277, 75, 25)
        Me.btnOK.Text = "OK"
        Me.btnCancel.SetBounds(357, 277, 75, 25)
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.CtrlShedule1, Me.btnOK, Me.btnCancel})
        Me.ClientSize = New System.Drawing.Size(444, 310)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Планирование приемки и выдачи"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
    End Sub
    Friend WithEvents CtrlShedule1 As ctrlShedule
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
