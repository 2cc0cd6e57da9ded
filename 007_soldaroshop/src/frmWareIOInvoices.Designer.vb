<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWareIOInvoices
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWareIOInvoices))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.mnuPrint = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnPrintSFDrop = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSearch = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmCreated = New Xceed.Grid.Column()
        Me.itmInNum = New Xceed.Grid.Column()
        Me.itmContract = New Xceed.Grid.Column()
        Me.itmVendor = New Xceed.Grid.Column()
        Me.itmSumm = New Xceed.Grid.Column()
        Me.itmContType = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.itmCompleted = New Xceed.Grid.Column()
        Me.itmDevision = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmWH = New Xceed.Grid.Column()
        Me.itmCheck = New Xceed.Grid.Column()
        Me.itmChecComplete = New Xceed.Grid.Column()
        Me.itmSF = New Xceed.Grid.Column()
        Me.itmSFSumm = New Xceed.Grid.Column()
        Me.itmSFSummDiff = New Xceed.Grid.Column()
        Me.itmComment = New Xceed.Grid.Column()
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
        Me.celldataRowTemplate1Column112 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column113 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column114 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column115 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column116 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column117 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column118 = New Xceed.Grid.DataCell()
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
        Me.cellColumnManagerRow1Column112 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column113 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column114 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column115 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column116 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column117 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column118 = New Xceed.Grid.ColumnManagerCell()
        Me.rbtCompleted = New System.Windows.Forms.RadioButton()
        Me.rbtNoDocs = New System.Windows.Forms.RadioButton()
        Me.rbtNoCheck = New System.Windows.Forms.RadioButton()
        Me.rbtNotCompleted = New System.Windows.Forms.RadioButton()
        Me.rbtAll = New System.Windows.Forms.RadioButton()
        Me.chkDifferents = New System.Windows.Forms.CheckBox()
        Me.lnkPrevMonth = New System.Windows.Forms.LinkLabel()
        Me.calEnd = New System.Windows.Forms.DateTimePicker()
        Me.calBegin = New System.Windows.Forms.DateTimePicker()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.rbtNoPacket = New System.Windows.Forms.RadioButton()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.mnuPrint, Me.ToolStripSeparator2, Me.btnDelete, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.txtSearch, Me.btnSearch})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1460, 25)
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
        'mnuPrint
        '
        Me.mnuPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPrintSFDrop})
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(75, 22)
        Me.mnuPrint.Text = "Печать"
        '
        'btnPrintSFDrop
        '
        Me.btnPrintSFDrop.Name = "btnPrintSFDrop"
        Me.btnPrintSFDrop.Size = New System.Drawing.Size(284, 22)
        Me.btnPrintSFDrop.Text = "Реестр отсутствующих счетов-фактур"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(71, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripLabel1.Text = "Поиск"
        '
        'txtSearch
        '
        Me.txtSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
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
        Me.grdItems.Columns.Add(Me.itmCreated)
        Me.grdItems.Columns.Add(Me.itmInNum)
        Me.grdItems.Columns.Add(Me.itmContract)
        Me.grdItems.Columns.Add(Me.itmVendor)
        Me.grdItems.Columns.Add(Me.itmSumm)
        Me.grdItems.Columns.Add(Me.itmContType)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.Columns.Add(Me.itmCompleted)
        Me.grdItems.Columns.Add(Me.itmDevision)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.itmWH)
        Me.grdItems.Columns.Add(Me.itmCheck)
        Me.grdItems.Columns.Add(Me.itmChecComplete)
        Me.grdItems.Columns.Add(Me.itmSF)
        Me.grdItems.Columns.Add(Me.itmSFSumm)
        Me.grdItems.Columns.Add(Me.itmSFSummDiff)
        Me.grdItems.Columns.Add(Me.itmComment)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.ErrorBackColor = System.Drawing.Color.Khaki
        Me.grdItems.ErrorBehaviors = CType(384, Xceed.Grid.ErrorBehaviors)
        Me.grdItems.ErrorForeColor = System.Drawing.Color.Black
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(0, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1231, 630)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.Title = "Номер"
        Me.itmID.VisibleIndex = 1
        Me.itmID.Width = 66
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmCreated
        '
        Me.itmCreated.Title = "Создан"
        Me.itmCreated.VisibleIndex = 16
        Me.itmCreated.Width = 88
        Me.itmCreated.Initialize("itmCreated", GetType(Date))
        '
        'itmInNum
        '
        Me.itmInNum.Title = "Входящий номер"
        Me.itmInNum.VisibleIndex = 2
        Me.itmInNum.Width = 95
        Me.itmInNum.Initialize("itmInNum", GetType(String))
        '
        'itmContract
        '
        Me.itmContract.Title = "Договор"
        Me.itmContract.VisibleIndex = 11
        Me.itmContract.Width = 63
        Me.itmContract.Initialize("itmContract", GetType(Integer))
        '
        'itmVendor
        '
        Me.itmVendor.Title = "Поставщик"
        Me.itmVendor.VisibleIndex = 13
        Me.itmVendor.Width = 161
        Me.itmVendor.Initialize("itmVendor", GetType(String))
        '
        'itmSumm
        '
        Me.itmSumm.FormatSpecifier = "n"
        Me.itmSumm.Title = "Сумма"
        Me.itmSumm.VisibleIndex = 14
        Me.itmSumm.Initialize("itmSumm", GetType(Double))
        '
        'itmContType
        '
        Me.itmContType.Title = "Вид"
        Me.itmContType.VisibleIndex = 12
        Me.itmContType.Width = 121
        Me.itmContType.Initialize("itmContType", GetType(String))
        '
        'itmType
        '
        Me.itmType.Title = "Тип документа"
        Me.itmType.VisibleIndex = 0
        Me.itmType.Width = 124
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmAuthor
        '
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 10
        Me.itmAuthor.Width = 117
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmCompleted
        '
        Me.itmCompleted.Title = "Проведен"
        Me.itmCompleted.VisibleIndex = 7
        Me.itmCompleted.Initialize("itmCompleted", GetType(Date))
        '
        'itmDevision
        '
        Me.itmDevision.Title = "Подразделение"
        Me.itmDevision.VisibleIndex = 9
        Me.itmDevision.Width = 129
        Me.itmDevision.Initialize("itmDevision", GetType(String))
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "d"
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 6
        Me.itmDate.Width = 82
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmWH
        '
        Me.itmWH.Title = "Точка"
        Me.itmWH.VisibleIndex = 8
        Me.itmWH.Width = 169
        Me.itmWH.Initialize("itmWH", GetType(String))
        '
        'itmCheck
        '
        Me.itmCheck.NullText = "Нет"
        Me.itmCheck.Title = "На проверке"
        Me.itmCheck.VisibleIndex = 17
        Me.itmCheck.Width = 144
        Me.itmCheck.Initialize("itmCheck", GetType(String))
        '
        'itmChecComplete
        '
        Me.itmChecComplete.NullText = "Нет"
        Me.itmChecComplete.Title = "Завершена"
        Me.itmChecComplete.VisibleIndex = 18
        Me.itmChecComplete.Initialize("itmChecComplete", GetType(Date))
        '
        'itmSF
        '
        Me.itmSF.Title = "Счет-фактура"
        Me.itmSF.VisibleIndex = 3
        Me.itmSF.Width = 96
        Me.itmSF.Initialize("itmSF", GetType(String))
        '
        'itmSFSumm
        '
        Me.itmSFSumm.FormatSpecifier = "n"
        Me.itmSFSumm.Title = "Сумма с-ф"
        Me.itmSFSumm.VisibleIndex = 4
        Me.itmSFSumm.Initialize("itmSFSumm", GetType(Double))
        '
        'itmSFSummDiff
        '
        Me.itmSFSummDiff.FormatSpecifier = "n"
        Me.itmSFSummDiff.Title = "Отклонение"
        Me.itmSFSummDiff.VisibleIndex = 5
        Me.itmSFSummDiff.Width = 73
        Me.itmSFSummDiff.Initialize("itmSFSummDiff", GetType(Double))
        '
        'itmComment
        '
        Me.itmComment.Title = "Комментарий"
        Me.itmComment.VisibleIndex = 15
        Me.itmComment.Initialize("itmComment", GetType(String))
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
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column113)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column114)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column115)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column116)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column117)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column118)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmCreated")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmInNum")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmContract")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmVendor")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmSumm")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmContType")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmType")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmCompleted")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmDevision")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmDate")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Initialize("itmWH")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.Initialize("itmCheck")
        '
        'celldataRowTemplate1Column114
        '
        Me.celldataRowTemplate1Column114.Initialize("itmChecComplete")
        '
        'celldataRowTemplate1Column115
        '
        Me.celldataRowTemplate1Column115.Initialize("itmSF")
        '
        'celldataRowTemplate1Column116
        '
        Me.celldataRowTemplate1Column116.Initialize("itmSFSumm")
        '
        'celldataRowTemplate1Column117
        '
        Me.celldataRowTemplate1Column117.Initialize("itmSFSummDiff")
        '
        'celldataRowTemplate1Column118
        '
        Me.celldataRowTemplate1Column118.Initialize("itmComment")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column113)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column114)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column115)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column116)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column117)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column118)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmCreated")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmInNum")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmContract")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmVendor")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmSumm")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmContType")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmType")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmCompleted")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmDevision")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmDate")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmWH")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmCheck")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmChecComplete")
        '
        'cellColumnManagerRow1Column115
        '
        Me.cellColumnManagerRow1Column115.Initialize("itmSF")
        '
        'cellColumnManagerRow1Column116
        '
        Me.cellColumnManagerRow1Column116.Initialize("itmSFSumm")
        '
        'cellColumnManagerRow1Column117
        '
        Me.cellColumnManagerRow1Column117.Initialize("itmSFSummDiff")
        '
        'cellColumnManagerRow1Column118
        '
        Me.cellColumnManagerRow1Column118.Initialize("itmComment")
        '
        'rbtCompleted
        '
        Me.rbtCompleted.AutoSize = True
        Me.rbtCompleted.Location = New System.Drawing.Point(12, 124)
        Me.rbtCompleted.Name = "rbtCompleted"
        Me.rbtCompleted.Size = New System.Drawing.Size(85, 17)
        Me.rbtCompleted.TabIndex = 5
        Me.rbtCompleted.Text = "Проведено:"
        Me.rbtCompleted.UseVisualStyleBackColor = True
        '
        'rbtNoDocs
        '
        Me.rbtNoDocs.AutoSize = True
        Me.rbtNoDocs.Location = New System.Drawing.Point(12, 101)
        Me.rbtNoDocs.Name = "rbtNoDocs"
        Me.rbtNoDocs.Size = New System.Drawing.Size(106, 17)
        Me.rbtNoDocs.TabIndex = 5
        Me.rbtNoDocs.Text = "Без документов"
        Me.rbtNoDocs.UseVisualStyleBackColor = True
        '
        'rbtNoCheck
        '
        Me.rbtNoCheck.AutoSize = True
        Me.rbtNoCheck.Location = New System.Drawing.Point(12, 78)
        Me.rbtNoCheck.Name = "rbtNoCheck"
        Me.rbtNoCheck.Size = New System.Drawing.Size(95, 17)
        Me.rbtNoCheck.TabIndex = 5
        Me.rbtNoCheck.Text = "Не проверено"
        Me.rbtNoCheck.UseVisualStyleBackColor = True
        '
        'rbtNotCompleted
        '
        Me.rbtNotCompleted.AutoSize = True
        Me.rbtNotCompleted.Checked = True
        Me.rbtNotCompleted.Location = New System.Drawing.Point(12, 36)
        Me.rbtNotCompleted.Name = "rbtNotCompleted"
        Me.rbtNotCompleted.Size = New System.Drawing.Size(96, 17)
        Me.rbtNotCompleted.TabIndex = 5
        Me.rbtNotCompleted.TabStop = True
        Me.rbtNotCompleted.Text = "Не проведено"
        Me.rbtNotCompleted.UseVisualStyleBackColor = True
        '
        'rbtAll
        '
        Me.rbtAll.AutoSize = True
        Me.rbtAll.Location = New System.Drawing.Point(12, 13)
        Me.rbtAll.Name = "rbtAll"
        Me.rbtAll.Size = New System.Drawing.Size(102, 17)
        Me.rbtAll.TabIndex = 5
        Me.rbtAll.Text = "Все документы"
        Me.rbtAll.UseVisualStyleBackColor = True
        '
        'chkDifferents
        '
        Me.chkDifferents.AutoSize = True
        Me.chkDifferents.Location = New System.Drawing.Point(11, 219)
        Me.chkDifferents.Name = "chkDifferents"
        Me.chkDifferents.Size = New System.Drawing.Size(172, 17)
        Me.chkDifferents.TabIndex = 5
        Me.chkDifferents.Text = "Расхождения с документами"
        Me.chkDifferents.UseVisualStyleBackColor = True
        '
        'lnkPrevMonth
        '
        Me.lnkPrevMonth.AutoSize = True
        Me.lnkPrevMonth.Enabled = False
        Me.lnkPrevMonth.Location = New System.Drawing.Point(9, 177)
        Me.lnkPrevMonth.Name = "lnkPrevMonth"
        Me.lnkPrevMonth.Size = New System.Drawing.Size(86, 13)
        Me.lnkPrevMonth.TabIndex = 4
        Me.lnkPrevMonth.TabStop = True
        Me.lnkPrevMonth.Text = "Прошлый месяц"
        '
        'calEnd
        '
        Me.calEnd.Enabled = False
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(112, 147)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.Size = New System.Drawing.Size(94, 21)
        Me.calEnd.TabIndex = 0
        '
        'calBegin
        '
        Me.calBegin.Enabled = False
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBegin.Location = New System.Drawing.Point(12, 147)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.Size = New System.Drawing.Size(94, 21)
        Me.calBegin.TabIndex = 0
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cmbType)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtCompleted)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtAll)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtNoDocs)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.calBegin)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtNoPacket)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtNoCheck)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.calEnd)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtNotCompleted)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lnkPrevMonth)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chkDifferents)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1460, 630)
        Me.SplitContainerControl1.SplitterPosition = 217
        Me.SplitContainerControl1.TabIndex = 5
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Items.AddRange(New Object() {"Все виды документов"})
        Me.cmbType.Location = New System.Drawing.Point(11, 242)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(195, 21)
        Me.cmbType.TabIndex = 2
        '
        'rbtNoPacket
        '
        Me.rbtNoPacket.AutoSize = True
        Me.rbtNoPacket.Location = New System.Drawing.Point(12, 57)
        Me.rbtNoPacket.Name = "rbtNoPacket"
        Me.rbtNoPacket.Size = New System.Drawing.Size(93, 17)
        Me.rbtNoPacket.TabIndex = 5
        Me.rbtNoPacket.Text = "Без проверки"
        Me.rbtNoPacket.UseVisualStyleBackColor = True
        '
        'frmWareIOInvoices
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1466, 661)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmWareIOInvoices"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Поступления товаров"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmCreated As Xceed.Grid.Column
    Friend WithEvents itmInNum As Xceed.Grid.Column
    Friend WithEvents itmContract As Xceed.Grid.Column
    Friend WithEvents itmVendor As Xceed.Grid.Column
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
    Friend WithEvents itmSumm As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmContType As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmCompleted As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmDevision As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmWH As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column112 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column112 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmCheck As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column113 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column113 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmChecComplete As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column114 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column114 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmSF As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column115 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column115 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmSFSumm As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column116 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column116 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents calBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnPrintSFDrop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmSFSummDiff As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column117 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column117 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmComment As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column118 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column118 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents lnkPrevMonth As System.Windows.Forms.LinkLabel
    Friend WithEvents chkDifferents As System.Windows.Forms.CheckBox
    Friend WithEvents rbtNoCheck As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNotCompleted As System.Windows.Forms.RadioButton
    Friend WithEvents rbtAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbtCompleted As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNoDocs As System.Windows.Forms.RadioButton
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents rbtNoPacket As System.Windows.Forms.RadioButton
End Class
