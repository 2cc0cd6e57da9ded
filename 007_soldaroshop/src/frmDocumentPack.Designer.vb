<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentPack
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocumentPack))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
        Me.itmNumber = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmCreated = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.itmOuted = New Xceed.Grid.Column()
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
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.tapDocuments = New DevExpress.XtraTab.XtraTabPage()
        Me.tapOrders = New DevExpress.XtraTab.XtraTabPage()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdOrders = New Xceed.Grid.GridControl()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.ordID = New Xceed.Grid.Column()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.ordDate = New Xceed.Grid.Column()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.ordType = New Xceed.Grid.Column()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.ordGoods = New Xceed.Grid.Column()
        Me.cellColumnManagerRow2Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Column13 = New Xceed.Grid.DataCell()
        Me.ordWorks = New Xceed.Grid.Column()
        Me.cellColumnManagerRow2Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Column14 = New Xceed.Grid.DataCell()
        Me.ordNalog = New Xceed.Grid.Column()
        Me.cellColumnManagerRow2Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Column15 = New Xceed.Grid.DataCell()
        Me.ordDevision = New Xceed.Grid.Column()
        Me.cellColumnManagerRow2Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Column16 = New Xceed.Grid.DataCell()
        Me.ordOtd = New Xceed.Grid.Column()
        Me.cellColumnManagerRow2Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Column17 = New Xceed.Grid.DataCell()
        Me.ordCompleted = New Xceed.Grid.Column()
        Me.cellColumnManagerRow2Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Column18 = New Xceed.Grid.DataCell()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1ordID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1ordDate = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1ordType = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1ordGoods = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1ordWorks = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1ordNalog = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1ordDevision = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1ordOtd = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1ordCompleted = New Xceed.Grid.SummaryCell()
        Me.btnAccept = New System.Windows.Forms.ToolStripButton()
        Me.btnUnAccept = New System.Windows.Forms.ToolStripButton()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tapDocuments.SuspendLayout()
        Me.tapOrders.SuspendLayout()
        CType(Me.grdOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnAccept, Me.btnUnAccept})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(804, 25)
        Me.toolPrimary.TabIndex = 0
        Me.toolPrimary.Text = "ToolStrip1"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmNumber)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.itmCreated)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.Columns.Add(Me.itmOuted)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(3, 3)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(792, 358)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.Title = "Рег. №"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 59
        Me.itmID.Initialize("itmID", GetType(System.Int32))
        '
        'itmType
        '
        Me.itmType.Title = "Тип"
        Me.itmType.VisibleIndex = 1
        Me.itmType.Width = 150
        Me.itmType.Initialize("itmType", GetType(System.String))
        '
        'itmNumber
        '
        Me.itmNumber.Title = "Номер"
        Me.itmNumber.VisibleIndex = 2
        Me.itmNumber.Initialize("itmNumber", GetType(System.String))
        '
        'itmDate
        '
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 3
        Me.itmDate.Width = 84
        Me.itmDate.Initialize("itmDate", GetType(System.DateTime))
        '
        'itmCreated
        '
        Me.itmCreated.Title = "Создан"
        Me.itmCreated.VisibleIndex = 5
        Me.itmCreated.Width = 98
        Me.itmCreated.Initialize("itmCreated", GetType(System.DateTime))
        '
        'itmAuthor
        '
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 6
        Me.itmAuthor.Initialize("itmAuthor", GetType(System.String))
        '
        'itmOuted
        '
        Me.itmOuted.Title = "Выдан"
        Me.itmOuted.VisibleIndex = 4
        Me.itmOuted.Initialize("itmOuted", GetType(System.DateTime))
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
        Me.celldataRowTemplate1Column1.ForeColor = System.Drawing.Color.Gray
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmType")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmNumber")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmDate")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmCreated")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmOuted")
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
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmType")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmNumber")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmDate")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmCreated")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmOuted")
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(3, 28)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tapDocuments
        Me.XtraTabControl1.Size = New System.Drawing.Size(804, 392)
        Me.XtraTabControl1.TabIndex = 3
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapDocuments, Me.tapOrders})
        '
        'tapDocuments
        '
        Me.tapDocuments.Controls.Add(Me.grdItems)
        Me.tapDocuments.Name = "tapDocuments"
        Me.tapDocuments.Padding = New System.Windows.Forms.Padding(3)
        Me.tapDocuments.Size = New System.Drawing.Size(798, 364)
        Me.tapDocuments.Text = "Документы"
        '
        'tapOrders
        '
        Me.tapOrders.Controls.Add(Me.grdOrders)
        Me.tapOrders.Name = "tapOrders"
        Me.tapOrders.Padding = New System.Windows.Forms.Padding(3)
        Me.tapOrders.Size = New System.Drawing.Size(798, 364)
        Me.tapOrders.Text = "Реализации"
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
        'grdOrders
        '
        Me.grdOrders.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdOrders.Columns.Add(Me.ordID)
        Me.grdOrders.Columns.Add(Me.ordDate)
        Me.grdOrders.Columns.Add(Me.ordType)
        Me.grdOrders.Columns.Add(Me.ordGoods)
        Me.grdOrders.Columns.Add(Me.ordWorks)
        Me.grdOrders.Columns.Add(Me.ordNalog)
        Me.grdOrders.Columns.Add(Me.ordDevision)
        Me.grdOrders.Columns.Add(Me.ordOtd)
        Me.grdOrders.Columns.Add(Me.ordCompleted)
        Me.grdOrders.DataRowTemplate = Me.dataRowTemplate2
        Me.grdOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdOrders.FixedFooterRows.Add(Me.SummaryRow1)
        Me.grdOrders.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.grdOrders.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdOrders.GridLineColor = System.Drawing.Color.LightGray
        Me.grdOrders.Location = New System.Drawing.Point(3, 3)
        Me.grdOrders.Name = "grdOrders"
        Me.grdOrders.ReadOnly = True
        Me.grdOrders.RowSelectorPane.Visible = False
        Me.grdOrders.Size = New System.Drawing.Size(792, 358)
        Me.grdOrders.TabIndex = 0
        Me.grdOrders.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'GroupByRow2
        '
        Me.GroupByRow2.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column12)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column13)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column14)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column15)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column16)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column17)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column18)
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column13)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column14)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column15)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column16)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column17)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column18)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'ordID
        '
        Me.ordID.FormatSpecifier = "###-##0"
        Me.ordID.Title = "Номер"
        Me.ordID.VisibleIndex = 0
        Me.ordID.Width = 58
        Me.ordID.Initialize("ordID", GetType(System.Int32))
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("ordID")
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("ordID")
        '
        'ordDate
        '
        Me.ordDate.Title = "Дата"
        Me.ordDate.VisibleIndex = 1
        Me.ordDate.Width = 73
        Me.ordDate.Initialize("ordDate", GetType(System.DateTime))
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("ordDate")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("ordDate")
        '
        'ordType
        '
        Me.ordType.Title = "Тип"
        Me.ordType.VisibleIndex = 2
        Me.ordType.Initialize("ordType", GetType(System.String))
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("ordType")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("ordType")
        '
        'ordGoods
        '
        Me.ordGoods.FormatSpecifier = "n"
        Me.ordGoods.Title = "Товары"
        Me.ordGoods.VisibleIndex = 3
        Me.ordGoods.Width = 86
        Me.ordGoods.Initialize("ordGoods", GetType(System.Double))
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("ordGoods")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("ordGoods")
        '
        'ordWorks
        '
        Me.ordWorks.FormatSpecifier = "n"
        Me.ordWorks.Title = "Работы"
        Me.ordWorks.VisibleIndex = 4
        Me.ordWorks.Width = 87
        Me.ordWorks.Initialize("ordWorks", GetType(System.Double))
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("ordWorks")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Initialize("ordWorks")
        '
        'ordNalog
        '
        Me.ordNalog.FormatSpecifier = "n"
        Me.ordNalog.Title = "НДС"
        Me.ordNalog.VisibleIndex = 5
        Me.ordNalog.Width = 76
        Me.ordNalog.Initialize("ordNalog", GetType(System.Double))
        '
        'cellColumnManagerRow2Column15
        '
        Me.cellColumnManagerRow2Column15.Initialize("ordNalog")
        '
        'celldataRowTemplate2Column15
        '
        Me.celldataRowTemplate2Column15.Initialize("ordNalog")
        '
        'ordDevision
        '
        Me.ordDevision.Title = "Подразделение"
        Me.ordDevision.VisibleIndex = 6
        Me.ordDevision.Initialize("ordDevision", GetType(System.String))
        '
        'cellColumnManagerRow2Column16
        '
        Me.cellColumnManagerRow2Column16.Initialize("ordDevision")
        '
        'celldataRowTemplate2Column16
        '
        Me.celldataRowTemplate2Column16.Initialize("ordDevision")
        '
        'ordOtd
        '
        Me.ordOtd.Title = "Отдел"
        Me.ordOtd.VisibleIndex = 7
        Me.ordOtd.Width = 87
        Me.ordOtd.Initialize("ordOtd", GetType(System.String))
        '
        'cellColumnManagerRow2Column17
        '
        Me.cellColumnManagerRow2Column17.Initialize("ordOtd")
        '
        'celldataRowTemplate2Column17
        '
        Me.celldataRowTemplate2Column17.Initialize("ordOtd")
        '
        'ordCompleted
        '
        Me.ordCompleted.FormatSpecifier = "g"
        Me.ordCompleted.Title = "Проведен"
        Me.ordCompleted.VisibleIndex = 8
        Me.ordCompleted.Initialize("ordCompleted", GetType(System.DateTime))
        '
        'cellColumnManagerRow2Column18
        '
        Me.cellColumnManagerRow2Column18.Initialize("ordCompleted")
        '
        'celldataRowTemplate2Column18
        '
        Me.celldataRowTemplate2Column18.Initialize("ordCompleted")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeSelected = True
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1ordID)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1ordDate)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1ordType)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1ordGoods)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1ordWorks)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1ordNalog)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1ordDevision)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1ordOtd)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1ordCompleted)
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1ordID
        '
        Me.cellSummaryRow1ordID.Initialize("ordID")
        '
        'cellSummaryRow1ordDate
        '
        Me.cellSummaryRow1ordDate.Initialize("ordDate")
        '
        'cellSummaryRow1ordType
        '
        Me.cellSummaryRow1ordType.Initialize("ordType")
        '
        'cellSummaryRow1ordGoods
        '
        Me.cellSummaryRow1ordGoods.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1ordGoods.Initialize("ordGoods")
        '
        'cellSummaryRow1ordWorks
        '
        Me.cellSummaryRow1ordWorks.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1ordWorks.Initialize("ordWorks")
        '
        'cellSummaryRow1ordNalog
        '
        Me.cellSummaryRow1ordNalog.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1ordNalog.Initialize("ordNalog")
        '
        'cellSummaryRow1ordDevision
        '
        Me.cellSummaryRow1ordDevision.Initialize("ordDevision")
        '
        'cellSummaryRow1ordOtd
        '
        Me.cellSummaryRow1ordOtd.Initialize("ordOtd")
        '
        'cellSummaryRow1ordCompleted
        '
        Me.cellSummaryRow1ordCompleted.Initialize("ordCompleted")
        '
        'btnAccept
        '
        Me.btnAccept.Image = CType(resources.GetObject("btnAccept.Image"), System.Drawing.Image)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(80, 22)
        Me.btnAccept.Text = "Провести"
        '
        'btnUnAccept
        '
        Me.btnUnAccept.Image = CType(resources.GetObject("btnUnAccept.Image"), System.Drawing.Image)
        Me.btnUnAccept.Name = "btnUnAccept"
        Me.btnUnAccept.Size = New System.Drawing.Size(136, 22)
        Me.btnUnAccept.Text = "Снять с проведения"
        '
        'frmDocumentPack
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(810, 423)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDocumentPack"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Пакет документов"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tapDocuments.ResumeLayout(False)
        Me.tapOrders.ResumeLayout(False)
        CType(Me.grdOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As ToolStrip
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmNumber As Xceed.Grid.Column
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents itmCreated As Xceed.Grid.Column
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents itmOuted As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnClose As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapDocuments As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapOrders As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents grdOrders As Xceed.Grid.GridControl
    Friend WithEvents ordID As Xceed.Grid.Column
    Friend WithEvents ordDate As Xceed.Grid.Column
    Friend WithEvents ordType As Xceed.Grid.Column
    Friend WithEvents ordGoods As Xceed.Grid.Column
    Friend WithEvents ordWorks As Xceed.Grid.Column
    Friend WithEvents ordNalog As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column15 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ordDevision As Xceed.Grid.Column
    Friend WithEvents ordOtd As Xceed.Grid.Column
    Friend WithEvents ordCompleted As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column16 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column17 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1ordID As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1ordDate As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1ordType As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1ordGoods As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1ordWorks As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1ordNalog As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1ordDevision As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1ordOtd As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1ordCompleted As Xceed.Grid.SummaryCell
    Friend WithEvents btnAccept As ToolStripButton
    Friend WithEvents btnUnAccept As ToolStripButton
End Class
