<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlNaryadRequest
  Inherits System.Windows.Forms.UserControl

  'Форма переопределяет dispose для очистки списка компонентов.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Является обязательной для конструктора форм Windows Forms
  Private components As System.ComponentModel.IContainer

  'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
  'Для ее изменения используйте конструктор форм Windows Form.  
  'Не изменяйте ее в редакторе исходного кода.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlNaryadRequest))
    Me.toolPrimary = New System.Windows.Forms.ToolStrip()
    Me.btnAdd = New System.Windows.Forms.ToolStripButton()
    Me.btnDelete = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
    Me.grdItems = New Xceed.Grid.GridControl()
    Me.itmRegistred = New Xceed.Grid.Column()
    Me.itmAuthor = New Xceed.Grid.Column()
    Me.itmMemo = New Xceed.Grid.Column()
    Me.itmMaster = New Xceed.Grid.Column()
    Me.itmFeedback = New Xceed.Grid.Column()
    Me.itmFedDate = New Xceed.Grid.Column()
    Me.itmLocked = New Xceed.Grid.Column()
    Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
    Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
    Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
    Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
    Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
    Me.toolPrimary.SuspendLayout()
    CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'toolPrimary
    '
    Me.toolPrimary.Enabled = False
    Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAdd, Me.btnDelete, Me.ToolStripSeparator1, Me.btnRefresh})
    Me.toolPrimary.Location = New System.Drawing.Point(0, 0)
    Me.toolPrimary.Name = "toolPrimary"
    Me.toolPrimary.Size = New System.Drawing.Size(999, 25)
    Me.toolPrimary.TabIndex = 0
    Me.toolPrimary.Text = "ToolStrip1"
    '
    'btnAdd
    '
    Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
    Me.btnAdd.Name = "btnAdd"
    Me.btnAdd.Size = New System.Drawing.Size(117, 22)
    Me.btnAdd.Text = "Добавить заявку"
    '
    'btnDelete
    '
    Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
    Me.btnDelete.Name = "btnDelete"
    Me.btnDelete.Size = New System.Drawing.Size(23, 22)
    Me.btnDelete.Text = "Удалить задачу"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
    '
    'btnRefresh
    '
    Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
    Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnRefresh.Name = "btnRefresh"
    Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
    Me.btnRefresh.Text = "Обновить"
    '
    'grdItems
    '
    Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.grdItems.Columns.Add(Me.itmRegistred)
    Me.grdItems.Columns.Add(Me.itmAuthor)
    Me.grdItems.Columns.Add(Me.itmMemo)
    Me.grdItems.Columns.Add(Me.itmMaster)
    Me.grdItems.Columns.Add(Me.itmFeedback)
    Me.grdItems.Columns.Add(Me.itmFedDate)
    Me.grdItems.Columns.Add(Me.itmLocked)
    Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
    Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
    Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
    Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
    Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
    Me.grdItems.HideSelection = True
    Me.grdItems.Location = New System.Drawing.Point(0, 25)
    Me.grdItems.Name = "grdItems"
    Me.grdItems.ReadOnly = True
    Me.grdItems.RowSelectorPane.Visible = False
    Me.grdItems.Size = New System.Drawing.Size(999, 609)
    Me.grdItems.TabIndex = 1
    Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
    '
    'itmRegistred
    '
    Me.itmRegistred.FormatSpecifier = "g"
    Me.itmRegistred.Title = "Зарегистрировано"
    Me.itmRegistred.VisibleIndex = 0
    Me.itmRegistred.Width = 105
    Me.itmRegistred.Initialize("itmRegistred", GetType(Date))
    '
    'itmAuthor
    '
    Me.itmAuthor.Title = "Автор"
    Me.itmAuthor.VisibleIndex = 1
    Me.itmAuthor.Initialize("itmAuthor", GetType(String))
    '
    'itmMemo
    '
    Me.itmMemo.Title = "Заявка"
    Me.itmMemo.VisibleIndex = 3
    Me.itmMemo.Width = 324
    Me.itmMemo.Initialize("itmMemo", GetType(String))
    '
    'itmMaster
    '
    Me.itmMaster.Title = "Ответственный"
    Me.itmMaster.VisibleIndex = 4
    Me.itmMaster.Initialize("itmMaster", GetType(String))
    '
    'itmFeedback
    '
    Me.itmFeedback.Title = "Отзыв"
    Me.itmFeedback.VisibleIndex = 5
    Me.itmFeedback.Width = 232
    Me.itmFeedback.Initialize("itmFeedback", GetType(String))
    '
    'itmFedDate
    '
    Me.itmFedDate.FormatSpecifier = "g"
    Me.itmFedDate.Title = "Дата отзыва"
    Me.itmFedDate.VisibleIndex = 6
    Me.itmFedDate.Initialize("itmFedDate", GetType(Date))
    '
    'itmLocked
    '
    Me.itmLocked.Title = "Блокировка"
    Me.itmLocked.VisibleIndex = 2
    Me.itmLocked.Width = 21
    Me.itmLocked.WordWrap = False
    Me.itmLocked.Initialize("itmLocked", GetType(System.Drawing.Image))
    '
    'dataRowTemplate1
    '
    Me.dataRowTemplate1.AutoHeightMode = Xceed.Grid.AutoHeightMode.Dynamic
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
    Me.dataRowTemplate1.MinHeight = 21
    Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
    '
    'celldataRowTemplate1Column1
    '
    Me.celldataRowTemplate1Column1.Initialize("itmRegistred")
    '
    'celldataRowTemplate1Column11
    '
    Me.celldataRowTemplate1Column11.Initialize("itmAuthor")
    '
    'celldataRowTemplate1Column12
    '
    Me.celldataRowTemplate1Column12.Initialize("itmMemo")
    '
    'celldataRowTemplate1Column14
    '
    Me.celldataRowTemplate1Column14.Initialize("itmMaster")
    '
    'celldataRowTemplate1Column15
    '
    Me.celldataRowTemplate1Column15.Initialize("itmFeedback")
    '
    'celldataRowTemplate1Column13
    '
    Me.celldataRowTemplate1Column13.Initialize("itmFedDate")
    '
    'celldataRowTemplate1Column16
    '
    Me.celldataRowTemplate1Column16.Initialize("itmLocked")
    '
    'GroupByRow1
    '
    Me.GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю"
    '
    'ColumnManagerRow1
    '
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column16)
    '
    'cellColumnManagerRow1Column1
    '
    Me.cellColumnManagerRow1Column1.Initialize("itmRegistred")
    '
    'cellColumnManagerRow1Column11
    '
    Me.cellColumnManagerRow1Column11.Initialize("itmAuthor")
    '
    'cellColumnManagerRow1Column12
    '
    Me.cellColumnManagerRow1Column12.Initialize("itmMemo")
    '
    'cellColumnManagerRow1Column14
    '
    Me.cellColumnManagerRow1Column14.Initialize("itmMaster")
    '
    'cellColumnManagerRow1Column15
    '
    Me.cellColumnManagerRow1Column15.Initialize("itmFeedback")
    '
    'cellColumnManagerRow1Column13
    '
    Me.cellColumnManagerRow1Column13.Initialize("itmFedDate")
    '
    'cellColumnManagerRow1Column16
    '
    Me.cellColumnManagerRow1Column16.Initialize("itmLocked")
    '
    'ctrlNaryadRequest
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.grdItems)
    Me.Controls.Add(Me.toolPrimary)
    Me.Name = "ctrlNaryadRequest"
    Me.Size = New System.Drawing.Size(999, 634)
    Me.toolPrimary.ResumeLayout(False)
    Me.toolPrimary.PerformLayout()
    CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

  Friend WithEvents toolPrimary As ToolStrip
  Friend WithEvents grdItems As Xceed.Grid.GridControl
  Friend WithEvents itmRegistred As Xceed.Grid.Column
  Friend WithEvents itmAuthor As Xceed.Grid.Column
  Friend WithEvents itmMemo As Xceed.Grid.Column
  Friend WithEvents itmMaster As Xceed.Grid.Column
  Friend WithEvents itmFeedback As Xceed.Grid.Column
  Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
  Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
  Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
  Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
  Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents btnDelete As ToolStripButton
  Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
  Friend WithEvents btnRefresh As ToolStripButton
  Friend WithEvents itmFedDate As Xceed.Grid.Column
  Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
  Friend WithEvents btnAdd As ToolStripButton
  Friend WithEvents itmLocked As Xceed.Grid.Column
  Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
  Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
End Class
