<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWMSCars
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.toolMain = New System.Windows.Forms.ToolStrip() With {.Name = "toolMain"}
        Me.btnAdd = New System.Windows.Forms.ToolStripButton("Добавить") With {.Name = "btnAdd"}
        Me.btnEdit = New System.Windows.Forms.ToolStripButton("Изменить") With {.Name = "btnEdit"}
        Me.btnSelect = New System.Windows.Forms.ToolStripButton("Выбрать") With {.Name = "btnSelect"}
        Me.btnClose = New System.Windows.Forms.ToolStripButton("Закрыть") With {.Name = "btnClose"}
        Me.lstItems = New System.Windows.Forms.ListView() With {.Name = "lstItems"}
        Me.toolMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAdd, Me.btnEdit, Me.btnSelect, Me.btnClose})
        Me.lstItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstItems.View = System.Windows.Forms.View.Details
        Me.lstItems.FullRowSelect = True
        Me.lstItems.MultiSelect = False
        Me.lstItems.Columns.Add("Транспорт", 220)
        Me.lstItems.Columns.Add("GPS", 100)
        Me.lstItems.Columns.Add("Водитель", 200)
        Me.lstItems.Columns.Add("Активен", 70)
        Me.ClientSize = New System.Drawing.Size(620, 400)
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.toolMain)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Транспорт"
    End Sub

    Friend WithEvents toolMain As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSelect As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lstItems As System.Windows.Forms.ListView
End Class
