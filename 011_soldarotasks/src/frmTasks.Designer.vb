<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTasks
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTasks))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.btnCompleted = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSearch = New System.Windows.Forms.ToolStripButton()
        Me.btnFullSearch = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDoMoved = New System.Windows.Forms.ToolStripButton()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.rbtTaskForMe = New System.Windows.Forms.RadioButton()
        Me.rbtTaskForOther = New System.Windows.Forms.RadioButton()
        Me.rbtMy = New System.Windows.Forms.RadioButton()
        Me.rbtAll = New System.Windows.Forms.RadioButton()
        Me.treeStatus = New System.Windows.Forms.TreeView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.calEnd = New System.Windows.Forms.DateTimePicker()
        Me.calBegin = New System.Windows.Forms.DateTimePicker()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.itmTitle = New Xceed.Grid.Column()
        Me.itmSource = New Xceed.Grid.Column()
        Me.itmTill = New Xceed.Grid.Column()
        Me.itmGroup = New Xceed.Grid.Column()
        Me.itmManagers = New Xceed.Grid.Column()
        Me.itmUnread = New Xceed.Grid.Column()
        Me.itmUnbegin = New Xceed.Grid.Column()
        Me.itmUnComplete = New Xceed.Grid.Column()
        Me.itmProgress = New Xceed.Grid.Column()
        Me.itmDuration = New Xceed.Grid.Column()
        Me.itmFlag = New Xceed.Grid.Column()
        Me.itmBegins = New Xceed.Grid.Column()
        Me.itmAtt = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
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
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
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
        Me.ctxManagers = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnRemoveFromWorkers = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxManagers.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.btnNew, Me.btnCompleted, Me.btnDelete, Me.ToolStripSeparator3, Me.txtSearch, Me.btnSearch, Me.btnFullSearch, Me.ToolStripSeparator4, Me.btnDoMoved})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1343, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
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
        'btnNew
        '
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(100, 22)
        Me.btnNew.Text = "Новая задача"
        '
        'btnCompleted
        '
        Me.btnCompleted.Image = CType(resources.GetObject("btnCompleted.Image"), System.Drawing.Image)
        Me.btnCompleted.Name = "btnCompleted"
        Me.btnCompleted.Size = New System.Drawing.Size(142, 22)
        Me.btnCompleted.Text = "Выполненная задача"
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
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
        'btnFullSearch
        '
        Me.btnFullSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFullSearch.Image = CType(resources.GetObject("btnFullSearch.Image"), System.Drawing.Image)
        Me.btnFullSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFullSearch.Name = "btnFullSearch"
        Me.btnFullSearch.Size = New System.Drawing.Size(23, 22)
        Me.btnFullSearch.Text = "Полный поиск"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnDoMoved
        '
        Me.btnDoMoved.Image = CType(resources.GetObject("btnDoMoved.Image"), System.Drawing.Image)
        Me.btnDoMoved.Name = "btnDoMoved"
        Me.btnDoMoved.Size = New System.Drawing.Size(121, 22)
        Me.btnDoMoved.Text = "Отложить задачу"
        Me.btnDoMoved.Visible = False
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtTaskForMe)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtTaskForOther)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtMy)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtAll)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.treeStatus)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.calEnd)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.calBegin)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1343, 623)
        Me.SplitContainerControl1.SplitterPosition = 240
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'rbtTaskForMe
        '
        Me.rbtTaskForMe.AutoSize = True
        Me.rbtTaskForMe.Location = New System.Drawing.Point(10, 78)
        Me.rbtTaskForMe.Name = "rbtTaskForMe"
        Me.rbtTaskForMe.Size = New System.Drawing.Size(129, 17)
        Me.rbtTaskForMe.TabIndex = 2
        Me.rbtTaskForMe.Text = "Поручения для меня"
        Me.rbtTaskForMe.UseVisualStyleBackColor = True
        '
        'rbtTaskForOther
        '
        Me.rbtTaskForOther.AutoSize = True
        Me.rbtTaskForOther.Location = New System.Drawing.Point(10, 55)
        Me.rbtTaskForOther.Name = "rbtTaskForOther"
        Me.rbtTaskForOther.Size = New System.Drawing.Size(102, 17)
        Me.rbtTaskForOther.TabIndex = 2
        Me.rbtTaskForOther.Text = "Мои поручения"
        Me.rbtTaskForOther.UseVisualStyleBackColor = True
        '
        'rbtMy
        '
        Me.rbtMy.AutoSize = True
        Me.rbtMy.Location = New System.Drawing.Point(10, 32)
        Me.rbtMy.Name = "rbtMy"
        Me.rbtMy.Size = New System.Drawing.Size(84, 17)
        Me.rbtMy.TabIndex = 2
        Me.rbtMy.Text = "Мои задачи"
        Me.rbtMy.UseVisualStyleBackColor = True
        '
        'rbtAll
        '
        Me.rbtAll.AutoSize = True
        Me.rbtAll.Checked = True
        Me.rbtAll.Location = New System.Drawing.Point(10, 9)
        Me.rbtAll.Name = "rbtAll"
        Me.rbtAll.Size = New System.Drawing.Size(81, 17)
        Me.rbtAll.TabIndex = 2
        Me.rbtAll.TabStop = True
        Me.rbtAll.Text = "Все задачи"
        Me.rbtAll.UseVisualStyleBackColor = True
        '
        'treeStatus
        '
        Me.treeStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.treeStatus.FullRowSelect = True
        Me.treeStatus.HideSelection = False
        Me.treeStatus.Location = New System.Drawing.Point(5, 101)
        Me.treeStatus.Name = "treeStatus"
        Me.treeStatus.Size = New System.Drawing.Size(234, 369)
        Me.treeStatus.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(105, 227)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "-"
        '
        'calEnd
        '
        Me.calEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.calEnd.Enabled = False
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(128, 476)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.Size = New System.Drawing.Size(96, 21)
        Me.calEnd.TabIndex = 1
        '
        'calBegin
        '
        Me.calBegin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.calBegin.Enabled = False
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBegin.Location = New System.Drawing.Point(14, 476)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.Size = New System.Drawing.Size(96, 21)
        Me.calBegin.TabIndex = 1
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.Columns.Add(Me.itmTitle)
        Me.grdItems.Columns.Add(Me.itmSource)
        Me.grdItems.Columns.Add(Me.itmTill)
        Me.grdItems.Columns.Add(Me.itmGroup)
        Me.grdItems.Columns.Add(Me.itmManagers)
        Me.grdItems.Columns.Add(Me.itmUnread)
        Me.grdItems.Columns.Add(Me.itmUnbegin)
        Me.grdItems.Columns.Add(Me.itmUnComplete)
        Me.grdItems.Columns.Add(Me.itmProgress)
        Me.grdItems.Columns.Add(Me.itmDuration)
        Me.grdItems.Columns.Add(Me.itmFlag)
        Me.grdItems.Columns.Add(Me.itmBegins)
        Me.grdItems.Columns.Add(Me.itmAtt)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(0, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1091, 623)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.itmID.Title = "Номер"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 44
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "g"
        Me.itmDate.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 1
        Me.itmDate.Width = 90
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmAuthor
        '
        Me.itmAuthor.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 4
        Me.itmAuthor.Width = 118
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmTitle
        '
        Me.itmTitle.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.itmTitle.Title = "Задача"
        Me.itmTitle.VisibleIndex = 10
        Me.itmTitle.Width = 495
        Me.itmTitle.Initialize("itmTitle", GetType(String))
        '
        'itmSource
        '
        Me.itmSource.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.itmSource.Title = "Источник"
        Me.itmSource.VisibleIndex = 15
        Me.itmSource.Width = 96
        Me.itmSource.WordWrap = False
        Me.itmSource.Initialize("itmSource", GetType(String))
        '
        'itmTill
        '
        Me.itmTill.FormatSpecifier = "g"
        Me.itmTill.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.itmTill.Title = "Срок"
        Me.itmTill.VisibleIndex = 3
        Me.itmTill.Initialize("itmTill", GetType(Date))
        '
        'itmGroup
        '
        Me.itmGroup.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.itmGroup.Title = "Группа"
        Me.itmGroup.VisibleIndex = 5
        Me.itmGroup.Width = 158
        Me.itmGroup.Initialize("itmGroup", GetType(String))
        '
        'itmManagers
        '
        Me.itmManagers.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.itmManagers.Title = "Исполнители"
        Me.itmManagers.VisibleIndex = 11
        Me.itmManagers.Width = 176
        Me.itmManagers.Initialize("itmManagers", GetType(String))
        '
        'itmUnread
        '
        Me.itmUnread.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.itmUnread.Title = "Не ознакомилось"
        Me.itmUnread.VisibleIndex = 12
        Me.itmUnread.Width = 50
        Me.itmUnread.Initialize("itmUnread", GetType(Integer))
        '
        'itmUnbegin
        '
        Me.itmUnbegin.Title = "Не начали"
        Me.itmUnbegin.VisibleIndex = 13
        Me.itmUnbegin.Width = 50
        Me.itmUnbegin.Initialize("itmUnbegin", GetType(Integer))
        '
        'itmUnComplete
        '
        Me.itmUnComplete.Title = "Не выполнили"
        Me.itmUnComplete.VisibleIndex = 14
        Me.itmUnComplete.Width = 50
        Me.itmUnComplete.Initialize("itmUnComplete", GetType(Integer))
        '
        'itmProgress
        '
        Me.itmProgress.FormatSpecifier = "0\%"
        Me.itmProgress.Title = "Прогресс"
        Me.itmProgress.VisibleIndex = 6
        Me.itmProgress.Width = 46
        Me.itmProgress.Initialize("itmProgress", GetType(Integer))
        '
        'itmDuration
        '
        Me.itmDuration.Title = "В работе, дн."
        Me.itmDuration.VisibleIndex = 7
        Me.itmDuration.Width = 43
        Me.itmDuration.Initialize("itmDuration", GetType(Double))
        '
        'itmFlag
        '
        Me.itmFlag.HorizontalAlignment = CType(1, Xceed.Grid.HorizontalAlignment)
        Me.itmFlag.Title = "Флаг"
        Me.itmFlag.VisibleIndex = 8
        Me.itmFlag.Width = 21
        Me.itmFlag.WordWrap = False
        Me.itmFlag.Initialize("itmFlag", GetType(System.Drawing.Image))
        '
        'itmBegins
        '
        Me.itmBegins.FormatSpecifier = "g"
        Me.itmBegins.Title = "Начать"
        Me.itmBegins.VisibleIndex = 2
        Me.itmBegins.Initialize("itmBegins", GetType(Date))
        '
        'itmAtt
        '
        Me.itmAtt.HorizontalAlignment = CType(1, Xceed.Grid.HorizontalAlignment)
        Me.itmAtt.Title = "Вложения"
        Me.itmAtt.VisibleIndex = 9
        Me.itmAtt.Width = 21
        Me.itmAtt.WordWrap = False
        Me.itmAtt.Initialize("itmAtt", GetType(System.Drawing.Image))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.AutoHeightMode = CType(2, Xceed.Grid.AutoHeightMode)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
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
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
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
        Me.celldataRowTemplate1Column12.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmTitle")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmSource")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmTill")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmGroup")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmManagers")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmUnread")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmUnbegin")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmUnComplete")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmProgress")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Initialize("itmDuration")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.Initialize("itmFlag")
        '
        'celldataRowTemplate1Column114
        '
        Me.celldataRowTemplate1Column114.Initialize("itmBegins")
        '
        'celldataRowTemplate1Column115
        '
        Me.celldataRowTemplate1Column115.Initialize("itmAtt")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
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
        Me.cellColumnManagerRow1Column12.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmTitle")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmSource")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmTill")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmGroup")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmManagers")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmUnread")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmUnbegin")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmUnComplete")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmProgress")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmDuration")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmFlag")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmBegins")
        '
        'cellColumnManagerRow1Column115
        '
        Me.cellColumnManagerRow1Column115.Initialize("itmAtt")
        '
        'ctxManagers
        '
        Me.ctxManagers.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRemoveFromWorkers})
        Me.ctxManagers.Name = "ctxManagers"
        Me.ctxManagers.Size = New System.Drawing.Size(228, 26)
        '
        'btnRemoveFromWorkers
        '
        Me.btnRemoveFromWorkers.Name = "btnRemoveFromWorkers"
        Me.btnRemoveFromWorkers.Size = New System.Drawing.Size(227, 22)
        Me.btnRemoveFromWorkers.Text = "Удалиться из исполнителей"
        '
        'frmTasks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1349, 654)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmTasks"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Задачи"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxManagers.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents itmTitle As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents calBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents itmSource As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmTill As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmGroup As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnFullSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmManagers As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmUnread As Xceed.Grid.Column
    Friend WithEvents itmUnbegin As Xceed.Grid.Column
    Friend WithEvents itmUnComplete As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmProgress As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmDuration As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column112 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column112 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents treeStatus As System.Windows.Forms.TreeView
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents rbtTaskForMe As System.Windows.Forms.RadioButton
    Friend WithEvents rbtTaskForOther As System.Windows.Forms.RadioButton
    Friend WithEvents rbtMy As System.Windows.Forms.RadioButton
    Friend WithEvents rbtAll As System.Windows.Forms.RadioButton
    Friend WithEvents itmFlag As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column113 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column113 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmBegins As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column114 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column114 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmAtt As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column115 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column115 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnCompleted As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDoMoved As System.Windows.Forms.ToolStripButton
    Friend WithEvents ctxManagers As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnRemoveFromWorkers As System.Windows.Forms.ToolStripMenuItem
End Class
