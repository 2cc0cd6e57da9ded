<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVacansies
  Inherits System.Windows.Forms.Form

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
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVacansies))
    Me.toolPrimary = New System.Windows.Forms.ToolStrip()
    Me.btnClose = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
    Me.btnSearch = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
    Me.chkActive = New System.Windows.Forms.ToolStripButton()
    Me.grdItems = New Xceed.Grid.GridControl()
    Me.itmCode = New Xceed.Grid.Column()
    Me.itmPoint = New Xceed.Grid.Column()
    Me.itmTitle = New Xceed.Grid.Column()
    Me.itmPublication = New Xceed.Grid.Column()
    Me.itmAuthor = New Xceed.Grid.Column()
    Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
    Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
    Me.detailGridTemplate1 = New Xceed.Grid.DetailGrid()
    Me.canName = New Xceed.Grid.Column()
    Me.canPhone = New Xceed.Grid.Column()
    Me.canRateProf = New Xceed.Grid.Column()
    Me.canComm = New Xceed.Grid.Column()
    Me.canRate = New Xceed.Grid.Column()
    Me.canComment = New Xceed.Grid.Column()
    Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
    Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate2Column13 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate2Column14 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate2Column15 = New Xceed.Grid.DataCell()
    Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
    Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow2Column13 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow2Column14 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow2Column15 = New Xceed.Grid.ColumnManagerCell()
    Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
    Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
    Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
    Me.ctxItem = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.btnAddPret = New System.Windows.Forms.ToolStripMenuItem()
    Me.btnDelete = New System.Windows.Forms.ToolStripButton()
    Me.toolPrimary.SuspendLayout()
    CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.ctxItem.SuspendLayout()
    Me.SuspendLayout()
    '
    'toolPrimary
    '
    Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.btnDelete, Me.ToolStripSeparator2, Me.txtSearch, Me.btnSearch, Me.ToolStripSeparator3, Me.chkActive})
    Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
    Me.toolPrimary.Name = "toolPrimary"
    Me.toolPrimary.Size = New System.Drawing.Size(1043, 25)
    Me.toolPrimary.TabIndex = 0
    Me.toolPrimary.Text = "ToolStrip1"
    '
    'btnClose
    '
    Me.btnClose.Name = "btnClose"
    Me.btnClose.Size = New System.Drawing.Size(57, 22)
    Me.btnClose.Text = "Закрыть"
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
    Me.btnRefresh.Text = "ToolStripButton1"
    '
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
    '
    'txtSearch
    '
    Me.txtSearch.Name = "txtSearch"
    Me.txtSearch.Size = New System.Drawing.Size(200, 25)
    '
    'btnSearch
    '
    Me.btnSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
    Me.btnSearch.Name = "btnSearch"
    Me.btnSearch.Size = New System.Drawing.Size(23, 22)
    Me.btnSearch.Text = "Поиск"
    '
    'ToolStripSeparator3
    '
    Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
    Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
    '
    'chkActive
    '
    Me.chkActive.Checked = True
    Me.chkActive.CheckOnClick = True
    Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkActive.Name = "chkActive"
    Me.chkActive.Size = New System.Drawing.Size(130, 22)
    Me.chkActive.Text = "Только действующие"
    '
    'grdItems
    '
    Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.grdItems.Columns.Add(Me.itmCode)
    Me.grdItems.Columns.Add(Me.itmPoint)
    Me.grdItems.Columns.Add(Me.itmTitle)
    Me.grdItems.Columns.Add(Me.itmPublication)
    Me.grdItems.Columns.Add(Me.itmAuthor)
    Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
    Me.grdItems.DetailGridTemplates.Add(Me.detailGridTemplate1)
    Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
    Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
    Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
    Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
    Me.grdItems.HideSelection = True
    Me.grdItems.Location = New System.Drawing.Point(3, 28)
    Me.grdItems.Name = "grdItems"
    Me.grdItems.ReadOnly = True
    Me.grdItems.RowSelectorPane.Visible = False
    Me.grdItems.Size = New System.Drawing.Size(1043, 620)
    Me.grdItems.TabIndex = 1
    Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
    '
    'itmCode
    '
    Me.itmCode.Title = "Рег. №"
    Me.itmCode.VisibleIndex = 0
    Me.itmCode.Width = 55
    Me.itmCode.Initialize("itmCode", GetType(Integer))
    '
    'itmPoint
    '
    Me.itmPoint.Title = "Подразделение"
    Me.itmPoint.VisibleIndex = 1
    Me.itmPoint.Initialize("itmPoint", GetType(String))
    '
    'itmTitle
    '
    Me.itmTitle.Title = "Вакансия"
    Me.itmTitle.VisibleIndex = 2
    Me.itmTitle.Width = 292
    Me.itmTitle.Initialize("itmTitle", GetType(String))
    '
    'itmPublication
    '
    Me.itmPublication.Title = "Активна"
    Me.itmPublication.VisibleIndex = 3
    Me.itmPublication.Width = 52
    Me.itmPublication.Initialize("itmPublication", GetType(String))
    '
    'itmAuthor
    '
    Me.itmAuthor.Title = "Автор"
    Me.itmAuthor.VisibleIndex = 4
    Me.itmAuthor.Width = 114
    Me.itmAuthor.Initialize("itmAuthor", GetType(String))
    '
    'dataRowTemplate1
    '
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
    Me.dataRowTemplate1.MinHeight = 21
    Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
    '
    'celldataRowTemplate1Column1
    '
    Me.celldataRowTemplate1Column1.Initialize("itmCode")
    '
    'celldataRowTemplate1Column11
    '
    Me.celldataRowTemplate1Column11.Initialize("itmPoint")
    '
    'celldataRowTemplate1Column12
    '
    Me.celldataRowTemplate1Column12.Initialize("itmTitle")
    '
    'celldataRowTemplate1Column14
    '
    Me.celldataRowTemplate1Column14.Initialize("itmPublication")
    '
    'celldataRowTemplate1Column15
    '
    Me.celldataRowTemplate1Column15.Initialize("itmAuthor")
    '
    'detailGridTemplate1
    '
    Me.detailGridTemplate1.Collapsed = True
    Me.detailGridTemplate1.Columns.Add(Me.canName)
    Me.detailGridTemplate1.Columns.Add(Me.canPhone)
    Me.detailGridTemplate1.Columns.Add(Me.canRateProf)
    Me.detailGridTemplate1.Columns.Add(Me.canComm)
    Me.detailGridTemplate1.Columns.Add(Me.canRate)
    Me.detailGridTemplate1.Columns.Add(Me.canComment)
    Me.detailGridTemplate1.DataRowTemplate = Me.dataRowTemplate2
    Me.detailGridTemplate1.HeaderRows.Add(Me.ColumnManagerRow2)
    '
    'canName
    '
    Me.canName.Title = "Имя кандидата"
    Me.canName.VisibleIndex = 0
    Me.canName.Width = 295
    Me.canName.Initialize("canName", GetType(String))
    '
    'canPhone
    '
    Me.canPhone.Title = "Телефон"
    Me.canPhone.VisibleIndex = 1
    Me.canPhone.Initialize("canPhone", GetType(String))
    '
    'canRateProf
    '
    Me.canRateProf.Title = "Профессионализм"
    Me.canRateProf.VisibleIndex = 2
    Me.canRateProf.Initialize("canRateProf", GetType(Integer))
    '
    'canComm
    '
    Me.canComm.Title = "Коммуникабельность"
    Me.canComm.VisibleIndex = 3
    Me.canComm.Initialize("canComm", GetType(Integer))
    '
    'canRate
    '
    Me.canRate.Title = "Общая оценка"
    Me.canRate.VisibleIndex = 4
    Me.canRate.Initialize("canRate", GetType(Integer))
    '
    'canComment
    '
    Me.canComment.Title = "Комментарий"
    Me.canComment.VisibleIndex = 5
    Me.canComment.Width = 295
    Me.canComment.Initialize("canComment", GetType(String))
    '
    'dataRowTemplate2
    '
    Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
    Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
    Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
    Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column13)
    Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column14)
    Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column15)
    Me.dataRowTemplate2.MinHeight = 21
    Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
    '
    'celldataRowTemplate2Column1
    '
    Me.celldataRowTemplate2Column1.Initialize("canName")
    '
    'celldataRowTemplate2Column11
    '
    Me.celldataRowTemplate2Column11.Initialize("canPhone")
    '
    'celldataRowTemplate2Column12
    '
    Me.celldataRowTemplate2Column12.Initialize("canRateProf")
    '
    'celldataRowTemplate2Column13
    '
    Me.celldataRowTemplate2Column13.Initialize("canComm")
    '
    'celldataRowTemplate2Column14
    '
    Me.celldataRowTemplate2Column14.Initialize("canRate")
    '
    'celldataRowTemplate2Column15
    '
    Me.celldataRowTemplate2Column15.Initialize("canComment")
    '
    'ColumnManagerRow2
    '
    Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
    Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
    Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column12)
    Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column13)
    Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column14)
    Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column15)
    '
    'cellColumnManagerRow2Column1
    '
    Me.cellColumnManagerRow2Column1.Initialize("canName")
    '
    'cellColumnManagerRow2Column11
    '
    Me.cellColumnManagerRow2Column11.Initialize("canPhone")
    '
    'cellColumnManagerRow2Column12
    '
    Me.cellColumnManagerRow2Column12.Initialize("canRateProf")
    '
    'cellColumnManagerRow2Column13
    '
    Me.cellColumnManagerRow2Column13.Initialize("canComm")
    '
    'cellColumnManagerRow2Column14
    '
    Me.cellColumnManagerRow2Column14.Initialize("canRate")
    '
    'cellColumnManagerRow2Column15
    '
    Me.cellColumnManagerRow2Column15.Initialize("canComment")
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
    '
    'cellColumnManagerRow1Column1
    '
    Me.cellColumnManagerRow1Column1.Initialize("itmCode")
    '
    'cellColumnManagerRow1Column11
    '
    Me.cellColumnManagerRow1Column11.Initialize("itmPoint")
    '
    'cellColumnManagerRow1Column12
    '
    Me.cellColumnManagerRow1Column12.Initialize("itmTitle")
    '
    'cellColumnManagerRow1Column14
    '
    Me.cellColumnManagerRow1Column14.Initialize("itmPublication")
    '
    'cellColumnManagerRow1Column15
    '
    Me.cellColumnManagerRow1Column15.Initialize("itmAuthor")
    '
    'ctxItem
    '
    Me.ctxItem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddPret})
    Me.ctxItem.Name = "ctxItem"
    Me.ctxItem.Size = New System.Drawing.Size(207, 26)
    '
    'btnAddPret
    '
    Me.btnAddPret.Image = CType(resources.GetObject("btnAddPret.Image"), System.Drawing.Image)
    Me.btnAddPret.Name = "btnAddPret"
    Me.btnAddPret.Size = New System.Drawing.Size(206, 22)
    Me.btnAddPret.Text = "Добавить пертендента..."
    '
    'btnDelete
    '
    Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
    Me.btnDelete.Name = "btnDelete"
    Me.btnDelete.Size = New System.Drawing.Size(71, 22)
    Me.btnDelete.Text = "Удалить"
    '
    'frmVacansies
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1049, 651)
    Me.Controls.Add(Me.grdItems)
    Me.Controls.Add(Me.toolPrimary)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.Name = "frmVacansies"
    Me.Padding = New System.Windows.Forms.Padding(3)
    Me.Text = "Вакансии"
    Me.toolPrimary.ResumeLayout(False)
    Me.toolPrimary.PerformLayout()
    CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ctxItem.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
  Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents grdItems As Xceed.Grid.GridControl
  Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
  Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
  Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
  Friend WithEvents itmCode As Xceed.Grid.Column
  Friend WithEvents itmPoint As Xceed.Grid.Column
  Friend WithEvents itmTitle As Xceed.Grid.Column
  Friend WithEvents itmPublication As Xceed.Grid.Column
  Friend WithEvents itmAuthor As Xceed.Grid.Column
  Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
  Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents detailGridTemplate1 As Xceed.Grid.DetailGrid
  Friend WithEvents canName As Xceed.Grid.Column
  Friend WithEvents canPhone As Xceed.Grid.Column
  Friend WithEvents canRateProf As Xceed.Grid.Column
  Friend WithEvents canComm As Xceed.Grid.Column
  Friend WithEvents canRate As Xceed.Grid.Column
  Friend WithEvents canComment As Xceed.Grid.Column
  Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
  Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate2Column13 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate2Column14 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate2Column15 As Xceed.Grid.DataCell
  Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
  Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow2Column13 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow2Column14 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow2Column15 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents txtSearch As System.Windows.Forms.ToolStripTextBox
  Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
  Friend WithEvents ctxItem As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents btnAddPret As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents chkActive As System.Windows.Forms.ToolStripButton
  Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
End Class
