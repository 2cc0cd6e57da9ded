<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmModelSelect
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.ctrlModel = New soldaro.pos.ModelSelect()
        Me.pnlButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.ctrlModel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlModel.Name = "ctrlModel"
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Height = 36
        Me.pnlButtons.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.pnlButtons.Name = "pnlButtons"
        Me.btnOK.Text = "OK"
        Me.btnOK.Width = 90
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Name = "btnOK"
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.Width = 90
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.ctrlModel)
        Me.ClientSize = New System.Drawing.Size(560, 240)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Выбор модели автомобиля"
        Me.CancelButton = Me.btnCancel
        Me.Name = "frmModelSelect"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents ctrlModel As soldaro.pos.ModelSelect
    Friend WithEvents pnlButtons As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
