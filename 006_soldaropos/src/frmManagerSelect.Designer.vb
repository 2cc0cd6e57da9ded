<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmManagerSelect
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lstItems = New System.Windows.Forms.ListBox()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.pnlButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lstItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstItems.IntegralHeight = False
        Me.lstItems.Name = "lstItems"
        Me.txtSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtSearch.Name = "txtSearch"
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
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.pnlButtons)
        Me.ClientSize = New System.Drawing.Size(360, 420)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Выбор сотрудника"
        Me.CancelButton = Me.btnCancel
        Me.Name = "frmManagerSelect"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lstItems As System.Windows.Forms.ListBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents pnlButtons As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
