<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmRole
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.pnlButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Text = "Наименование"
        Me.Label1.Location = New System.Drawing.Point(10, 14)
        Me.Label1.AutoSize = True
        Me.Label1.Name = "Label1"
        Me.txtTitle.Location = New System.Drawing.Point(110, 10)
        Me.txtTitle.Width = 255
        Me.txtTitle.Name = "txtTitle"
        Me.Label2.Text = "Описание"
        Me.Label2.Location = New System.Drawing.Point(10, 46)
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.txtDescription.Location = New System.Drawing.Point(110, 42)
        Me.txtDescription.Width = 255
        Me.txtDescription.Name = "txtDescription"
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
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.Label1)
        Me.ClientSize = New System.Drawing.Size(380, 150)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Роль"
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.Name = "frmRole"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents pnlButtons As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
