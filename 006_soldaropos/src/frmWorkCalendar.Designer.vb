<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWorkCalendar
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lstItems = New System.Windows.Forms.ListBox()
        Me.pnlTop = New System.Windows.Forms.FlowLayoutPanel()
        Me.calDate = New System.Windows.Forms.DateTimePicker()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lstItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstItems.IntegralHeight = False
        Me.lstItems.Name = "lstItems"
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Height = 30
        Me.pnlTop.Name = "pnlTop"
        Me.calDate.Width = 120
        Me.calDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.calDate.Name = "calDate"
        Me.btnAdd.Text = "Добавить"
        Me.btnAdd.Name = "btnAdd"
        Me.btnDelete.Text = "Удалить"
        Me.btnDelete.Name = "btnDelete"
        Me.pnlTop.Controls.Add(Me.btnDelete)
        Me.pnlTop.Controls.Add(Me.btnAdd)
        Me.pnlTop.Controls.Add(Me.calDate)
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.pnlTop)
        Me.ClientSize = New System.Drawing.Size(300, 400)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Праздничные дни"
        Me.Name = "frmWorkCalendar"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lstItems As System.Windows.Forms.ListBox
    Friend WithEvents pnlTop As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
End Class
