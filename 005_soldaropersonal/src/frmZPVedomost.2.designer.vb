Partial Class frmZPVedomost
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows
    'Для ее изменения используйте конструктор форм Windows.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmZPVedomost))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmYear = New Xceed.Grid.Column()
        Me.itmMonth = New Xceed.Grid.Column()
        Me.itmPerIn = New Xceed.Grid.Column()
        Me.itmPerOut = New Xceed.Grid.Column()
        Me.itmPerCorIn = New Xceed.Grid.Column()
        Me.itmPerCorOut = New Xceed.Grid.Column()
        Me.itmPerTotal = New Xceed.Grid.Column()
        Me.perLock = New Xceed.Grid.Column()
        Me.itmPeritog = New Xceed.Grid.Column()
        Me.itmPerAvance = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column19 = New Xceed.Grid.DataCell()
        Me.grdPoints = New Xceed.Grid.DetailGrid()
        Me.itmPoint = New Xceed.Grid.Column()
        Me.itmPntIn = New Xceed.Grid.Column()
        Me.itmPntOut = New Xceed.Grid.Column()
        Me.itmPntCorIn = New Xceed.Grid.Column()
        Me.itmPntCorOut = New Xceed.Grid.Column()
        Me.itmPntTotal = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column15 = New Xceed.Grid.DataCell()
        Me.grdManager = New Xceed.Grid.DetailGrid()
        Me.itmManager = New Xceed.Grid.Column()
        Me.itmSumIn = New Xceed.Grid.Column()
        Me.itmSumOut = New Xceed.Grid.Column()
        Me.itmCorIn = New Xceed.Grid.Column()
        Me.itmCorOut = New Xceed.Grid.Column()
        Me.itmBalance = New Xceed.Grid.Column()
        Me.itmOuted = New Xceed.Grid.Column()
        Me.itmAvance = New Xceed.Grid.Column()
        Me.itmSaldo = New Xceed.Grid.Column()
        Me.itmDolgn = New Xceed.Grid.Column()
        Me.itmOutDate = New Xceed.Grid.Column()
        Me.itmOuter = New Xceed.Grid.Column()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column18 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column19 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column110 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column111 = New Xceed.Grid.DataCell()
        Me.grdFounds = New Xceed.Grid.DetailGrid()
        Me.itmFound = New Xceed.Grid.Column()
        Me.itmIn = New Xceed.Grid.Column()
        Me.itmOut = New Xceed.Grid.Column()
        Me.dataRowTemplate4 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate4Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column12 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow4Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.grdCorrects = New Xceed.Grid.DetailGrid()
        Me.corTitle = New Xceed.Grid.Column()
        Me.corSum = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.corLock = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.corType = New Xceed.Grid.Column()
        Me.corAvance = New Xceed.Grid.Column()
        Me.dataRowTemplate5 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate5Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5Column16 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow5 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow5Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmManager = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmSumIn = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmSumOut = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmCorIn = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmCorOut = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmBalance = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmOuted = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmAvance = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmSaldo = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column11 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column12 = New Xceed.Grid.SummaryCell()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column19 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column110 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column111 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column19 = New Xceed.Grid.ColumnManagerCell()
        Me.ctxManager = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnAddCorrect = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDiscard = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOutputVia = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDropOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxCorrect = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.itmDev = New Xceed.Grid.Column()
        Me.cellColumnManagerRow3Column112 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3Column112 = New Xceed.Grid.DataCell()
        Me.cellSummaryRow1Column13 = New Xceed.Grid.SummaryCell()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdFounds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCorrects, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxManager.SuspendLayout()
        Me.ctxCorrect.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1053, 25)
        Me.toolPrimary.TabIndex = 0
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
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(81, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmYear)
        Me.grdItems.Columns.Add(Me.itmMonth)
        Me.grdItems.Columns.Add(Me.itmPerIn)
        Me.grdItems.Columns.Add(Me.itmPerOut)
        Me.grdItems.Columns.Add(Me.itmPerCorIn)
        Me.grdItems.Columns.Add(Me.itmPerCorOut)
        Me.grdItems.Columns.Add(Me.itmPerTotal)
        Me.grdItems.Columns.Add(Me.perLock)
        Me.grdItems.Columns.Add(Me.itmPeritog)
        Me.grdItems.Columns.Add(Me.itmPerAvance)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.DetailGridTemplates.Add(Me.grdPoints)
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(3, 28)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1053, 600)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmYear
        '
        Me.itmYear.HorizontalAlignment = CType(0, Xceed.Grid.HorizontalAlignment)
        Me.itmYear.Title = "Год"
        Me.itmYear.VisibleIndex = 1
        Me.itmYear.Width = 69
        Me.itmYear.Initialize("itmYear", GetType(Integer))
        '
        'itmMonth
        '
        Me.itmMonth.Title = "Месяц"
        Me.itmMonth.VisibleIndex = 2
        Me.itmMonth.Width = 115
        Me.itmMonth.Initialize("itmMonth", GetType(String))
        '
        'itmPerIn
        '
        Me.itmPerIn.FormatSpecifier = "n"
        Me.itmPerIn.Title = "Начислено"
        Me.itmPerIn.VisibleIndex = 3
        Me.itmPerIn.Width = 83
        Me.itmPerIn.Initialize("itmPerIn", GetType(Double))
        '
        'itmPerOut
        '
        Me.itmPerOut.FormatSpecifier = "n"
        Me.itmPerOut.Title = "Удержано"
        Me.itmPerOut.VisibleIndex = 4
        Me.itmPerOut.Width = 86
        Me.itmPerOut.Initialize("itmPerOut", GetType(Double))
        '
        'itmPerCorIn
        '
        Me.itmPerCorIn.FormatSpecifier = "n"
        Me.itmPerCorIn.Title = "Доначислено"
        Me.itmPerCorIn.VisibleIndex = 5
        Me.itmPerCorIn.Width = 84
        Me.itmPerCorIn.Initialize("itmPerCorIn", GetType(Double))
        '
        'itmPerCorOut
        '
        Me.itmPerCorOut.FormatSpecifier = "n"
        Me.itmPerCorOut.Title = "Доудержано"
        Me.itmPerCorOut.VisibleIndex = 6
        Me.itmPerCorOut.Width = 87
        Me.itmPerCorOut.Initialize("itmPerCorOut", GetType(Double))
        '
        'itmPerTotal
        '
        Me.itmPerTotal.FormatSpecifier = "n"
        Me.itmPerTotal.Title = "К выдаче"
        Me.itmPerTotal.VisibleIndex = 9
        Me.itmPerTotal.Initialize("itmPerTotal", GetType(Double))
        '
        'perLock
        '
        Me.perLock.CanBeGrouped = False
        Me.perLock.CanBeSorted = False
        Me.perLock.HorizontalAlignment = CType(1, Xceed.Grid.HorizontalAlignment)
        Me.perLock.Title = ""
        Me.perLock.VisibleIndex = 0
        Me.perLock.Width = 24
        Me.perLock.Initialize("perLock", GetType(System.Drawing.Image))
        '
        'itmPeritog
        '
        Me.itmPeritog.FormatSpecifier = "n"
        Me.itmPeritog.Title = "Итого"
        Me.itmPeritog.VisibleIndex = 7
        Me.itmPeritog.Initialize("itmPeritog", GetType(Double))
        '
        'itmPerAvance
        '
        Me.itmPerAvance.FormatSpecifier = "n"
        Me.itmPerAvance.Title = "Авансы"
        Me.itmPerAvance.VisibleIndex = 8
        Me.itmPerAvance.Initialize("itmPerAvance", GetType(Double))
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
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column18)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column19)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmYear")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmMonth")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column12.Initialize("itmPerIn")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column13.Initialize("itmPerOut")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column14.Initialize("itmPerCorIn")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column15.Initialize("itmPerCorOut")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column16.Initialize("itmPerTotal")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("perLock")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column18.ForeColor = System.Drawing.Color.DimGray
        Me.celldataRowTemplate1Column18.Initialize("itmPeritog")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column19.Initialize("itmPerAvance")
        '
        'grdPoints
        '
        Me.grdPoints.Collapsed = True
        Me.grdPoints.Columns.Add(Me.itmPoint)
        Me.grdPoints.Columns.Add(Me.itmPntIn)
        Me.grdPoints.Columns.Add(Me.itmPntOut)
        Me.grdPoints.Columns.Add(Me.itmPntCorIn)
        Me.grdPoints.Columns.Add(Me.itmPntCorOut)
        Me.grdPoints.Columns.Add(Me.itmPntTotal)
        Me.grdPoints.DataRowTemplate = Me.dataRowTemplate2
        Me.grdPoints.DetailGridTemplates.Add(Me.grdManager)
        Me.grdPoints.HeaderRows.Add(Me.ColumnManagerRow2)
        '
        'itmPoint
        '
        Me.itmPoint.Title = "Подразделение"
        Me.itmPoint.VisibleIndex = 0
        Me.itmPoint.Width = 167
        Me.itmPoint.Initialize("itmPoint", GetType(String))
        '
        'itmPntIn
        '
        Me.itmPntIn.FormatSpecifier = "n"
        Me.itmPntIn.Title = "Начислено"
        Me.itmPntIn.VisibleIndex = 1
        Me.itmPntIn.Initialize("itmPntIn", GetType(Double))
        '
        'itmPntOut
        '
        Me.itmPntOut.FormatSpecifier = "n"
        Me.itmPntOut.Title = "Удержано"
        Me.itmPntOut.VisibleIndex = 2
        Me.itmPntOut.Initialize("itmPntOut", GetType(Double))
        '
        'itmPntCorIn
        '
        Me.itmPntCorIn.FormatSpecifier = "n"
        Me.itmPntCorIn.Title = "Доначислено"
        Me.itmPntCorIn.VisibleIndex = 3
        Me.itmPntCorIn.Initialize("itmPntCorIn", GetType(Double))
        '
        'itmPntCorOut
        '
        Me.itmPntCorOut.FormatSpecifier = "n"
        Me.itmPntCorOut.Title = "Доудержано"
        Me.itmPntCorOut.VisibleIndex = 4
        Me.itmPntCorOut.Initialize("itmPntCorOut", GetType(Double))
        '
        'itmPntTotal
        '
        Me.itmPntTotal.FormatSpecifier = "n"
        Me.itmPntTotal.Title = "Выдано"
        Me.itmPntTotal.VisibleIndex = 5
        Me.itmPntTotal.Initialize("itmPntTotal", GetType(Double))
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
        Me.dataRowTemplate2.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("itmPoint")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("itmPntIn")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("itmPntOut")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("itmPntCorIn")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Initialize("itmPntCorOut")
        '
        'celldataRowTemplate2Column15
        '
        Me.celldataRowTemplate2Column15.Initialize("itmPntTotal")
        '
        'grdManager
        '
        Me.grdManager.Collapsed = True
        Me.grdManager.Columns.Add(Me.itmManager)
        Me.grdManager.Columns.Add(Me.itmSumIn)
        Me.grdManager.Columns.Add(Me.itmSumOut)
        Me.grdManager.Columns.Add(Me.itmCorIn)
        Me.grdManager.Columns.Add(Me.itmCorOut)
        Me.grdManager.Columns.Add(Me.itmBalance)
        Me.grdManager.Columns.Add(Me.itmOuted)
        Me.grdManager.Columns.Add(Me.itmAvance)
        Me.grdManager.Columns.Add(Me.itmSaldo)
        Me.grdManager.Columns.Add(Me.itmDolgn)
        Me.grdManager.Columns.Add(Me.itmOutDate)
        Me.grdManager.Columns.Add(Me.itmOuter)
        Me.grdManager.Columns.Add(Me.itmDev)
        Me.grdManager.DataRowTemplate = Me.dataRowTemplate3
        Me.grdManager.DetailGridTemplates.Add(Me.grdFounds)
        Me.grdManager.DetailGridTemplates.Add(Me.grdCorrects)
        Me.grdManager.FooterRows.Add(Me.SummaryRow1)
        Me.grdManager.HeaderRows.Add(Me.ColumnManagerRow3)
        '
        'itmManager
        '
        Me.itmManager.Title = "Сотрудник"
        Me.itmManager.VisibleIndex = 1
        Me.itmManager.Width = 250
        Me.itmManager.Initialize("itmManager", GetType(String))
        '
        'itmSumIn
        '
        Me.itmSumIn.FormatSpecifier = "n"
        Me.itmSumIn.Title = "Начислено"
        Me.itmSumIn.VisibleIndex = 10
        Me.itmSumIn.Width = 78
        Me.itmSumIn.Initialize("itmSumIn", GetType(Double))
        '
        'itmSumOut
        '
        Me.itmSumOut.FormatSpecifier = "n"
        Me.itmSumOut.Title = "Удержано"
        Me.itmSumOut.VisibleIndex = 11
        Me.itmSumOut.Width = 79
        Me.itmSumOut.Initialize("itmSumOut", GetType(Double))
        '
        'itmCorIn
        '
        Me.itmCorIn.FormatSpecifier = "n"
        Me.itmCorIn.Title = "Доначислено"
        Me.itmCorIn.VisibleIndex = 12
        Me.itmCorIn.Width = 76
        Me.itmCorIn.Initialize("itmCorIn", GetType(Double))
        '
        'itmCorOut
        '
        Me.itmCorOut.FormatSpecifier = "n"
        Me.itmCorOut.Title = "Доудержано"
        Me.itmCorOut.VisibleIndex = 3
        Me.itmCorOut.Width = 75
        Me.itmCorOut.Initialize("itmCorOut", GetType(Double))
        '
        'itmBalance
        '
        Me.itmBalance.FormatSpecifier = "n"
        Me.itmBalance.Title = "Итого"
        Me.itmBalance.VisibleIndex = 6
        Me.itmBalance.Width = 86
        Me.itmBalance.Initialize("itmBalance", GetType(Double))
        '
        'itmOuted
        '
        Me.itmOuted.HorizontalAlignment = CType(1, Xceed.Grid.HorizontalAlignment)
        Me.itmOuted.Title = "Выдана"
        Me.itmOuted.VisibleIndex = 0
        Me.itmOuted.Width = 21
        Me.itmOuted.Initialize("itmOuted", GetType(System.Drawing.Image))
        '
        'itmAvance
        '
        Me.itmAvance.FormatSpecifier = "n"
        Me.itmAvance.Title = "Авансы"
        Me.itmAvance.VisibleIndex = 8
        Me.itmAvance.Width = 71
        Me.itmAvance.Initialize("itmAvance", GetType(Double))
        '
        'itmSaldo
        '
        Me.itmSaldo.FormatSpecifier = "n"
        Me.itmSaldo.Title = "К выдаче"
        Me.itmSaldo.VisibleIndex = 9
        Me.itmSaldo.Initialize("itmSaldo", GetType(Double))
        '
        'itmDolgn
        '
        Me.itmDolgn.Title = "Должность"
        Me.itmDolgn.VisibleIndex = 4
        Me.itmDolgn.Width = 181
        Me.itmDolgn.Initialize("itmDolgn", GetType(String))
        '
        'itmOutDate
        '
        Me.itmOutDate.FormatSpecifier = "g"
        Me.itmOutDate.Title = "Дата выдачи"
        Me.itmOutDate.VisibleIndex = 7
        Me.itmOutDate.Width = 109
        Me.itmOutDate.Initialize("itmOutDate", GetType(Date))
        '
        'itmOuter
        '
        Me.itmOuter.Title = "Кем выдано"
        Me.itmOuter.VisibleIndex = 5
        Me.itmOuter.Width = 108
        Me.itmOuter.Initialize("itmOuter", GetType(String))
        '
        'dataRowTemplate3
        '
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column1)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column11)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column12)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column13)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column14)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column15)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column16)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column17)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column18)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column19)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column110)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column111)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column112)
        Me.dataRowTemplate3.MinHeight = 21
        Me.dataRowTemplate3.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate3Column1
        '
        Me.celldataRowTemplate3Column1.Initialize("itmManager")
        '
        'celldataRowTemplate3Column11
        '
        Me.celldataRowTemplate3Column11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate3Column11.Initialize("itmSumIn")
        '
        'celldataRowTemplate3Column12
        '
        Me.celldataRowTemplate3Column12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate3Column12.Initialize("itmSumOut")
        '
        'celldataRowTemplate3Column13
        '
        Me.celldataRowTemplate3Column13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate3Column13.Initialize("itmCorIn")
        '
        'celldataRowTemplate3Column14
        '
        Me.celldataRowTemplate3Column14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate3Column14.Initialize("itmCorOut")
        '
        'celldataRowTemplate3Column15
        '
        Me.celldataRowTemplate3Column15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate3Column15.ForeColor = System.Drawing.Color.DimGray
        Me.celldataRowTemplate3Column15.Initialize("itmBalance")
        '
        'celldataRowTemplate3Column16
        '
        Me.celldataRowTemplate3Column16.Initialize("itmOuted")
        '
        'celldataRowTemplate3Column17
        '
        Me.celldataRowTemplate3Column17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate3Column17.Initialize("itmAvance")
        '
        'celldataRowTemplate3Column18
        '
        Me.celldataRowTemplate3Column18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate3Column18.Initialize("itmSaldo")
        '
        'celldataRowTemplate3Column19
        '
        Me.celldataRowTemplate3Column19.Initialize("itmDolgn")
        '
        'celldataRowTemplate3Column110
        '
        Me.celldataRowTemplate3Column110.Initialize("itmOutDate")
        '
        'celldataRowTemplate3Column111
        '
        Me.celldataRowTemplate3Column111.Initialize("itmOuter")
        '
        'grdFounds
        '
        Me.grdFounds.Collapsed = True
        Me.grdFounds.Columns.Add(Me.itmFound)
        Me.grdFounds.Columns.Add(Me.itmIn)
        Me.grdFounds.Columns.Add(Me.itmOut)
        Me.grdFounds.DataRowTemplate = Me.dataRowTemplate4
        Me.grdFounds.HeaderRows.Add(Me.ColumnManagerRow4)
        '
        'itmFound
        '
        Me.itmFound.Title = "Статья"
        Me.itmFound.VisibleIndex = 0
        Me.itmFound.Width = 233
        Me.itmFound.Initialize("itmFound", GetType(String))
        '
        'itmIn
        '
        Me.itmIn.FormatSpecifier = "n"
        Me.itmIn.Title = "Начислено"
        Me.itmIn.VisibleIndex = 1
        Me.itmIn.Initialize("itmIn", GetType(Double))
        '
        'itmOut
        '
        Me.itmOut.FormatSpecifier = "n"
        Me.itmOut.Title = "Удержано"
        Me.itmOut.VisibleIndex = 2
        Me.itmOut.Initialize("itmOut", GetType(Double))
        '
        'dataRowTemplate4
        '
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column1)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column11)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column12)
        Me.dataRowTemplate4.MinHeight = 21
        Me.dataRowTemplate4.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate4Column1
        '
        Me.celldataRowTemplate4Column1.Initialize("itmFound")
        '
        'celldataRowTemplate4Column11
        '
        Me.celldataRowTemplate4Column11.Initialize("itmIn")
        '
        'celldataRowTemplate4Column12
        '
        Me.celldataRowTemplate4Column12.Initialize("itmOut")
        '
        'ColumnManagerRow4
        '
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column1)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column11)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column12)
        '
        'cellColumnManagerRow4Column1
        '
        Me.cellColumnManagerRow4Column1.Initialize("itmFound")
        '
        'cellColumnManagerRow4Column11
        '
        Me.cellColumnManagerRow4Column11.Initialize("itmIn")
        '
        'cellColumnManagerRow4Column12
        '
        Me.cellColumnManagerRow4Column12.Initialize("itmOut")
        '
        'grdCorrects
        '
        Me.grdCorrects.Collapsed = True
        Me.grdCorrects.Columns.Add(Me.corTitle)
        Me.grdCorrects.Columns.Add(Me.corSum)
        Me.grdCorrects.Columns.Add(Me.itmAuthor)
        Me.grdCorrects.Columns.Add(Me.corLock)
        Me.grdCorrects.Columns.Add(Me.itmDate)
        Me.grdCorrects.Columns.Add(Me.corType)
        Me.grdCorrects.Columns.Add(Me.corAvance)
        Me.grdCorrects.DataRowTemplate = Me.dataRowTemplate5
        Me.grdCorrects.HeaderRows.Add(Me.ColumnManagerRow5)
        '
        'corTitle
        '
        Me.corTitle.Title = "Комментарий"
        Me.corTitle.VisibleIndex = 5
        Me.corTitle.Width = 365
        Me.corTitle.Initialize("corTitle", GetType(String))
        '
        'corSum
        '
        Me.corSum.FormatSpecifier = "n"
        Me.corSum.Title = "Сумма"
        Me.corSum.VisibleIndex = 1
        Me.corSum.Initialize("corSum", GetType(Double))
        '
        'itmAuthor
        '
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 3
        Me.itmAuthor.Width = 134
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'corLock
        '
        Me.corLock.HorizontalAlignment = CType(1, Xceed.Grid.HorizontalAlignment)
        Me.corLock.MaxWidth = 21
        Me.corLock.MinWidth = 21
        Me.corLock.Title = ""
        Me.corLock.VisibleIndex = 0
        Me.corLock.Width = 21
        Me.corLock.Initialize("corLock", GetType(System.Drawing.Image))
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "g"
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 6
        Me.itmDate.Width = 119
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'corType
        '
        Me.corType.Title = "Тип"
        Me.corType.VisibleIndex = 4
        Me.corType.Width = 166
        Me.corType.Initialize("corType", GetType(String))
        '
        'corAvance
        '
        Me.corAvance.HorizontalAlignment = CType(1, Xceed.Grid.HorizontalAlignment)
        Me.corAvance.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.corAvance.Title = "Аванс"
        Me.corAvance.VisibleIndex = 2
        Me.corAvance.Width = 46
        Me.corAvance.Initialize("corAvance", GetType(String))
        '
        'dataRowTemplate5
        '
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Column1)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Column11)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Column12)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Column13)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Column14)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Column15)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Column16)
        Me.dataRowTemplate5.MinHeight = 21
        Me.dataRowTemplate5.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate5Column1
        '
        Me.celldataRowTemplate5Column1.Initialize("corTitle")
        '
        'celldataRowTemplate5Column11
        '
        Me.celldataRowTemplate5Column11.Initialize("corSum")
        '
        'celldataRowTemplate5Column12
        '
        Me.celldataRowTemplate5Column12.Initialize("itmAuthor")
        '
        'celldataRowTemplate5Column13
        '
        Me.celldataRowTemplate5Column13.Initialize("corLock")
        '
        'celldataRowTemplate5Column14
        '
        Me.celldataRowTemplate5Column14.Initialize("itmDate")
        '
        'celldataRowTemplate5Column15
        '
        Me.celldataRowTemplate5Column15.Initialize("corType")
        '
        'celldataRowTemplate5Column16
        '
        Me.celldataRowTemplate5Column16.Initialize("corAvance")
        '
        'ColumnManagerRow5
        '
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Column1)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Column11)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Column12)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Column13)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Column14)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Column15)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Column16)
        '
        'cellColumnManagerRow5Column1
        '
        Me.cellColumnManagerRow5Column1.Initialize("corTitle")
        '
        'cellColumnManagerRow5Column11
        '
        Me.cellColumnManagerRow5Column11.Initialize("corSum")
        '
        'cellColumnManagerRow5Column12
        '
        Me.cellColumnManagerRow5Column12.Initialize("itmAuthor")
        '
        'cellColumnManagerRow5Column13
        '
        Me.cellColumnManagerRow5Column13.Initialize("corLock")
        '
        'cellColumnManagerRow5Column14
        '
        Me.cellColumnManagerRow5Column14.Initialize("itmDate")
        '
        'cellColumnManagerRow5Column15
        '
        Me.cellColumnManagerRow5Column15.Initialize("corType")
        '
        'cellColumnManagerRow5Column16
        '
        Me.cellColumnManagerRow5Column16.Initialize("corAvance")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmManager)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmSumIn)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmSumOut)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCorIn)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCorOut)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmBalance)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmOuted)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmAvance)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmSaldo)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column11)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column12)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column13)
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'cellSummaryRow1itmManager
        '
        Me.cellSummaryRow1itmManager.Initialize("itmManager")
        '
        'cellSummaryRow1itmSumIn
        '
        Me.cellSummaryRow1itmSumIn.StatFunction = CType(4, Xceed.Grid.StatFunction)
        Me.cellSummaryRow1itmSumIn.Initialize("itmSumIn")
        '
        'cellSummaryRow1itmSumOut
        '
        Me.cellSummaryRow1itmSumOut.StatFunction = CType(4, Xceed.Grid.StatFunction)
        Me.cellSummaryRow1itmSumOut.Initialize("itmSumOut")
        '
        'cellSummaryRow1itmCorIn
        '
        Me.cellSummaryRow1itmCorIn.StatFunction = CType(4, Xceed.Grid.StatFunction)
        Me.cellSummaryRow1itmCorIn.Initialize("itmCorIn")
        '
        'cellSummaryRow1itmCorOut
        '
        Me.cellSummaryRow1itmCorOut.StatFunction = CType(4, Xceed.Grid.StatFunction)
        Me.cellSummaryRow1itmCorOut.Initialize("itmCorOut")
        '
        'cellSummaryRow1itmBalance
        '
        Me.cellSummaryRow1itmBalance.StatFunction = CType(4, Xceed.Grid.StatFunction)
        Me.cellSummaryRow1itmBalance.Initialize("itmBalance")
        '
        'cellSummaryRow1itmOuted
        '
        Me.cellSummaryRow1itmOuted.Initialize("itmOuted")
        '
        'cellSummaryRow1itmAvance
        '
        Me.cellSummaryRow1itmAvance.StatFunction = CType(4, Xceed.Grid.StatFunction)
        Me.cellSummaryRow1itmAvance.Initialize("itmAvance")
        '
        'cellSummaryRow1itmSaldo
        '
        Me.cellSummaryRow1itmSaldo.StatFunction = CType(4, Xceed.Grid.StatFunction)
        Me.cellSummaryRow1itmSaldo.Initialize("itmSaldo")
        '
        'cellSummaryRow1Column1
        '
        Me.cellSummaryRow1Column1.Initialize("itmDolgn")
        '
        'cellSummaryRow1Column11
        '
        Me.cellSummaryRow1Column11.Initialize("itmOutDate")
        '
        'cellSummaryRow1Column12
        '
        Me.cellSummaryRow1Column12.Initialize("itmOuter")
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column1)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column11)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column12)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column13)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column14)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column15)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column16)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column17)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column18)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column19)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column110)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column111)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column112)
        '
        'cellColumnManagerRow3Column1
        '
        Me.cellColumnManagerRow3Column1.Initialize("itmManager")
        '
        'cellColumnManagerRow3Column11
        '
        Me.cellColumnManagerRow3Column11.Initialize("itmSumIn")
        '
        'cellColumnManagerRow3Column12
        '
        Me.cellColumnManagerRow3Column12.Initialize("itmSumOut")
        '
        'cellColumnManagerRow3Column13
        '
        Me.cellColumnManagerRow3Column13.Initialize("itmCorIn")
        '
        'cellColumnManagerRow3Column14
        '
        Me.cellColumnManagerRow3Column14.Initialize("itmCorOut")
        '
        'cellColumnManagerRow3Column15
        '
        Me.cellColumnManagerRow3Column15.Initialize("itmBalance")
        '
        'cellColumnManagerRow3Column16
        '
        Me.cellColumnManagerRow3Column16.Initialize("itmOuted")
        '
        'cellColumnManagerRow3Column17
        '
        Me.cellColumnManagerRow3Column17.Initialize("itmAvance")
        '
        'cellColumnManagerRow3Column18
        '
        Me.cellColumnManagerRow3Column18.Initialize("itmSaldo")
        '
        'cellColumnManagerRow3Column19
        '
        Me.cellColumnManagerRow3Column19.Initialize("itmDolgn")
        '
        'cellColumnManagerRow3Column110
        '
        Me.cellColumnManagerRow3Column110.Initialize("itmOutDate")
        '
        'cellColumnManagerRow3Column111
        '
        Me.cellColumnManagerRow3Column111.Initialize("itmOuter")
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
        Me.cellColumnManagerRow2Column1.Initialize("itmPoint")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("itmPntIn")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("itmPntOut")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("itmPntCorIn")
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("itmPntCorOut")
        '
        'cellColumnManagerRow2Column15
        '
        Me.cellColumnManagerRow2Column15.Initialize("itmPntTotal")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column17)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column18)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column19)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmYear")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmMonth")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmPerIn")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmPerOut")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmPerCorIn")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmPerCorOut")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmPerTotal")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("perLock")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmPeritog")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmPerAvance")
        '
        'ctxManager
        '
        Me.ctxManager.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddCorrect, Me.btnDiscard, Me.ToolStripSeparator2, Me.mnuOutputVia, Me.btnDropOutput})
        Me.ctxManager.Name = "ctxManager"
        Me.ctxManager.Size = New System.Drawing.Size(222, 98)
        '
        'btnAddCorrect
        '
        Me.btnAddCorrect.Image = CType(resources.GetObject("btnAddCorrect.Image"), System.Drawing.Image)
        Me.btnAddCorrect.Name = "btnAddCorrect"
        Me.btnAddCorrect.Size = New System.Drawing.Size(221, 22)
        Me.btnAddCorrect.Text = "Добавить корректировку..."
        '
        'btnDiscard
        '
        Me.btnDiscard.Name = "btnDiscard"
        Me.btnDiscard.Size = New System.Drawing.Size(221, 22)
        Me.btnDiscard.Text = "Отменить начисления"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(218, 6)
        '
        'mnuOutputVia
        '
        Me.mnuOutputVia.Name = "mnuOutputVia"
        Me.mnuOutputVia.Size = New System.Drawing.Size(221, 22)
        Me.mnuOutputVia.Text = "Выдать из фонда:"
        '
        'btnDropOutput
        '
        Me.btnDropOutput.Name = "btnDropOutput"
        Me.btnDropOutput.Size = New System.Drawing.Size(221, 22)
        Me.btnDropOutput.Text = "Убрать пометку о выдаче"
        '
        'ctxCorrect
        '
        Me.ctxCorrect.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDelete})
        Me.ctxCorrect.Name = "ctxCorrect"
        Me.ctxCorrect.Size = New System.Drawing.Size(205, 26)
        '
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(204, 22)
        Me.btnDelete.Text = "Удалить корректировку"
        '
        'itmDev
        '
        Me.itmDev.Title = "Отдел"
        Me.itmDev.VisibleIndex = 2
        Me.itmDev.Initialize("itmDev", GetType(String))
        '
        'cellColumnManagerRow3Column112
        '
        Me.cellColumnManagerRow3Column112.Initialize("itmDev")
        '
        'celldataRowTemplate3Column112
        '
        Me.celldataRowTemplate3Column112.Initialize("itmDev")
        '
        'cellSummaryRow1Column13
        '
        Me.cellSummaryRow1Column13.Initialize("itmDev")
        '
        'frmZPVedomost
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1059, 631)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmZPVedomost"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Ведомость по заработной плате"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPoints, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdFounds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCorrects, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxManager.ResumeLayout(False)
        Me.ctxCorrect.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
