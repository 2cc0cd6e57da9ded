<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientsBalances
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientsBalances))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAdd = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSearch = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmINN = New Xceed.Grid.Column()
        Me.itmKPP = New Xceed.Grid.Column()
        Me.itmBalance = New Xceed.Grid.Column()
        Me.itmRealBalance = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
        Me.itmPhone = New Xceed.Grid.Column()
        Me.itmRegisterd = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.clID = New Xceed.Grid.Column()
        Me.itmCheck = New Xceed.Grid.Column()
        Me.itmError = New Xceed.Grid.Column()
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
        Me.detailGridTemplate1 = New Xceed.Grid.DetailGrid()
        Me.contID = New Xceed.Grid.Column()
        Me.contDate = New Xceed.Grid.Column()
        Me.contName = New Xceed.Grid.Column()
        Me.contBalancce = New Xceed.Grid.Column()
        Me.contGetter = New Xceed.Grid.Column()
        Me.conType = New Xceed.Grid.Column()
        Me.contOrdBalance = New Xceed.Grid.Column()
        Me.contOrg = New Xceed.Grid.Column()
        Me.contInNumber = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column18 = New Xceed.Grid.DataCell()
        Me.SummaryRow2 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow2contID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2contDate = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2contName = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2contBalancce = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2contGetter = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2conType = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2contOrdBalance = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2contOrg = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2Column1 = New Xceed.Grid.SummaryCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmName = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmINN = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmKPP = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmBalance = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmRealBalance = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmType = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column11 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column12 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column13 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column14 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column15 = New Xceed.Grid.SummaryCell()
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
        Me.chkProblems = New System.Windows.Forms.CheckBox()
        Me.lnkCopyPhone = New System.Windows.Forms.LinkLabel()
        Me.lnkCopys = New System.Windows.Forms.LinkLabel()
        Me.chkActiveOnly = New System.Windows.Forms.CheckBox()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.chkOnlyWithCont = New System.Windows.Forms.CheckBox()
        Me.ctxClient = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnShowRealiz = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCreateContract = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnReplaceWith = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCommHist = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnActive = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnUnactive = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxContract = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnShowRealis = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnShowMoneyIO = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnContChangeClient = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxChangeType = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxClient.SuspendLayout()
        Me.ctxContract.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.mnuAdd, Me.ToolStripLabel1, Me.txtSearch, Me.btnSearch})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1281, 25)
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
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'mnuAdd
        '
        Me.mnuAdd.Image = CType(resources.GetObject("mnuAdd.Image"), System.Drawing.Image)
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.Size = New System.Drawing.Size(79, 22)
        Me.mnuAdd.Text = "Создать"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripLabel1.Text = "Поиск"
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
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmINN)
        Me.grdItems.Columns.Add(Me.itmKPP)
        Me.grdItems.Columns.Add(Me.itmBalance)
        Me.grdItems.Columns.Add(Me.itmRealBalance)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmPhone)
        Me.grdItems.Columns.Add(Me.itmRegisterd)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.Columns.Add(Me.clID)
        Me.grdItems.Columns.Add(Me.itmCheck)
        Me.grdItems.Columns.Add(Me.itmError)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.DetailGridTemplates.Add(Me.detailGridTemplate1)
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.ErrorBehaviors = CType(256, Xceed.Grid.ErrorBehaviors)
        Me.grdItems.FixedFooterRows.Add(Me.SummaryRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(0, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1033, 685)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 1
        Me.itmName.Width = 389
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmINN
        '
        Me.itmINN.Title = "ИНН"
        Me.itmINN.VisibleIndex = 4
        Me.itmINN.Initialize("itmINN", GetType(String))
        '
        'itmKPP
        '
        Me.itmKPP.Title = "КПП"
        Me.itmKPP.VisibleIndex = 5
        Me.itmKPP.Width = 86
        Me.itmKPP.Initialize("itmKPP", GetType(String))
        '
        'itmBalance
        '
        Me.itmBalance.FormatSpecifier = "n"
        Me.itmBalance.Title = "Баланс"
        Me.itmBalance.VisibleIndex = 6
        Me.itmBalance.Width = 86
        Me.itmBalance.Initialize("itmBalance", GetType(Double))
        '
        'itmRealBalance
        '
        Me.itmRealBalance.FormatSpecifier = "n"
        Me.itmRealBalance.Title = "Баланс отгрузки"
        Me.itmRealBalance.VisibleIndex = 7
        Me.itmRealBalance.Initialize("itmRealBalance", GetType(Double))
        '
        'itmType
        '
        Me.itmType.Title = "Тип"
        Me.itmType.VisibleIndex = 8
        Me.itmType.Width = 179
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmPhone
        '
        Me.itmPhone.Title = "Телефон"
        Me.itmPhone.VisibleIndex = 9
        Me.itmPhone.Width = 109
        Me.itmPhone.Initialize("itmPhone", GetType(String))
        '
        'itmRegisterd
        '
        Me.itmRegisterd.FormatSpecifier = "d"
        Me.itmRegisterd.Title = "Зарегистрирован"
        Me.itmRegisterd.VisibleIndex = 10
        Me.itmRegisterd.Initialize("itmRegisterd", GetType(Date))
        '
        'itmAuthor
        '
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 11
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'clID
        '
        Me.clID.Title = "Рег. №"
        Me.clID.VisibleIndex = 0
        Me.clID.Width = 60
        Me.clID.Initialize("clID", GetType(Integer))
        '
        'itmCheck
        '
        Me.itmCheck.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
        Me.itmCheck.Title = "Проверка"
        Me.itmCheck.VisibleIndex = 2
        Me.itmCheck.Width = 26
        Me.itmCheck.Initialize("itmCheck", GetType(Image))
        '
        'itmError
        '
        Me.itmError.Title = "Описание проблемы"
        Me.itmError.Visible = False
        Me.itmError.VisibleIndex = 3
        Me.itmError.Initialize("itmError", GetType(String))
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
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmName")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmINN")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmKPP")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmBalance")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmRealBalance")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmType")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmPhone")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmRegisterd")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("clID")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmCheck")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmError")
        '
        'detailGridTemplate1
        '
        Me.detailGridTemplate1.Collapsed = True
        Me.detailGridTemplate1.Columns.Add(Me.contID)
        Me.detailGridTemplate1.Columns.Add(Me.contDate)
        Me.detailGridTemplate1.Columns.Add(Me.contName)
        Me.detailGridTemplate1.Columns.Add(Me.contBalancce)
        Me.detailGridTemplate1.Columns.Add(Me.contGetter)
        Me.detailGridTemplate1.Columns.Add(Me.conType)
        Me.detailGridTemplate1.Columns.Add(Me.contOrdBalance)
        Me.detailGridTemplate1.Columns.Add(Me.contOrg)
        Me.detailGridTemplate1.Columns.Add(Me.contInNumber)
        Me.detailGridTemplate1.DataRowTemplate = Me.dataRowTemplate2
        Me.detailGridTemplate1.FooterRows.Add(Me.SummaryRow2)
        Me.detailGridTemplate1.HeaderRows.Add(Me.ColumnManagerRow2)
        '
        'contID
        '
        Me.contID.Title = "Договор"
        Me.contID.VisibleIndex = 2
        Me.contID.Width = 72
        Me.contID.Initialize("contID", GetType(Integer))
        '
        'contDate
        '
        Me.contDate.FormatSpecifier = "d"
        Me.contDate.Title = "Дата"
        Me.contDate.VisibleIndex = 5
        Me.contDate.Width = 87
        Me.contDate.Initialize("contDate", GetType(Date))
        '
        'contName
        '
        Me.contName.Title = "Наименование"
        Me.contName.VisibleIndex = 8
        Me.contName.Width = 169
        Me.contName.Initialize("contName", GetType(String))
        '
        'contBalancce
        '
        Me.contBalancce.FormatSpecifier = "n"
        Me.contBalancce.Title = "Баланс"
        Me.contBalancce.VisibleIndex = 1
        Me.contBalancce.Width = 95
        Me.contBalancce.Initialize("contBalancce", GetType(Double))
        '
        'contGetter
        '
        Me.contGetter.Title = "Получатель"
        Me.contGetter.VisibleIndex = 7
        Me.contGetter.Width = 191
        Me.contGetter.Initialize("contGetter", GetType(String))
        '
        'conType
        '
        Me.conType.Title = "Тип"
        Me.conType.VisibleIndex = 4
        Me.conType.Width = 165
        Me.conType.Initialize("conType", GetType(String))
        '
        'contOrdBalance
        '
        Me.contOrdBalance.FormatSpecifier = "n"
        Me.contOrdBalance.Title = "Баланс отгрузки"
        Me.contOrdBalance.VisibleIndex = 0
        Me.contOrdBalance.Width = 92
        Me.contOrdBalance.Initialize("contOrdBalance", GetType(Double))
        '
        'contOrg
        '
        Me.contOrg.Title = "Организация"
        Me.contOrg.VisibleIndex = 6
        Me.contOrg.Width = 130
        Me.contOrg.Initialize("contOrg", GetType(String))
        '
        'contInNumber
        '
        Me.contInNumber.Title = "Вх. номер"
        Me.contInNumber.VisibleIndex = 3
        Me.contInNumber.Initialize("contInNumber", GetType(String))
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
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("contID")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("contDate")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("contName")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("contBalancce")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Initialize("contGetter")
        '
        'celldataRowTemplate2Column15
        '
        Me.celldataRowTemplate2Column15.Initialize("conType")
        '
        'celldataRowTemplate2Column16
        '
        Me.celldataRowTemplate2Column16.Initialize("contOrdBalance")
        '
        'celldataRowTemplate2Column17
        '
        Me.celldataRowTemplate2Column17.Initialize("contOrg")
        '
        'celldataRowTemplate2Column18
        '
        Me.celldataRowTemplate2Column18.Initialize("contInNumber")
        '
        'SummaryRow2
        '
        Me.SummaryRow2.CanBeCurrent = False
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2contID)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2contDate)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2contName)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2contBalancce)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2contGetter)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2conType)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2contOrdBalance)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2contOrg)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2Column1)
        Me.SummaryRow2.MinHeight = 21
        Me.SummaryRow2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow2contID
        '
        Me.cellSummaryRow2contID.Initialize("contID")
        '
        'cellSummaryRow2contDate
        '
        Me.cellSummaryRow2contDate.Initialize("contDate")
        '
        'cellSummaryRow2contName
        '
        Me.cellSummaryRow2contName.Initialize("contName")
        '
        'cellSummaryRow2contBalancce
        '
        Me.cellSummaryRow2contBalancce.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow2contBalancce.Initialize("contBalancce")
        '
        'cellSummaryRow2contGetter
        '
        Me.cellSummaryRow2contGetter.Initialize("contGetter")
        '
        'cellSummaryRow2conType
        '
        Me.cellSummaryRow2conType.Initialize("conType")
        '
        'cellSummaryRow2contOrdBalance
        '
        Me.cellSummaryRow2contOrdBalance.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow2contOrdBalance.Initialize("contOrdBalance")
        '
        'cellSummaryRow2contOrg
        '
        Me.cellSummaryRow2contOrg.Initialize("contOrg")
        '
        'cellSummaryRow2Column1
        '
        Me.cellSummaryRow2Column1.Initialize("contInNumber")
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
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("contID")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("contDate")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("contName")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("contBalancce")
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("contGetter")
        '
        'cellColumnManagerRow2Column15
        '
        Me.cellColumnManagerRow2Column15.Initialize("conType")
        '
        'cellColumnManagerRow2Column16
        '
        Me.cellColumnManagerRow2Column16.Initialize("contOrdBalance")
        '
        'cellColumnManagerRow2Column17
        '
        Me.cellColumnManagerRow2Column17.Initialize("contOrg")
        '
        'cellColumnManagerRow2Column18
        '
        Me.cellColumnManagerRow2Column18.Initialize("contInNumber")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmName)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmINN)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmKPP)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmBalance)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmRealBalance)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmType)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column11)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column12)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column13)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column14)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column15)
        '
        'cellSummaryRow1itmName
        '
        Me.cellSummaryRow1itmName.Initialize("itmName")
        '
        'cellSummaryRow1itmINN
        '
        Me.cellSummaryRow1itmINN.Initialize("itmINN")
        '
        'cellSummaryRow1itmKPP
        '
        Me.cellSummaryRow1itmKPP.Initialize("itmKPP")
        '
        'cellSummaryRow1itmBalance
        '
        Me.cellSummaryRow1itmBalance.Initialize("itmBalance")
        '
        'cellSummaryRow1itmRealBalance
        '
        Me.cellSummaryRow1itmRealBalance.Initialize("itmRealBalance")
        '
        'cellSummaryRow1itmType
        '
        Me.cellSummaryRow1itmType.Initialize("itmType")
        '
        'cellSummaryRow1Column1
        '
        Me.cellSummaryRow1Column1.Initialize("itmPhone")
        '
        'cellSummaryRow1Column11
        '
        Me.cellSummaryRow1Column11.Initialize("itmRegisterd")
        '
        'cellSummaryRow1Column12
        '
        Me.cellSummaryRow1Column12.Initialize("itmAuthor")
        '
        'cellSummaryRow1Column13
        '
        Me.cellSummaryRow1Column13.Initialize("clID")
        '
        'cellSummaryRow1Column14
        '
        Me.cellSummaryRow1Column14.Initialize("itmCheck")
        '
        'cellSummaryRow1Column15
        '
        Me.cellSummaryRow1Column15.Initialize("itmError")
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
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmName")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmINN")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmKPP")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmBalance")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmRealBalance")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmType")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmPhone")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmRegisterd")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("clID")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmCheck")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmError")
        '
        'chkProblems
        '
        Me.chkProblems.AutoSize = True
        Me.chkProblems.Location = New System.Drawing.Point(18, 97)
        Me.chkProblems.Name = "chkProblems"
        Me.chkProblems.Size = New System.Drawing.Size(115, 17)
        Me.chkProblems.TabIndex = 9
        Me.chkProblems.Text = "Только проблемы"
        Me.chkProblems.UseVisualStyleBackColor = True
        '
        'lnkCopyPhone
        '
        Me.lnkCopyPhone.AutoSize = True
        Me.lnkCopyPhone.Location = New System.Drawing.Point(15, 152)
        Me.lnkCopyPhone.Name = "lnkCopyPhone"
        Me.lnkCopyPhone.Size = New System.Drawing.Size(124, 13)
        Me.lnkCopyPhone.TabIndex = 8
        Me.lnkCopyPhone.TabStop = True
        Me.lnkCopyPhone.Text = "Дубликаты телефонов"
        '
        'lnkCopys
        '
        Me.lnkCopys.AutoSize = True
        Me.lnkCopys.Location = New System.Drawing.Point(15, 131)
        Me.lnkCopys.Name = "lnkCopys"
        Me.lnkCopys.Size = New System.Drawing.Size(113, 13)
        Me.lnkCopys.TabIndex = 8
        Me.lnkCopys.TabStop = True
        Me.lnkCopys.Text = "Дубликаты по имени"
        '
        'chkActiveOnly
        '
        Me.chkActiveOnly.AutoSize = True
        Me.chkActiveOnly.Checked = True
        Me.chkActiveOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActiveOnly.Location = New System.Drawing.Point(18, 74)
        Me.chkActiveOnly.Name = "chkActiveOnly"
        Me.chkActiveOnly.Size = New System.Drawing.Size(115, 17)
        Me.chkActiveOnly.TabIndex = 2
        Me.chkActiveOnly.Text = "Только активные"
        Me.chkActiveOnly.UseVisualStyleBackColor = True
        '
        'cmbType
        '
        Me.cmbType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Items.AddRange(New Object() {"Все виды клиентов"})
        Me.cmbType.Location = New System.Drawing.Point(18, 38)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(211, 21)
        Me.cmbType.TabIndex = 1
        '
        'chkOnlyWithCont
        '
        Me.chkOnlyWithCont.AutoSize = True
        Me.chkOnlyWithCont.Location = New System.Drawing.Point(18, 15)
        Me.chkOnlyWithCont.Name = "chkOnlyWithCont"
        Me.chkOnlyWithCont.Size = New System.Drawing.Size(133, 17)
        Me.chkOnlyWithCont.TabIndex = 0
        Me.chkOnlyWithCont.Text = "Только с договорами"
        Me.chkOnlyWithCont.UseVisualStyleBackColor = True
        '
        'ctxClient
        '
        Me.ctxClient.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnShowRealiz, Me.mnuCreateContract, Me.ToolStripSeparator4, Me.btnReplaceWith, Me.btnDelete, Me.ToolStripSeparator5, Me.btnCommHist, Me.ToolStripSeparator6, Me.mnuStatus})
        Me.ctxClient.Name = "ctxClient"
        Me.ctxClient.Size = New System.Drawing.Size(213, 154)
        '
        'btnShowRealiz
        '
        Me.btnShowRealiz.Name = "btnShowRealiz"
        Me.btnShowRealiz.Size = New System.Drawing.Size(212, 22)
        Me.btnShowRealiz.Text = "Реализации по клиенту..."
        '
        'mnuCreateContract
        '
        Me.mnuCreateContract.Name = "mnuCreateContract"
        Me.mnuCreateContract.Size = New System.Drawing.Size(212, 22)
        Me.mnuCreateContract.Text = "Создать договор..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(209, 6)
        '
        'btnReplaceWith
        '
        Me.btnReplaceWith.Name = "btnReplaceWith"
        Me.btnReplaceWith.Size = New System.Drawing.Size(212, 22)
        Me.btnReplaceWith.Text = "Устранить дубликат"
        '
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(212, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(209, 6)
        '
        'btnCommHist
        '
        Me.btnCommHist.Image = CType(resources.GetObject("btnCommHist.Image"), System.Drawing.Image)
        Me.btnCommHist.Name = "btnCommHist"
        Me.btnCommHist.Size = New System.Drawing.Size(212, 22)
        Me.btnCommHist.Text = "История контактов..."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(209, 6)
        '
        'mnuStatus
        '
        Me.mnuStatus.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnActive, Me.btnUnactive})
        Me.mnuStatus.Name = "mnuStatus"
        Me.mnuStatus.Size = New System.Drawing.Size(212, 22)
        Me.mnuStatus.Text = "Статус"
        '
        'btnActive
        '
        Me.btnActive.Name = "btnActive"
        Me.btnActive.Size = New System.Drawing.Size(135, 22)
        Me.btnActive.Tag = "1"
        Me.btnActive.Text = "Активен"
        '
        'btnUnactive
        '
        Me.btnUnactive.Name = "btnUnactive"
        Me.btnUnactive.Size = New System.Drawing.Size(135, 22)
        Me.btnUnactive.Tag = "0"
        Me.btnUnactive.Text = "Не активен"
        '
        'ctxContract
        '
        Me.ctxContract.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnShowRealis, Me.btnShowMoneyIO, Me.ToolStripSeparator3, Me.btnContChangeClient})
        Me.ctxContract.Name = "ctxContract"
        Me.ctxContract.Size = New System.Drawing.Size(211, 76)
        '
        'btnShowRealis
        '
        Me.btnShowRealis.Name = "btnShowRealis"
        Me.btnShowRealis.Size = New System.Drawing.Size(210, 22)
        Me.btnShowRealis.Text = "Реализации по договору"
        '
        'btnShowMoneyIO
        '
        Me.btnShowMoneyIO.Name = "btnShowMoneyIO"
        Me.btnShowMoneyIO.Size = New System.Drawing.Size(210, 22)
        Me.btnShowMoneyIO.Text = "Финансовые движения"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(207, 6)
        '
        'btnContChangeClient
        '
        Me.btnContChangeClient.Name = "btnContChangeClient"
        Me.btnContChangeClient.Size = New System.Drawing.Size(210, 22)
        Me.btnContChangeClient.Text = "Передать договор..."
        '
        'ctxChangeType
        '
        Me.ctxChangeType.Name = "ctxChangeType"
        Me.ctxChangeType.Size = New System.Drawing.Size(61, 4)
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chkProblems)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chkOnlyWithCont)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lnkCopyPhone)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cmbType)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lnkCopys)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chkActiveOnly)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1281, 685)
        Me.SplitContainerControl1.SplitterPosition = 236
        Me.SplitContainerControl1.TabIndex = 8
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'frmClientsBalances
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1287, 716)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmClientsBalances"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Контрагенты"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxClient.ResumeLayout(False)
        Me.ctxContract.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmINN As Xceed.Grid.Column
    Friend WithEvents itmKPP As Xceed.Grid.Column
    Friend WithEvents itmBalance As Xceed.Grid.Column
    Friend WithEvents itmRealBalance As Xceed.Grid.Column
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
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents detailGridTemplate1 As Xceed.Grid.DetailGrid
    Friend WithEvents contID As Xceed.Grid.Column
    Friend WithEvents contDate As Xceed.Grid.Column
    Friend WithEvents contName As Xceed.Grid.Column
    Friend WithEvents contBalancce As Xceed.Grid.Column
    Friend WithEvents contGetter As Xceed.Grid.Column
    Friend WithEvents conType As Xceed.Grid.Column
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
    Friend WithEvents chkOnlyWithCont As System.Windows.Forms.CheckBox
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmName As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmINN As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmKPP As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmBalance As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmRealBalance As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmType As Xceed.Grid.SummaryCell
    Friend WithEvents contOrdBalance As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents contOrg As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents SummaryRow2 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow2contID As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow2contDate As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow2contName As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow2contBalancce As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow2contGetter As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow2conType As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow2contOrdBalance As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow2contOrg As Xceed.Grid.SummaryCell
    Friend WithEvents ctxClient As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnShowRealiz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxContract As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnShowRealis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnShowMoneyIO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents contInNumber As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow2Column1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow2Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnContChangeClient As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxChangeType As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents itmPhone As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmRegisterd As Xceed.Grid.Column
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column11 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1Column12 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdd As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuCreateContract As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents clID As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column13 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnCommHist As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkActiveOnly As System.Windows.Forms.CheckBox
    Friend WithEvents btnReplaceWith As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lnkCopys As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCopyPhone As System.Windows.Forms.LinkLabel
    Friend WithEvents itmCheck As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column14 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmError As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column15 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents chkProblems As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnActive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnUnactive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
End Class
