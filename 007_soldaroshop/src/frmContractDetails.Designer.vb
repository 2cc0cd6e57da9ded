<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContractDetails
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContractDetails))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.bntRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPrintAct = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnActFull = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCreate = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSearch = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmPayDate = New Xceed.Grid.Column()
        Me.itmCreated = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.itmIn = New Xceed.Grid.Column()
        Me.itmOut = New Xceed.Grid.Column()
        Me.itmBalance = New Xceed.Grid.Column()
        Me.itmDescription = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmManual = New Xceed.Grid.Column()
        Me.itmOfficial = New Xceed.Grid.Column()
        Me.itmInternal = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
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
        Me.celldataRowTemplate1Column110 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column111 = New Xceed.Grid.DataCell()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmPayDate = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmCreated = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmAuthor = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmIn = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmOut = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmBalance = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDescription = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDate = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmManual = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmOfficial = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmInternal = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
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
        Me.cellColumnManagerRow1Column110 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column111 = New Xceed.Grid.ColumnManagerCell()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.calEnd = New System.Windows.Forms.DateTimePicker()
        Me.calBegin = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.CtrlQuickSaleImages1 = New soldaro.tasks.ext.ctrlQuickSaleImages()
        Me.itmID = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column112 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column112 = New Xceed.Grid.DataCell()
        Me.cellSummaryRow1Column11 = New Xceed.Grid.SummaryCell()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.bntRefresh, Me.ToolStripSeparator2, Me.btnPrintAct, Me.ToolStripSeparator3, Me.btnCreate, Me.btnDelete, Me.ToolStripSeparator4, Me.txtSearch, Me.btnSearch})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1343, 25)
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
        'bntRefresh
        '
        Me.bntRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bntRefresh.Image = CType(resources.GetObject("bntRefresh.Image"), System.Drawing.Image)
        Me.bntRefresh.Name = "bntRefresh"
        Me.bntRefresh.Size = New System.Drawing.Size(23, 22)
        Me.bntRefresh.Text = "Обновить"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnPrintAct
        '
        Me.btnPrintAct.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnActFull})
        Me.btnPrintAct.Image = CType(resources.GetObject("btnPrintAct.Image"), System.Drawing.Image)
        Me.btnPrintAct.Name = "btnPrintAct"
        Me.btnPrintAct.Size = New System.Drawing.Size(75, 22)
        Me.btnPrintAct.Text = "Печать"
        Me.btnPrintAct.ToolTipText = "Печать движений по договору"
        '
        'btnActFull
        '
        Me.btnActFull.Name = "btnActFull"
        Me.btnActFull.Size = New System.Drawing.Size(240, 22)
        Me.btnActFull.Text = "Реестр движений по договору"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnCreate
        '
        Me.btnCreate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCreate.Image = CType(resources.GetObject("btnCreate.Image"), System.Drawing.Image)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(23, 22)
        Me.btnCreate.Text = "Добавить"
        Me.btnCreate.ToolTipText = "Добавить новую корректировочную запись"
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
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
        Me.grdItems.Columns.Add(Me.itmPayDate)
        Me.grdItems.Columns.Add(Me.itmCreated)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.Columns.Add(Me.itmIn)
        Me.grdItems.Columns.Add(Me.itmOut)
        Me.grdItems.Columns.Add(Me.itmBalance)
        Me.grdItems.Columns.Add(Me.itmDescription)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.itmManual)
        Me.grdItems.Columns.Add(Me.itmOfficial)
        Me.grdItems.Columns.Add(Me.itmInternal)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedFooterRows.Add(Me.SummaryRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(0, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1109, 575)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmPayDate
        '
        Me.itmPayDate.FormatSpecifier = "d"
        Me.itmPayDate.Title = "Дата оплаты"
        Me.itmPayDate.VisibleIndex = 5
        Me.itmPayDate.Width = 80
        Me.itmPayDate.Initialize("itmPayDate", GetType(Date))
        '
        'itmCreated
        '
        Me.itmCreated.Title = "Создан"
        Me.itmCreated.VisibleIndex = 11
        Me.itmCreated.Width = 122
        Me.itmCreated.Initialize("itmCreated", GetType(Date))
        '
        'itmAuthor
        '
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 12
        Me.itmAuthor.Width = 200
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmIn
        '
        Me.itmIn.FormatSpecifier = "n"
        Me.itmIn.Title = "Приход"
        Me.itmIn.VisibleIndex = 7
        Me.itmIn.Initialize("itmIn", GetType(Double))
        '
        'itmOut
        '
        Me.itmOut.FormatSpecifier = "n"
        Me.itmOut.Title = "Расход"
        Me.itmOut.VisibleIndex = 8
        Me.itmOut.Initialize("itmOut", GetType(Double))
        '
        'itmBalance
        '
        Me.itmBalance.FormatSpecifier = "n"
        Me.itmBalance.Title = "Баланс"
        Me.itmBalance.VisibleIndex = 9
        Me.itmBalance.Initialize("itmBalance", GetType(Double))
        '
        'itmDescription
        '
        Me.itmDescription.Title = "Описание"
        Me.itmDescription.VisibleIndex = 10
        Me.itmDescription.Width = 252
        Me.itmDescription.Initialize("itmDescription", GetType(String))
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "d"
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 4
        Me.itmDate.Width = 75
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmManual
        '
        Me.itmManual.Title = "Ручн."
        Me.itmManual.VisibleIndex = 1
        Me.itmManual.Width = 44
        Me.itmManual.Initialize("itmManual", GetType(String))
        '
        'itmOfficial
        '
        Me.itmOfficial.Title = "Офиц"
        Me.itmOfficial.Visible = False
        Me.itmOfficial.VisibleIndex = 2
        Me.itmOfficial.Width = 55
        Me.itmOfficial.Initialize("itmOfficial", GetType(String))
        '
        'itmInternal
        '
        Me.itmInternal.Title = "Внутр"
        Me.itmInternal.Visible = False
        Me.itmInternal.VisibleIndex = 3
        Me.itmInternal.Width = 51
        Me.itmInternal.Initialize("itmInternal", GetType(String))
        '
        'itmType
        '
        Me.itmType.Title = "Вид"
        Me.itmType.VisibleIndex = 6
        Me.itmType.Width = 134
        Me.itmType.Initialize("itmType", GetType(String))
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
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column110)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column111)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column112)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmPayDate")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmCreated")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmIn")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmOut")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmBalance")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmDescription")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmDate")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmManual")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmOfficial")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmInternal")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmType")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmPayDate)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCreated)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmAuthor)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmIn)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmOut)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmBalance)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDescription)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDate)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmManual)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmOfficial)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmInternal)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column11)
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
        '
        'cellSummaryRow1itmPayDate
        '
        Me.cellSummaryRow1itmPayDate.Initialize("itmPayDate")
        '
        'cellSummaryRow1itmCreated
        '
        Me.cellSummaryRow1itmCreated.Initialize("itmCreated")
        '
        'cellSummaryRow1itmAuthor
        '
        Me.cellSummaryRow1itmAuthor.Initialize("itmAuthor")
        '
        'cellSummaryRow1itmIn
        '
        Me.cellSummaryRow1itmIn.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmIn.Initialize("itmIn")
        '
        'cellSummaryRow1itmOut
        '
        Me.cellSummaryRow1itmOut.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmOut.Initialize("itmOut")
        '
        'cellSummaryRow1itmBalance
        '
        Me.cellSummaryRow1itmBalance.Initialize("itmBalance")
        '
        'cellSummaryRow1itmDescription
        '
        Me.cellSummaryRow1itmDescription.Initialize("itmDescription")
        '
        'cellSummaryRow1itmDate
        '
        Me.cellSummaryRow1itmDate.Initialize("itmDate")
        '
        'cellSummaryRow1itmManual
        '
        Me.cellSummaryRow1itmManual.Initialize("itmManual")
        '
        'cellSummaryRow1itmOfficial
        '
        Me.cellSummaryRow1itmOfficial.Initialize("itmOfficial")
        '
        'cellSummaryRow1itmInternal
        '
        Me.cellSummaryRow1itmInternal.Initialize("itmInternal")
        '
        'cellSummaryRow1Column1
        '
        Me.cellSummaryRow1Column1.Initialize("itmType")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column17)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column18)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column19)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column110)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column111)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column112)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmPayDate")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmCreated")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmIn")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmOut")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmBalance")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmDescription")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmDate")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmManual")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmOfficial")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmInternal")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmType")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(106, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "-"
        '
        'calEnd
        '
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(122, 26)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.Size = New System.Drawing.Size(95, 21)
        Me.calEnd.TabIndex = 1
        '
        'calBegin
        '
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBegin.Location = New System.Drawing.Point(6, 26)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.Size = New System.Drawing.Size(95, 21)
        Me.calBegin.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Период:"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.calEnd)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.calBegin)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.CtrlQuickSaleImages1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1343, 679)
        Me.SplitContainerControl1.SplitterPosition = 224
        Me.SplitContainerControl1.TabIndex = 5
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'CtrlQuickSaleImages1
        '
        Me.CtrlQuickSaleImages1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CtrlQuickSaleImages1.Location = New System.Drawing.Point(0, 575)
        Me.CtrlQuickSaleImages1.MonitorAction = ""
        Me.CtrlQuickSaleImages1.MonitorParams = ""
        Me.CtrlQuickSaleImages1.Name = "CtrlQuickSaleImages1"
        Me.CtrlQuickSaleImages1.ReadOnly = False
        Me.CtrlQuickSaleImages1.Scope = 7
        Me.CtrlQuickSaleImages1.Size = New System.Drawing.Size(1109, 104)
        Me.CtrlQuickSaleImages1.TabIndex = 2
        '
        'itmID
        '
        Me.itmID.Title = "Рег. №"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 45
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmID")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.ForeColor = System.Drawing.Color.Gray
        Me.celldataRowTemplate1Column112.Initialize("itmID")
        '
        'cellSummaryRow1Column11
        '
        Me.cellSummaryRow1Column11.Initialize("itmID")
        '
        'frmContractDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1349, 710)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmContractDetails"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Движения по договору"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmPayDate As Xceed.Grid.Column
    Friend WithEvents itmCreated As Xceed.Grid.Column
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents itmIn As Xceed.Grid.Column
    Friend WithEvents itmOut As Xceed.Grid.Column
    Friend WithEvents itmBalance As Xceed.Grid.Column
    Friend WithEvents itmDescription As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents calBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bntRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnCreate As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmManual As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmOfficial As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmInternal As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmPayDate As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmCreated As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmAuthor As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmIn As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmOut As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmBalance As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDescription As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDate As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmManual As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmOfficial As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmInternal As Xceed.Grid.SummaryCell
    Friend WithEvents btnPrintAct As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnActFull As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents CtrlQuickSaleImages1 As soldaro.tasks.ext.ctrlQuickSaleImages
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column112 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column11 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column112 As Xceed.Grid.ColumnManagerCell
End Class
