<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorksCatalogsDic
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


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWorksCatalogsDic))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnImport = New System.Windows.Forms.ToolStripButton()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.grdCats = New Xceed.Grid.GridControl()
        Me.catID = New Xceed.Grid.Column()
        Me.catTitle = New Xceed.Grid.Column()
        Me.catModel = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.treeCats = New System.Windows.Forms.TreeView()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmCode = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmCount = New Xceed.Grid.Column()
        Me.itmTime = New Xceed.Grid.Column()
        Me.itmWorkType = New Xceed.Grid.Column()
        Me.itmDetail = New Xceed.Grid.Column()
        Me.itmID = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.ctxCat = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnCatDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCatCompare = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxGroups = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnGroupAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDelFilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCatProps = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.txtCatSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnCatSearch = New System.Windows.Forms.ToolStripButton()
        Me.toolPrimary.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.grdCats, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxCat.SuspendLayout()
        Me.ctxGroups.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnImport})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1289, 25)
        Me.toolPrimary.TabIndex = 0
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
        'btnImport
        '
        Me.btnImport.Image = CType(resources.GetObject("btnImport.Image"), System.Drawing.Image)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(146, 22)
        Me.btnImport.Text = "Импорт справочника"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.grdCats)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.ToolStrip1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitContainerControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1289, 540)
        Me.SplitContainerControl1.SplitterPosition = 337
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'grdCats
        '
        Me.grdCats.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdCats.Columns.Add(Me.catID)
        Me.grdCats.Columns.Add(Me.catTitle)
        Me.grdCats.Columns.Add(Me.catModel)
        Me.grdCats.DataRowTemplate = Me.dataRowTemplate2
        Me.grdCats.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdCats.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdCats.GridLineColor = System.Drawing.Color.LightGray
        Me.grdCats.Location = New System.Drawing.Point(0, 25)
        Me.grdCats.Name = "grdCats"
        Me.grdCats.ReadOnly = True
        Me.grdCats.RowSelectorPane.Visible = False
        Me.grdCats.Size = New System.Drawing.Size(337, 515)
        Me.grdCats.TabIndex = 0
        Me.grdCats.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'catID
        '
        Me.catID.Title = "Рег. №"
        Me.catID.VisibleIndex = 0
        Me.catID.Width = 46
        Me.catID.Initialize("catID", GetType(Integer))
        '
        'catTitle
        '
        Me.catTitle.Title = "Наименование"
        Me.catTitle.VisibleIndex = 1
        Me.catTitle.Width = 184
        Me.catTitle.Initialize("catTitle", GetType(String))
        '
        'catModel
        '
        Me.catModel.Title = "Код"
        Me.catModel.VisibleIndex = 2
        Me.catModel.Width = 80
        Me.catModel.Initialize("catModel", GetType(String))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("catID")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("catTitle")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("catModel")
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column12)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("catID")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("catTitle")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("catModel")
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.treeCats)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(940, 540)
        Me.SplitContainerControl2.SplitterPosition = 239
        Me.SplitContainerControl2.TabIndex = 4
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'treeCats
        '
        Me.treeCats.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.treeCats.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeCats.Location = New System.Drawing.Point(0, 0)
        Me.treeCats.Name = "treeCats"
        Me.treeCats.Size = New System.Drawing.Size(239, 540)
        Me.treeCats.TabIndex = 4
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmCode)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.Columns.Add(Me.itmTime)
        Me.grdItems.Columns.Add(Me.itmWorkType)
        Me.grdItems.Columns.Add(Me.itmDetail)
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(0, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(689, 540)
        Me.grdItems.TabIndex = 3
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmCode
        '
        Me.itmCode.Title = "Код"
        Me.itmCode.VisibleIndex = 1
        Me.itmCode.Width = 139
        Me.itmCode.Initialize("itmCode", GetType(String))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование работы"
        Me.itmName.VisibleIndex = 4
        Me.itmName.Width = 381
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmCount
        '
        Me.itmCount.Title = "Кол-во"
        Me.itmCount.VisibleIndex = 6
        Me.itmCount.Width = 71
        Me.itmCount.Initialize("itmCount", GetType(Double))
        '
        'itmTime
        '
        Me.itmTime.Title = "Норма"
        Me.itmTime.VisibleIndex = 5
        Me.itmTime.Width = 69
        Me.itmTime.Initialize("itmTime", GetType(Double))
        '
        'itmWorkType
        '
        Me.itmWorkType.Title = "Категория работы"
        Me.itmWorkType.VisibleIndex = 2
        Me.itmWorkType.Width = 114
        Me.itmWorkType.Initialize("itmWorkType", GetType(String))
        '
        'itmDetail
        '
        Me.itmDetail.Title = "Узел"
        Me.itmDetail.VisibleIndex = 3
        Me.itmDetail.Initialize("itmDetail", GetType(String))
        '
        'itmID
        '
        Me.itmID.Title = "Рег. №"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 70
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.AutoHeightMode = Xceed.Grid.AutoHeightMode.Dynamic
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column18)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmCode")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmName")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmCount")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column15.Initialize("itmTime")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmWorkType")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmDetail")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmID")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column16)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column17)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column18)
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmCode")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmName")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmCount")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmTime")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmWorkType")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmDetail")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmID")
        '
        'ctxCat
        '
        Me.ctxCat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCatDelete, Me.btnCatCompare})
        Me.ctxCat.Name = "ctxCat"
        Me.ctxCat.Size = New System.Drawing.Size(190, 48)
        '
        'btnCatDelete
        '
        Me.btnCatDelete.Image = CType(resources.GetObject("btnCatDelete.Image"), System.Drawing.Image)
        Me.btnCatDelete.Name = "btnCatDelete"
        Me.btnCatDelete.Size = New System.Drawing.Size(189, 22)
        Me.btnCatDelete.Text = "Удалить каталог"
        '
        'btnCatCompare
        '
        Me.btnCatCompare.Name = "btnCatCompare"
        Me.btnCatCompare.Size = New System.Drawing.Size(189, 22)
        Me.btnCatCompare.Text = "Сравнить каталог с..."
        '
        'ctxGroups
        '
        Me.ctxGroups.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnGroupAdd, Me.btnDelFilter, Me.ToolStripSeparator4, Me.btnCatProps})
        Me.ctxGroups.Name = "ContextMenuStrip1"
        Me.ctxGroups.Size = New System.Drawing.Size(168, 76)
        '
        'btnGroupAdd
        '
        Me.btnGroupAdd.Name = "btnGroupAdd"
        Me.btnGroupAdd.Size = New System.Drawing.Size(167, 22)
        Me.btnGroupAdd.Text = "Добавить группу"
        '
        'btnDelFilter
        '
        Me.btnDelFilter.Image = CType(resources.GetObject("btnDelFilter.Image"), System.Drawing.Image)
        Me.btnDelFilter.Name = "btnDelFilter"
        Me.btnDelFilter.Size = New System.Drawing.Size(167, 22)
        Me.btnDelFilter.Text = "Удалить"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(164, 6)
        '
        'btnCatProps
        '
        Me.btnCatProps.Name = "btnCatProps"
        Me.btnCatProps.Size = New System.Drawing.Size(167, 22)
        Me.btnCatProps.Text = "Изменить.."
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCatSearch, Me.btnCatSearch})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(337, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'txtCatSearch
        '
        Me.txtCatSearch.Name = "txtCatSearch"
        Me.txtCatSearch.Size = New System.Drawing.Size(200, 25)
        '
        'btnCatSearch
        '
        Me.btnCatSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCatSearch.Image = CType(resources.GetObject("btnCatSearch.Image"), System.Drawing.Image)
        Me.btnCatSearch.Name = "btnCatSearch"
        Me.btnCatSearch.Size = New System.Drawing.Size(23, 22)
        Me.btnCatSearch.Text = "Поиск"
        '
        'frmWorksCatalogsDic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1295, 571)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Name = "frmWorksCatalogsDic"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Справочник работ"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.grdCats, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxCat.ResumeLayout(False)
        Me.ctxGroups.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmCode As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmCount As Xceed.Grid.Column
    Friend WithEvents itmTime As Xceed.Grid.Column
    Friend WithEvents itmWorkType As Xceed.Grid.Column
    Friend WithEvents itmDetail As Xceed.Grid.Column
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents grdCats As Xceed.Grid.GridControl
    Friend WithEvents catID As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents catTitle As Xceed.Grid.Column
    Friend WithEvents catModel As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ctxCat As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnCatDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnImport As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCatCompare As ToolStripMenuItem
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents treeCats As TreeView
    Friend WithEvents ctxGroups As ContextMenuStrip
    Friend WithEvents btnGroupAdd As ToolStripMenuItem
    Friend WithEvents btnDelFilter As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents btnCatProps As ToolStripMenuItem
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents txtCatSearch As ToolStripTextBox
    Friend WithEvents btnCatSearch As ToolStripButton
End Class
