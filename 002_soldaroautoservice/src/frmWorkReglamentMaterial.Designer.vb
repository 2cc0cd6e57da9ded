<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWorkReglamentMaterial
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.chkOptional = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblTitle.SetBounds(12, 12, 110, 16)
        Me.lblTitle.Text = "Наименование:"
        Me.txtTitle.SetBounds(130, 9, 262, 22)
        Me.txtTitle.MaxLength = 250
        Me.chkOptional.SetBounds(130, 38, 262, 20)
        Me.chkOptional.Text = "Необязательный материал"
        Me.btnOK.SetBounds(236, 72, 75, 25)
        Me.btnOK.Text = "OK"
        Me.btnCancel.SetBounds(317, 72, 75, 25)
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.txtTitle, Me.chkOptional, Me.btnOK, Me.btnCancel})
        Me.ClientSize = New System.Drawing.Size(404, 110)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Материал регламента"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents chkOptional As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
