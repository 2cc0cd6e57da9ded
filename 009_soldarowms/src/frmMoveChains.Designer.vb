<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMoveChains
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.toolMain = New System.Windows.Forms.ToolStrip() With {.Name = "toolMain"}
        Me.btnAdd = New System.Windows.Forms.ToolStripButton("Добавить") With {.Name = "btnAdd"}
        Me.btnEdit = New System.Windows.Forms.ToolStripButton("Изменить") With {.Name = "btnEdit"}
        Me.btnDelete = New System.Windows.Forms.ToolStripButton("Удалить") With {.Name = "btnDelete"}
        Me.btnTest = New System.Windows.Forms.ToolStripButton("Проверка маршрута") With {.Name = "btnTest"}
        Me.btnClose = New System.Windows.Forms.ToolStripButton("Закрыть") With {.Name = "btnClose"}
        Me.lstItems = New System.Windows.Forms.ListView() With {.Name = "lstItems"}
        Me.toolMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAdd, Me.btnEdit, Me.btnDelete, Me.btnTest, Me.btnClose})
        Me.lstItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstItems.View = System.Windows.Forms.View.Details
        Me.lstItems.FullRowSelect = True
        Me.lstItems.Columns.Add("Очередь", 140)
        Me.lstItems.Columns.Add("Откуда", 220)
        Me.lstItems.Columns.Add("Куда", 220)
        Me.lstItems.Columns.Add("Через", 220)
        Me.lstItems.Columns.Add("Дней", 60)
        Me.lstItems.Columns.Add("До", 90)
        Me.ClientSize = New System.Drawing.Size(960, 480)
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.toolMain)
        Me.Text = "Сценарии движения"
    End Sub

    Friend WithEvents toolMain As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnTest As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lstItems As System.Windows.Forms.ListView
End Class
