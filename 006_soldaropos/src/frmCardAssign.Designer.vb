<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCardAssign
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.pnlButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Text = "Телефон клиента"
        Me.Label1.Location = New System.Drawing.Point(10, 14)
        Me.Label1.AutoSize = True
        Me.Label1.Name = "Label1"
        Me.txtPhone.Location = New System.Drawing.Point(120, 10)
        Me.txtPhone.Width = 195
        Me.txtPhone.Name = "txtPhone"
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Height = 36
        Me.pnlButtons.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.pnlButtons.Name = "pnlButtons"
        Me.btnOK.Text = "OK"
        Me.btnOK.Width = 90
        Me.btnOK.Name = "btnOK"
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.Width = 90
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.Label1)
        Me.ClientSize = New System.Drawing.Size(330, 90)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Бонусная карта клиента"
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.Name = "frmCardAssign"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents pnlButtons As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
