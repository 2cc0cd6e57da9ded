<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReclamations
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReclamations))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSended = New System.Windows.Forms.ToolStripButton()
        Me.btnDeleteRrecl = New System.Windows.Forms.ToolStripButton()
        Me.btnCloseIt = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmWH = New Xceed.Grid.Column()
        Me.itmDevision = New Xceed.Grid.Column()
        Me.itmCode = New Xceed.Grid.Column()
        Me.itmArt = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmCount = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.itmVendor = New Xceed.Grid.Column()
        Me.itmClient = New Xceed.Grid.Column()
        Me.itmState = New Xceed.Grid.Column()
        Me.itmStatusDate = New Xceed.Grid.Column()
        Me.itmStatDesc = New Xceed.Grid.Column()
        Me.itmStatAuth = New Xceed.Grid.Column()
        Me.itmComment = New Xceed.Grid.Column()
        Me.itmCliented = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
        Me.reeSum = New Xceed.Grid.Column()
        Me.itmNak = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column111 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column115 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column19 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column110 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column112 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column113 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column114 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column116 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column117 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column118 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column119 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column111 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column115 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column19 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column110 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column112 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column113 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column114 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column116 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column117 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column118 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column119 = New Xceed.Grid.ColumnManagerCell()
        Me.pnlPrimary = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.pnlNavigator = New Janus.Windows.UI.Dock.UIPanel()
        Me.pnlNavigatorContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.calEnd = New System.Windows.Forms.DateTimePicker()
        Me.calBegin = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rbtNeedAnswer = New System.Windows.Forms.RadioButton()
        Me.rbtNulled = New System.Windows.Forms.RadioButton()
        Me.rbtDiscarded = New System.Windows.Forms.RadioButton()
        Me.rbtAccepted = New System.Windows.Forms.RadioButton()
        Me.rbtClientDrop = New System.Windows.Forms.RadioButton()
        Me.rbtNeedToSend = New System.Windows.Forms.RadioButton()
        Me.rbtNotWorkAgo = New System.Windows.Forms.RadioButton()
        Me.rbtNeedToClose = New System.Windows.Forms.RadioButton()
        Me.rbtNotWork = New System.Windows.Forms.RadioButton()
        Me.rbtAll = New System.Windows.Forms.RadioButton()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDate = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmWH = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDevision = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmCode = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmArt = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmName = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmCount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmAuthor = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmVendor = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmClient = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmState = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmStatusDate = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmStatDesc = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmStatAuth = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmComment = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmCliented = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmType = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1reeSum = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmNak = New Xceed.Grid.SummaryCell()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNavigator.SuspendLayout()
        Me.pnlNavigatorContainer.SuspendLayout()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.btnSended, Me.btnDeleteRrecl, Me.btnCloseIt})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1393, 25)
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
        'btnSended
        '
        Me.btnSended.Image = CType(resources.GetObject("btnSended.Image"), System.Drawing.Image)
        Me.btnSended.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSended.Name = "btnSended"
        Me.btnSended.Size = New System.Drawing.Size(155, 22)
        Me.btnSended.Text = "Отправить поставщику"
        '
        'btnDeleteRrecl
        '
        Me.btnDeleteRrecl.Image = CType(resources.GetObject("btnDeleteRrecl.Image"), System.Drawing.Image)
        Me.btnDeleteRrecl.Name = "btnDeleteRrecl"
        Me.btnDeleteRrecl.Size = New System.Drawing.Size(106, 22)
        Me.btnDeleteRrecl.Text = "Аннулировать"
        '
        'btnCloseIt
        '
        Me.btnCloseIt.Image = CType(resources.GetObject("btnCloseIt.Image"), System.Drawing.Image)
        Me.btnCloseIt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCloseIt.Name = "btnCloseIt"
        Me.btnCloseIt.Size = New System.Drawing.Size(73, 22)
        Me.btnCloseIt.Text = "Закрыть"
        Me.btnCloseIt.Visible = False
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.itmWH)
        Me.grdItems.Columns.Add(Me.itmDevision)
        Me.grdItems.Columns.Add(Me.itmCode)
        Me.grdItems.Columns.Add(Me.itmArt)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.Columns.Add(Me.itmVendor)
        Me.grdItems.Columns.Add(Me.itmClient)
        Me.grdItems.Columns.Add(Me.itmState)
        Me.grdItems.Columns.Add(Me.itmStatusDate)
        Me.grdItems.Columns.Add(Me.itmStatDesc)
        Me.grdItems.Columns.Add(Me.itmStatAuth)
        Me.grdItems.Columns.Add(Me.itmComment)
        Me.grdItems.Columns.Add(Me.itmCliented)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.reeSum)
        Me.grdItems.Columns.Add(Me.itmNak)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedFooterRows.Add(Me.SummaryRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(249, 31)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1144, 574)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmID.Title = "Рег. №"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 50
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "d"
        Me.itmDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 1
        Me.itmDate.Width = 67
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmWH
        '
        Me.itmWH.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmWH.Title = "Подразделение"
        Me.itmWH.VisibleIndex = 2
        Me.itmWH.Width = 79
        Me.itmWH.Initialize("itmWH", GetType(String))
        '
        'itmDevision
        '
        Me.itmDevision.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmDevision.Title = "Отдел"
        Me.itmDevision.VisibleIndex = 3
        Me.itmDevision.Width = 83
        Me.itmDevision.Initialize("itmDevision", GetType(String))
        '
        'itmCode
        '
        Me.itmCode.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCode.Title = "Код"
        Me.itmCode.VisibleIndex = 4
        Me.itmCode.Width = 63
        Me.itmCode.Initialize("itmCode", GetType(Integer))
        '
        'itmArt
        '
        Me.itmArt.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmArt.Title = "Артикул"
        Me.itmArt.VisibleIndex = 6
        Me.itmArt.Width = 79
        Me.itmArt.Initialize("itmArt", GetType(String))
        '
        'itmName
        '
        Me.itmName.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 7
        Me.itmName.Width = 279
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmCount
        '
        Me.itmCount.FormatSpecifier = "n"
        Me.itmCount.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCount.Title = "Кол-во"
        Me.itmCount.VisibleIndex = 8
        Me.itmCount.Width = 59
        Me.itmCount.Initialize("itmCount", GetType(Double))
        '
        'itmAuthor
        '
        Me.itmAuthor.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 15
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmVendor
        '
        Me.itmVendor.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmVendor.Title = "Поставщик"
        Me.itmVendor.VisibleIndex = 10
        Me.itmVendor.Width = 123
        Me.itmVendor.Initialize("itmVendor", GetType(String))
        '
        'itmClient
        '
        Me.itmClient.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmClient.Title = "Клиент"
        Me.itmClient.VisibleIndex = 14
        Me.itmClient.Width = 180
        Me.itmClient.Initialize("itmClient", GetType(String))
        '
        'itmState
        '
        Me.itmState.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmState.Title = "Статус"
        Me.itmState.VisibleIndex = 16
        Me.itmState.Initialize("itmState", GetType(String))
        '
        'itmStatusDate
        '
        Me.itmStatusDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmStatusDate.Title = "Дата статуса"
        Me.itmStatusDate.VisibleIndex = 17
        Me.itmStatusDate.Initialize("itmStatusDate", GetType(Date))
        '
        'itmStatDesc
        '
        Me.itmStatDesc.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmStatDesc.Title = "Описание"
        Me.itmStatDesc.VisibleIndex = 19
        Me.itmStatDesc.Width = 192
        Me.itmStatDesc.Initialize("itmStatDesc", GetType(String))
        '
        'itmStatAuth
        '
        Me.itmStatAuth.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmStatAuth.Title = "Автор статуса"
        Me.itmStatAuth.VisibleIndex = 18
        Me.itmStatAuth.Initialize("itmStatAuth", GetType(String))
        '
        'itmComment
        '
        Me.itmComment.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmComment.Title = "Комментарий"
        Me.itmComment.VisibleIndex = 12
        Me.itmComment.Width = 109
        Me.itmComment.Initialize("itmComment", GetType(String))
        '
        'itmCliented
        '
        Me.itmCliented.Title = "Вид"
        Me.itmCliented.VisibleIndex = 13
        Me.itmCliented.Width = 114
        Me.itmCliented.Initialize("itmCliented", GetType(String))
        '
        'itmType
        '
        Me.itmType.Title = "Тип"
        Me.itmType.VisibleIndex = 5
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'reeSum
        '
        Me.reeSum.FormatSpecifier = "n"
        Me.reeSum.Title = "Сумма"
        Me.reeSum.VisibleIndex = 9
        Me.reeSum.Width = 85
        Me.reeSum.Initialize("reeSum", GetType(Double))
        '
        'itmNak
        '
        Me.itmNak.Title = "Накладная"
        Me.itmNak.VisibleIndex = 11
        Me.itmNak.Width = 69
        Me.itmNak.Initialize("itmNak", GetType(Integer))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column18)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column111)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column115)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column19)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column110)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column112)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column113)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column114)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column116)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column117)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column118)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column119)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmDate")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmWH")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmDevision")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmCode")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmArt")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmName")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmCount")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmVendor")
        '
        'celldataRowTemplate1Column115
        '
        Me.celldataRowTemplate1Column115.Initialize("itmClient")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmState")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmStatusDate")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Initialize("itmStatDesc")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.Initialize("itmStatAuth")
        '
        'celldataRowTemplate1Column114
        '
        Me.celldataRowTemplate1Column114.Initialize("itmComment")
        '
        'celldataRowTemplate1Column116
        '
        Me.celldataRowTemplate1Column116.Initialize("itmCliented")
        '
        'celldataRowTemplate1Column117
        '
        Me.celldataRowTemplate1Column117.Initialize("itmType")
        '
        'celldataRowTemplate1Column118
        '
        Me.celldataRowTemplate1Column118.Initialize("reeSum")
        '
        'celldataRowTemplate1Column119
        '
        Me.celldataRowTemplate1Column119.Initialize("itmNak")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column16)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column17)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column18)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column111)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column115)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column19)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column110)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column112)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column113)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column114)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column116)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column117)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column118)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column119)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmDate")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmWH")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmDevision")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmCode")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmArt")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmName")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmCount")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmVendor")
        '
        'cellColumnManagerRow1Column115
        '
        Me.cellColumnManagerRow1Column115.Initialize("itmClient")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmState")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmStatusDate")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmStatDesc")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmStatAuth")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmComment")
        '
        'cellColumnManagerRow1Column116
        '
        Me.cellColumnManagerRow1Column116.Initialize("itmCliented")
        '
        'cellColumnManagerRow1Column117
        '
        Me.cellColumnManagerRow1Column117.Initialize("itmType")
        '
        'cellColumnManagerRow1Column118
        '
        Me.cellColumnManagerRow1Column118.Initialize("reeSum")
        '
        'cellColumnManagerRow1Column119
        '
        Me.cellColumnManagerRow1Column119.Initialize("itmNak")
        '
        'pnlPrimary
        '
        Me.pnlPrimary.ContainerControl = Me
        Me.pnlPrimary.OfficeColorScheme = Janus.Windows.UI.OfficeColorScheme.Managed
        Me.pnlPrimary.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2010
        Me.pnlNavigator.Id = New System.Guid("6cf279a6-44c1-404f-b716-ee95a02d0323")
        Me.pnlPrimary.Panels.Add(Me.pnlNavigator)
        Me.pnlPrimary.BeginPanelInfo()
        Me.pnlPrimary.AddDockPanelInfo(New System.Guid("6cf279a6-44c1-404f-b716-ee95a02d0323"), Janus.Windows.UI.Dock.PanelDockStyle.Left, New System.Drawing.Size(243, 574), True)
        Me.pnlPrimary.AddFloatingPanelInfo(New System.Guid("6cf279a6-44c1-404f-b716-ee95a02d0323"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.pnlPrimary.EndPanelInfo()
        '
        'pnlNavigator
        '
        Me.pnlNavigator.InnerContainer = Me.pnlNavigatorContainer
        Me.pnlNavigator.Location = New System.Drawing.Point(6, 31)
        Me.pnlNavigator.Name = "pnlNavigator"
        Me.pnlNavigator.Size = New System.Drawing.Size(243, 574)
        Me.pnlNavigator.TabIndex = 4
        Me.pnlNavigator.Text = "Навигатор"
        '
        'pnlNavigatorContainer
        '
        Me.pnlNavigatorContainer.Controls.Add(Me.Label4)
        Me.pnlNavigatorContainer.Controls.Add(Me.calEnd)
        Me.pnlNavigatorContainer.Controls.Add(Me.calBegin)
        Me.pnlNavigatorContainer.Controls.Add(Me.Label1)
        Me.pnlNavigatorContainer.Controls.Add(Me.Label2)
        Me.pnlNavigatorContainer.Controls.Add(Me.Label3)
        Me.pnlNavigatorContainer.Controls.Add(Me.rbtNeedAnswer)
        Me.pnlNavigatorContainer.Controls.Add(Me.rbtNulled)
        Me.pnlNavigatorContainer.Controls.Add(Me.rbtDiscarded)
        Me.pnlNavigatorContainer.Controls.Add(Me.rbtAccepted)
        Me.pnlNavigatorContainer.Controls.Add(Me.rbtClientDrop)
        Me.pnlNavigatorContainer.Controls.Add(Me.rbtNeedToSend)
        Me.pnlNavigatorContainer.Controls.Add(Me.rbtNotWorkAgo)
        Me.pnlNavigatorContainer.Controls.Add(Me.rbtNeedToClose)
        Me.pnlNavigatorContainer.Controls.Add(Me.rbtNotWork)
        Me.pnlNavigatorContainer.Controls.Add(Me.rbtAll)
        Me.pnlNavigatorContainer.Controls.Add(Me.cmbType)
        Me.pnlNavigatorContainer.Location = New System.Drawing.Point(1, 23)
        Me.pnlNavigatorContainer.Name = "pnlNavigatorContainer"
        Me.pnlNavigatorContainer.Size = New System.Drawing.Size(237, 550)
        Me.pnlNavigatorContainer.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(114, 384)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "-"
        '
        'calEnd
        '
        Me.calEnd.Enabled = False
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(129, 381)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.Size = New System.Drawing.Size(93, 21)
        Me.calEnd.TabIndex = 6
        '
        'calBegin
        '
        Me.calBegin.Enabled = False
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBegin.Location = New System.Drawing.Point(16, 381)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.Size = New System.Drawing.Size(93, 21)
        Me.calBegin.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 284)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Результаты"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 202)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Клиентские"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Снабжение"
        '
        'rbtNeedAnswer
        '
        Me.rbtNeedAnswer.AutoSize = True
        Me.rbtNeedAnswer.Location = New System.Drawing.Point(21, 227)
        Me.rbtNeedAnswer.Name = "rbtNeedAnswer"
        Me.rbtNeedAnswer.Size = New System.Drawing.Size(160, 17)
        Me.rbtNeedAnswer.TabIndex = 5
        Me.rbtNeedAnswer.Text = "Необходим срочный ответ"
        Me.ToolTip1.SetToolTip(Me.rbtNeedAnswer, "Клиентские рекламации, которым не осущствлена замена (сомнительные)," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "но так же н" &
        "е дано ответа 35-45 дней с момента принятия рекламации." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Необходимо сро" &
        "чно связаться с поставщиком.")
        Me.rbtNeedAnswer.UseVisualStyleBackColor = True
        '
        'rbtNulled
        '
        Me.rbtNulled.AutoSize = True
        Me.rbtNulled.Location = New System.Drawing.Point(21, 348)
        Me.rbtNulled.Name = "rbtNulled"
        Me.rbtNulled.Size = New System.Drawing.Size(104, 17)
        Me.rbtNulled.TabIndex = 5
        Me.rbtNulled.Text = "Аннулированно"
        Me.ToolTip1.SetToolTip(Me.rbtNulled, "Аннулированные рекламации.")
        Me.rbtNulled.UseVisualStyleBackColor = True
        '
        'rbtDiscarded
        '
        Me.rbtDiscarded.AutoSize = True
        Me.rbtDiscarded.Location = New System.Drawing.Point(21, 325)
        Me.rbtDiscarded.Name = "rbtDiscarded"
        Me.rbtDiscarded.Size = New System.Drawing.Size(115, 17)
        Me.rbtDiscarded.TabIndex = 5
        Me.rbtDiscarded.Text = "Отказ в возврате"
        Me.ToolTip1.SetToolTip(Me.rbtDiscarded, "Рекламации по которым поставщик отказал в возврате.")
        Me.rbtDiscarded.UseVisualStyleBackColor = True
        '
        'rbtAccepted
        '
        Me.rbtAccepted.AutoSize = True
        Me.rbtAccepted.Location = New System.Drawing.Point(21, 302)
        Me.rbtAccepted.Name = "rbtAccepted"
        Me.rbtAccepted.Size = New System.Drawing.Size(68, 17)
        Me.rbtAccepted.TabIndex = 5
        Me.rbtAccepted.Text = "Принято"
        Me.ToolTip1.SetToolTip(Me.rbtAccepted, "Рекламации отписанные поставщику. Поставщик имеет право мотивированно" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "отказать в возврате, отписа" &
        "в назад рекламационный товар.")
        Me.rbtAccepted.UseVisualStyleBackColor = True
        '
        'rbtClientDrop
        '
        Me.rbtClientDrop.AutoSize = True
        Me.rbtClientDrop.Location = New System.Drawing.Point(21, 249)
        Me.rbtClientDrop.Name = "rbtClientDrop"
        Me.rbtClientDrop.Size = New System.Drawing.Size(133, 17)
        Me.rbtClientDrop.TabIndex = 5
        Me.rbtClientDrop.Text = "Просрочка по ответу"
        Me.ToolTip1.SetToolTip(Me.rbtClientDrop, "Фактическая просрочка ответа от поставщика. Согласно ЗоЗПП мы обязаны" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "выполнить треб" &
        "ования клиента в независимости от решения поставщика.")
        Me.rbtClientDrop.UseVisualStyleBackColor = True
        '
        'rbtNeedToSend
        '
        Me.rbtNeedToSend.AutoSize = True
        Me.rbtNeedToSend.Location = New System.Drawing.Point(21, 145)
        Me.rbtNeedToSend.Name = "rbtNeedToSend"
        Me.rbtNeedToSend.Size = New System.Drawing.Size(144, 17)
        Me.rbtNeedToSend.TabIndex = 5
        Me.rbtNeedToSend.Text = "Необходимо отправить"
        Me.ToolTip1.SetToolTip(Me.rbtNeedToSend, "Рекламационные товары, не помеченные отделом снабжения" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "как ""отправленные поставщику""," &
        " возможно рекламационный товар " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "потреялся в отделе снабжения.")
        Me.rbtNeedToSend.UseVisualStyleBackColor = True
        '
        'rbtNotWorkAgo
        '
        Me.rbtNotWorkAgo.AutoSize = True
        Me.rbtNotWorkAgo.Location = New System.Drawing.Point(21, 122)
        Me.rbtNotWorkAgo.Name = "rbtNotWorkAgo"
        Me.rbtNotWorkAgo.Size = New System.Drawing.Size(155, 17)
        Me.rbtNotWorkAgo.TabIndex = 5
        Me.rbtNotWorkAgo.Text = "Не приняты более 5 дней"
        Me.ToolTip1.SetToolTip(Me.rbtNotWorkAgo, "Не принятые рекламации созданные более 5 дней назад." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Необходимо связаться со сна" &
        "бжением и уточнить причину" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "отказа принимать рекламационный товар.")
        Me.rbtNotWorkAgo.UseVisualStyleBackColor = True
        '
        'rbtNeedToClose
        '
        Me.rbtNeedToClose.AutoSize = True
        Me.rbtNeedToClose.Location = New System.Drawing.Point(21, 168)
        Me.rbtNeedToClose.Name = "rbtNeedToClose"
        Me.rbtNeedToClose.Size = New System.Drawing.Size(133, 17)
        Me.rbtNeedToClose.TabIndex = 5
        Me.rbtNeedToClose.Text = "Необходимо закрыть"
        Me.ToolTip1.SetToolTip(Me.rbtNeedToClose, "Рекламации отправленные поставщику, но по которым не принято решение." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Пока р" &
        "екламация не закрыта - рекламационный товар числится на складе" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "подразд" &
        "еления.")
        Me.rbtNeedToClose.UseVisualStyleBackColor = True
        '
        'rbtNotWork
        '
        Me.rbtNotWork.AutoSize = True
        Me.rbtNotWork.Checked = True
        Me.rbtNotWork.Location = New System.Drawing.Point(21, 100)
        Me.rbtNotWork.Name = "rbtNotWork"
        Me.rbtNotWork.Size = New System.Drawing.Size(85, 17)
        Me.rbtNotWork.TabIndex = 5
        Me.rbtNotWork.TabStop = True
        Me.rbtNotWork.Text = "Не приняты"
        Me.ToolTip1.SetToolTip(Me.rbtNotWork, "Рекламации которые не приняты снабжением из-за отсутствия " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "рекламационного товара в о" &
        "тделе снабжения.")
        Me.rbtNotWork.UseVisualStyleBackColor = True
        '
        'rbtAll
        '
        Me.rbtAll.AutoSize = True
        Me.rbtAll.Location = New System.Drawing.Point(21, 48)
        Me.rbtAll.Name = "rbtAll"
        Me.rbtAll.Size = New System.Drawing.Size(105, 17)
        Me.rbtAll.TabIndex = 5
        Me.rbtAll.Text = "Все рекламации"
        Me.ToolTip1.SetToolTip(Me.rbtAll, "Полный список всех рекламаций")
        Me.rbtAll.UseVisualStyleBackColor = True
        '
        'cmbType
        '
        Me.cmbType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Items.AddRange(New Object() {"Любой вид товара"})
        Me.cmbType.Location = New System.Drawing.Point(13, 13)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(209, 21)
        Me.cmbType.TabIndex = 5
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeSelected = True
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmID)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDate)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmWH)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDevision)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCode)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmArt)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmName)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCount)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmAuthor)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmVendor)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmClient)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmState)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmStatusDate)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmStatDesc)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmStatAuth)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmComment)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCliented)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmType)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1reeSum)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmNak)
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmID
        '
        Me.cellSummaryRow1itmID.Initialize("itmID")
        '
        'cellSummaryRow1itmDate
        '
        Me.cellSummaryRow1itmDate.Initialize("itmDate")
        '
        'cellSummaryRow1itmWH
        '
        Me.cellSummaryRow1itmWH.Initialize("itmWH")
        '
        'cellSummaryRow1itmDevision
        '
        Me.cellSummaryRow1itmDevision.Initialize("itmDevision")
        '
        'cellSummaryRow1itmCode
        '
        Me.cellSummaryRow1itmCode.Initialize("itmCode")
        '
        'cellSummaryRow1itmArt
        '
        Me.cellSummaryRow1itmArt.Initialize("itmArt")
        '
        'cellSummaryRow1itmName
        '
        Me.cellSummaryRow1itmName.Initialize("itmName")
        '
        'cellSummaryRow1itmCount
        '
        Me.cellSummaryRow1itmCount.Initialize("itmCount")
        '
        'cellSummaryRow1itmAuthor
        '
        Me.cellSummaryRow1itmAuthor.Initialize("itmAuthor")
        '
        'cellSummaryRow1itmVendor
        '
        Me.cellSummaryRow1itmVendor.Initialize("itmVendor")
        '
        'cellSummaryRow1itmClient
        '
        Me.cellSummaryRow1itmClient.Initialize("itmClient")
        '
        'cellSummaryRow1itmState
        '
        Me.cellSummaryRow1itmState.Initialize("itmState")
        '
        'cellSummaryRow1itmStatusDate
        '
        Me.cellSummaryRow1itmStatusDate.Initialize("itmStatusDate")
        '
        'cellSummaryRow1itmStatDesc
        '
        Me.cellSummaryRow1itmStatDesc.Initialize("itmStatDesc")
        '
        'cellSummaryRow1itmStatAuth
        '
        Me.cellSummaryRow1itmStatAuth.Initialize("itmStatAuth")
        '
        'cellSummaryRow1itmComment
        '
        Me.cellSummaryRow1itmComment.Initialize("itmComment")
        '
        'cellSummaryRow1itmCliented
        '
        Me.cellSummaryRow1itmCliented.Initialize("itmCliented")
        '
        'cellSummaryRow1itmType
        '
        Me.cellSummaryRow1itmType.Initialize("itmType")
        '
        'cellSummaryRow1reeSum
        '
        Me.cellSummaryRow1reeSum.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1reeSum.Initialize("reeSum")
        '
        'cellSummaryRow1itmNak
        '
        Me.cellSummaryRow1itmNak.Initialize("itmNak")
        '
        'frmReclamations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1399, 611)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.pnlNavigator)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmReclamations"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Рекламации"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNavigator.ResumeLayout(False)
        Me.pnlNavigatorContainer.ResumeLayout(False)
        Me.pnlNavigatorContainer.PerformLayout()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents itmWH As Xceed.Grid.Column
    Friend WithEvents itmDevision As Xceed.Grid.Column
    Friend WithEvents itmCode As Xceed.Grid.Column
    Friend WithEvents itmArt As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmCount As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents itmVendor As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmClient As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column115 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column115 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmState As Xceed.Grid.Column
    Friend WithEvents itmStatusDate As Xceed.Grid.Column
    Friend WithEvents itmStatDesc As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column112 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column112 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmStatAuth As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column113 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column113 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmComment As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column114 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column114 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmCliented As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column116 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column116 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents pnlPrimary As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents pnlNavigator As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlNavigatorContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents btnSended As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column117 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column117 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnDeleteRrecl As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rbtClientDrop As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNeedToSend As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNotWorkAgo As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNotWork As System.Windows.Forms.RadioButton
    Friend WithEvents rbtAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNeedAnswer As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNeedToClose As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents calBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbtNulled As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDiscarded As System.Windows.Forms.RadioButton
    Friend WithEvents rbtAccepted As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents reeSum As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column118 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column118 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnCloseIt As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmNak As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column119 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column119 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmID As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDate As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmWH As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDevision As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmCode As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmArt As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmName As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmCount As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmAuthor As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmVendor As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmClient As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmState As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmStatusDate As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmStatDesc As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmStatAuth As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmComment As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmCliented As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmType As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1reeSum As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmNak As Xceed.Grid.SummaryCell
End Class
