<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmRoles
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lstItems = New System.Windows.Forms.ListBox()
        Me.pnlButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lstItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstItems.IntegralHeight = False
        Me.lstItems.Name = "lstItems"
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Height = 36
        Me.pnlButtons.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.pnlButtons.Name = "pnlButtons"
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.Width = 90
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Name = "btnClose"
        Me.btnAdd.Text = "Добавить"
        Me.btnAdd.Width = 90
        Me.btnAdd.Name = "btnAdd"
        Me.pnlButtons.Controls.Add(Me.btnAdd)
        Me.pnlButtons.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.pnlButtons)
        Me.ClientSize = New System.Drawing.Size(360, 420)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Роли сотрудников"
        Me.Name = "frmRoles"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lstItems As System.Windows.Forms.ListBox
    Friend WithEvents pnlButtons As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
End Class
