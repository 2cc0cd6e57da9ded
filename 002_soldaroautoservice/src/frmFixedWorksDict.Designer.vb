<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFixedWorksDict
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFixedWorksDict))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPersonalPrices = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSearch = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmCode = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmDefCost = New Xceed.Grid.Column()
        Me.itmCount = New Xceed.Grid.Column()
        Me.itmFolder = New Xceed.Grid.Column()
        Me.itmMaterials = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.rowCosts = New Xceed.Grid.ValueRow()
        Me.cellValueRow1itmID = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmCode = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmName = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmDefCost = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmCount = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmFolder = New Xceed.Grid.ValueCell()
        Me.cellrowCostsColumn1 = New Xceed.Grid.ValueCell()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.treeCats = New System.Windows.Forms.TreeView()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.treeFolders = New System.Windows.Forms.TreeView()
        Me.ctxWork = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnWorkMoveTo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddActiveLink = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnWorkDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxFolders = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnWorkAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnFolderAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCatDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnFolderProp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxMaterialsCheck = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnMatNo = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMatCan = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMatMust = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rowCosts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        Me.ctxWork.SuspendLayout()
        Me.ctxFolders.SuspendLayout()
        Me.ctxMaterialsCheck.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator4, Me.btnPersonalPrices, Me.ToolStripSeparator5, Me.txtSearch, Me.btnSearch})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1377, 25)
        Me.toolPrimary.TabIndex = 0
        Me.toolPrimary.Text = "ToolStrip1"
        '
        'btnClose
        '
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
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
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnPersonalPrices
        '
        Me.btnPersonalPrices.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPersonalPrices.Name = "btnPersonalPrices"
        Me.btnPersonalPrices.Size = New System.Drawing.Size(193, 22)
        Me.btnPersonalPrices.Text = "Договора с персональной ценой"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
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
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmCode)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmDefCost)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.Columns.Add(Me.itmFolder)
        Me.grdItems.Columns.Add(Me.itmMaterials)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.rowCosts)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(0, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(862, 663)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmID.Title = "Рег. №"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 72
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmCode
        '
        Me.itmCode.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCode.Title = "Код работы"
        Me.itmCode.VisibleIndex = 2
        Me.itmCode.Width = 114
        Me.itmCode.Initialize("itmCode", GetType(String))
        '
        'itmName
        '
        Me.itmName.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmName.Title = "Наименование работы"
        Me.itmName.VisibleIndex = 3
        Me.itmName.Width = 359
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmDefCost
        '
        Me.itmDefCost.FormatSpecifier = "n"
        Me.itmDefCost.ReadOnly = False
        Me.itmDefCost.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmDefCost.Title = "Базовая"
        Me.itmDefCost.VisibleIndex = 6
        Me.itmDefCost.Width = 83
        Me.itmDefCost.Initialize("itmDefCost", GetType(Double))
        '
        'itmCount
        '
        Me.itmCount.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCount.Title = "Кол-во"
        Me.itmCount.VisibleIndex = 5
        Me.itmCount.Width = 54
        Me.itmCount.Initialize("itmCount", GetType(Double))
        '
        'itmFolder
        '
        Me.itmFolder.Title = "Категория"
        Me.itmFolder.VisibleIndex = 1
        Me.itmFolder.Initialize("itmFolder", GetType(String))
        '
        'itmMaterials
        '
        Me.itmMaterials.Title = "Материалы"
        Me.itmMaterials.VisibleIndex = 4
        Me.itmMaterials.Width = 50
        Me.itmMaterials.Initialize("itmMaterials", GetType(Boolean))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmCode")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmName")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column13.Initialize("itmDefCost")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmCount")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmFolder")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmMaterials")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column16)
        Me.ColumnManagerRow1.Height = 18
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmCode")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmName")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmDefCost")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmCount")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmFolder")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmMaterials")
        '
        'rowCosts
        '
        Me.rowCosts.Cells.Add(Me.cellValueRow1itmID)
        Me.rowCosts.Cells.Add(Me.cellValueRow1itmCode)
        Me.rowCosts.Cells.Add(Me.cellValueRow1itmName)
        Me.rowCosts.Cells.Add(Me.cellValueRow1itmDefCost)
        Me.rowCosts.Cells.Add(Me.cellValueRow1itmCount)
        Me.rowCosts.Cells.Add(Me.cellValueRow1itmFolder)
        Me.rowCosts.Cells.Add(Me.cellrowCostsColumn1)
        Me.rowCosts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rowCosts.Height = 21
        Me.rowCosts.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellValueRow1itmID
        '
        Me.cellValueRow1itmID.Initialize("itmID")
        '
        'cellValueRow1itmCode
        '
        Me.cellValueRow1itmCode.Initialize("itmCode")
        '
        'cellValueRow1itmName
        '
        Me.cellValueRow1itmName.Value = "Стоимость нормо-часа по классу автособиля"
        Me.cellValueRow1itmName.Initialize("itmName")
        '
        'cellValueRow1itmDefCost
        '
        Me.cellValueRow1itmDefCost.Initialize("itmDefCost")
        '
        'cellValueRow1itmCount
        '
        Me.cellValueRow1itmCount.Initialize("itmCount")
        '
        'cellValueRow1itmFolder
        '
        Me.cellValueRow1itmFolder.Initialize("itmFolder")
        '
        'cellrowCostsColumn1
        '
        Me.cellrowCostsColumn1.Initialize("itmMaterials")
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.treeCats)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitContainerControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1377, 663)
        Me.SplitContainerControl1.SplitterPosition = 251
        Me.SplitContainerControl1.TabIndex = 2
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'treeCats
        '
        Me.treeCats.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.treeCats.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeCats.FullRowSelect = True
        Me.treeCats.HideSelection = False
        Me.treeCats.Location = New System.Drawing.Point(0, 0)
        Me.treeCats.Name = "treeCats"
        Me.treeCats.Size = New System.Drawing.Size(251, 663)
        Me.treeCats.TabIndex = 1
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.treeFolders)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(1121, 663)
        Me.SplitContainerControl2.SplitterPosition = 254
        Me.SplitContainerControl2.TabIndex = 2
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'treeFolders
        '
        Me.treeFolders.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.treeFolders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeFolders.FullRowSelect = True
        Me.treeFolders.HideSelection = False
        Me.treeFolders.Location = New System.Drawing.Point(0, 0)
        Me.treeFolders.Name = "treeFolders"
        Me.treeFolders.Size = New System.Drawing.Size(254, 663)
        Me.treeFolders.TabIndex = 0
        '
        'ctxWork
        '
        Me.ctxWork.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnWorkMoveTo, Me.mnuAddActiveLink, Me.btnHistory, Me.ToolStripSeparator3, Me.btnWorkDelete})
        Me.ctxWork.Name = "ctxWork"
        Me.ctxWork.Size = New System.Drawing.Size(228, 120)
        '
        'btnWorkMoveTo
        '
        Me.btnWorkMoveTo.Name = "btnWorkMoveTo"
        Me.btnWorkMoveTo.Size = New System.Drawing.Size(227, 22)
        Me.btnWorkMoveTo.Text = "Переместить в категорию..."
        '
        'mnuAddActiveLink
        '
        Me.mnuAddActiveLink.Image = CType(resources.GetObject("mnuAddActiveLink.Image"), System.Drawing.Image)
        Me.mnuAddActiveLink.Name = "mnuAddActiveLink"
        Me.mnuAddActiveLink.Size = New System.Drawing.Size(227, 22)
        Me.mnuAddActiveLink.Text = "Добавить ссылку на актив..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(224, 6)
        '
        'btnWorkDelete
        '
        Me.btnWorkDelete.Image = CType(resources.GetObject("btnWorkDelete.Image"), System.Drawing.Image)
        Me.btnWorkDelete.Name = "btnWorkDelete"
        Me.btnWorkDelete.Size = New System.Drawing.Size(227, 22)
        Me.btnWorkDelete.Text = "Удалить"
        '
        'ctxFolders
        '
        Me.ctxFolders.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnWorkAdd, Me.ToolStripSeparator2, Me.btnFolderAdd, Me.btnCatDelete, Me.btnFolderProp})
        Me.ctxFolders.Name = "ctxFolders"
        Me.ctxFolders.Size = New System.Drawing.Size(189, 98)
        '
        'btnWorkAdd
        '
        Me.btnWorkAdd.Image = CType(resources.GetObject("btnWorkAdd.Image"), System.Drawing.Image)
        Me.btnWorkAdd.Name = "btnWorkAdd"
        Me.btnWorkAdd.Size = New System.Drawing.Size(188, 22)
        Me.btnWorkAdd.Text = "Добавить работу"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(185, 6)
        '
        'btnFolderAdd
        '
        Me.btnFolderAdd.Name = "btnFolderAdd"
        Me.btnFolderAdd.Size = New System.Drawing.Size(188, 22)
        Me.btnFolderAdd.Text = "Добавить категорию"
        '
        'btnCatDelete
        '
        Me.btnCatDelete.Image = CType(resources.GetObject("btnCatDelete.Image"), System.Drawing.Image)
        Me.btnCatDelete.Name = "btnCatDelete"
        Me.btnCatDelete.Size = New System.Drawing.Size(188, 22)
        Me.btnCatDelete.Text = "Удалить категорию"
        '
        'btnFolderProp
        '
        Me.btnFolderProp.Name = "btnFolderProp"
        Me.btnFolderProp.Size = New System.Drawing.Size(188, 22)
        Me.btnFolderProp.Text = "Свойства"
        '
        'ctxMaterialsCheck
        '
        Me.ctxMaterialsCheck.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnMatNo, Me.btnMatCan, Me.btnMatMust})
        Me.ctxMaterialsCheck.Name = "ctxMaterialsCheck"
        Me.ctxMaterialsCheck.Size = New System.Drawing.Size(148, 70)
        '
        'btnMatNo
        '
        Me.btnMatNo.Name = "btnMatNo"
        Me.btnMatNo.Size = New System.Drawing.Size(147, 22)
        Me.btnMatNo.Tag = "0"
        Me.btnMatNo.Text = "Запрещены"
        '
        'btnMatCan
        '
        Me.btnMatCan.Name = "btnMatCan"
        Me.btnMatCan.Size = New System.Drawing.Size(147, 22)
        Me.btnMatCan.Tag = "1"
        Me.btnMatCan.Text = "Разрешены"
        '
        'btnMatMust
        '
        Me.btnMatMust.Name = "btnMatMust"
        Me.btnMatMust.Size = New System.Drawing.Size(147, 22)
        Me.btnMatMust.Tag = "2"
        Me.btnMatMust.Text = "Обязательны"
        '
        'btnHistory
        '
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Size = New System.Drawing.Size(227, 22)
        Me.btnHistory.Text = "Заказ-наряды с работой.."
        '
        'frmFixedWorksDict
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1383, 694)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmFixedWorksDict"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Справочник фиксированных работ"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rowCosts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        Me.ctxWork.ResumeLayout(False)
        Me.ctxFolders.ResumeLayout(False)
        Me.ctxMaterialsCheck.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmCode As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmDefCost As Xceed.Grid.Column
    Friend WithEvents itmCount As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents treeCats As System.Windows.Forms.TreeView
    Friend WithEvents ctxWork As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAddActiveLink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents treeFolders As System.Windows.Forms.TreeView
    Friend WithEvents ctxFolders As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnFolderAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmFolder As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnFolderProp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnWorkMoveTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnWorkAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnWorkDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rowCosts As Xceed.Grid.ValueRow
    Friend WithEvents cellValueRow1itmID As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmCode As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmName As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmDefCost As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmCount As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmFolder As Xceed.Grid.ValueCell
    Friend WithEvents itmMaterials As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellrowCostsColumn1 As Xceed.Grid.ValueCell
    Friend WithEvents ctxMaterialsCheck As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnMatNo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMatCan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMatMust As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCatDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPersonalPrices As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnHistory As System.Windows.Forms.ToolStripMenuItem
End Class
