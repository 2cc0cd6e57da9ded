<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRevision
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRevision))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Без размещения")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("По размещению")
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRevision = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnMonitor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRevisionInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBlank = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDocuments = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPrikaz = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnINV3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnINV19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnActIO = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnLockUnlock = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCloseRevision = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnOpenRev = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSearch = New System.Windows.Forms.ToolStripButton()
        Me.chkDiff = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmCode = New Xceed.Grid.Column()
        Me.itmArt = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmPrice = New Xceed.Grid.Column()
        Me.itmCount = New Xceed.Grid.Column()
        Me.itmDrop = New Xceed.Grid.Column()
        Me.itmOver = New Xceed.Grid.Column()
        Me.itmAdd = New Xceed.Grid.Column()
        Me.itmComment = New Xceed.Grid.Column()
        Me.itmTask = New Xceed.Grid.Column()
        Me.itmDropSumm = New Xceed.Grid.Column()
        Me.itmOverSumm = New Xceed.Grid.Column()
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
        Me.itmRec = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmRecCount = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.itmRecComment = New Xceed.Grid.Column()
        Me.itmPlace = New Xceed.Grid.Column()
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
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmCode = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmArt = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmName = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmPrice = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmCount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDrop = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmOver = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmAdd = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmComment = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmTask = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDropSumm = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmOverSumm = New Xceed.Grid.SummaryCell()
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
        Me.grdTasks = New Xceed.Grid.GridControl()
        Me.taskID = New Xceed.Grid.Column()
        Me.taskManager = New Xceed.Grid.Column()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column11 = New Xceed.Grid.DataCell()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.toolTasks = New System.Windows.Forms.ToolStrip()
        Me.btnNewTask = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnTaskDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnTaskRef = New System.Windows.Forms.ToolStripButton()
        Me.chkActiveTask = New System.Windows.Forms.ToolStripButton()
        Me.components = New System.ComponentModel.Container()
        Me.ctxTask = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnTaskPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTaskAccept = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.treePlaces = New System.Windows.Forms.TreeView()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolTasks.SuspendLayout()
        Me.ctxTask.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.mnuRevision, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.txtSearch, Me.btnSearch, Me.chkDiff})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1195, 25)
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
        'mnuRevision
        '
        Me.mnuRevision.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnMonitor, Me.ToolStripSeparator6, Me.btnRevisionInfo, Me.btnBlank, Me.mnuDocuments, Me.ToolStripSeparator4, Me.btnLockUnlock, Me.btnCloseRevision, Me.btnOpenRev})
        Me.mnuRevision.Name = "mnuRevision"
        Me.mnuRevision.Size = New System.Drawing.Size(64, 22)
        Me.mnuRevision.Text = "Ревизия"
        '
        'btnMonitor
        '
        Me.btnMonitor.Image = CType(resources.GetObject("btnMonitor.Image"), System.Drawing.Image)
        Me.btnMonitor.Name = "btnMonitor"
        Me.btnMonitor.Size = New System.Drawing.Size(221, 22)
        Me.btnMonitor.Text = "Монитор ревизии"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(218, 6)
        '
        'btnRevisionInfo
        '
        Me.btnRevisionInfo.Name = "btnRevisionInfo"
        Me.btnRevisionInfo.Size = New System.Drawing.Size(221, 22)
        Me.btnRevisionInfo.Text = "Параметры ревизии"
        '
        'btnBlank
        '
        Me.btnBlank.Name = "btnBlank"
        Me.btnBlank.Size = New System.Drawing.Size(221, 22)
        Me.btnBlank.Text = "Бланк ревизии"
        '
        'mnuDocuments
        '
        Me.mnuDocuments.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPrikaz, Me.ToolStripSeparator5, Me.btnINV3, Me.btnINV19, Me.btnActIO})
        Me.mnuDocuments.Name = "mnuDocuments"
        Me.mnuDocuments.Size = New System.Drawing.Size(221, 22)
        Me.mnuDocuments.Text = "Документы"
        '
        'btnPrikaz
        '
        Me.btnPrikaz.Name = "btnPrikaz"
        Me.btnPrikaz.Size = New System.Drawing.Size(322, 22)
        Me.btnPrikaz.Text = "Приказ о проведении ревизии"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(319, 6)
        '
        'btnINV3
        '
        Me.btnINV3.Name = "btnINV3"
        Me.btnINV3.Size = New System.Drawing.Size(322, 22)
        Me.btnINV3.Text = "Инвентаризационная опись (форма ИНВ-3)"
        '
        'btnINV19
        '
        Me.btnINV19.Name = "btnINV19"
        Me.btnINV19.Size = New System.Drawing.Size(322, 22)
        Me.btnINV19.Text = "Инвентаризационная опись (форма ИНВ-19)"
        '
        'btnActIO
        '
        Me.btnActIO.Name = "btnActIO"
        Me.btnActIO.Size = New System.Drawing.Size(322, 22)
        Me.btnActIO.Text = "Акт приема-передачи ТМЦ"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(218, 6)
        '
        'btnLockUnlock
        '
        Me.btnLockUnlock.Image = CType(resources.GetObject("btnLockUnlock.Image"), System.Drawing.Image)
        Me.btnLockUnlock.Name = "btnLockUnlock"
        Me.btnLockUnlock.Size = New System.Drawing.Size(221, 22)
        Me.btnLockUnlock.Text = "Заблокировать изменения"
        '
        'btnCloseRevision
        '
        Me.btnCloseRevision.Image = CType(resources.GetObject("btnCloseRevision.Image"), System.Drawing.Image)
        Me.btnCloseRevision.Name = "btnCloseRevision"
        Me.btnCloseRevision.Size = New System.Drawing.Size(221, 22)
        Me.btnCloseRevision.Text = "Закрыть ревизию"
        '
        'btnOpenRev
        '
        Me.btnOpenRev.Image = CType(resources.GetObject("btnOpenRev.Image"), System.Drawing.Image)
        Me.btnOpenRev.Name = "btnOpenRev"
        Me.btnOpenRev.Size = New System.Drawing.Size(221, 22)
        Me.btnOpenRev.Text = "Открыть ревизию"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(45, 22)
        Me.ToolStripLabel1.Text = "Поиск:"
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
        Me.btnSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(23, 22)
        Me.btnSearch.Text = "Поиск"
        '
        'chkDiff
        '
        Me.chkDiff.Checked = True
        Me.chkDiff.CheckOnClick = True
        Me.chkDiff.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDiff.Name = "chkDiff"
        Me.chkDiff.Size = New System.Drawing.Size(126, 22)
        Me.chkDiff.Text = "Только расхождения"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmCode)
        Me.grdItems.Columns.Add(Me.itmArt)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmPrice)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.Columns.Add(Me.itmDrop)
        Me.grdItems.Columns.Add(Me.itmOver)
        Me.grdItems.Columns.Add(Me.itmAdd)
        Me.grdItems.Columns.Add(Me.itmComment)
        Me.grdItems.Columns.Add(Me.itmTask)
        Me.grdItems.Columns.Add(Me.itmDropSumm)
        Me.grdItems.Columns.Add(Me.itmOverSumm)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.DetailGridTemplates.Add(Me.detailGridTemplate1)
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
        Me.grdItems.SingleClickEdit = True
        Me.grdItems.Size = New System.Drawing.Size(679, 675)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmCode
        '
        Me.itmCode.Title = "Код"
        Me.itmCode.VisibleIndex = 0
        Me.itmCode.Width = 47
        Me.itmCode.Initialize("itmCode", GetType(Integer))
        '
        'itmArt
        '
        Me.itmArt.Title = "Артикул"
        Me.itmArt.VisibleIndex = 1
        Me.itmArt.Initialize("itmArt", GetType(String))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 2
        Me.itmName.Width = 361
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmPrice
        '
        Me.itmPrice.FormatSpecifier = "n"
        Me.itmPrice.Title = "Цена"
        Me.itmPrice.VisibleIndex = 3
        Me.itmPrice.Width = 74
        Me.itmPrice.Initialize("itmPrice", GetType(Double))
        '
        'itmCount
        '
        Me.itmCount.Title = "Остаток"
        Me.itmCount.VisibleIndex = 4
        Me.itmCount.Width = 56
        Me.itmCount.Initialize("itmCount", GetType(Double))
        '
        'itmDrop
        '
        Me.itmDrop.Title = "Недостача"
        Me.itmDrop.VisibleIndex = 5
        Me.itmDrop.Width = 48
        Me.itmDrop.Initialize("itmDrop", GetType(Double))
        '
        'itmOver
        '
        Me.itmOver.Title = "Излишки"
        Me.itmOver.VisibleIndex = 7
        Me.itmOver.Width = 51
        Me.itmOver.Initialize("itmOver", GetType(Double))
        '
        'itmAdd
        '
        Me.itmAdd.Title = "Добавить"
        Me.itmAdd.VisibleIndex = 9
        Me.itmAdd.Width = 54
        Me.itmAdd.Initialize("itmAdd", GetType(Double))
        '
        'itmComment
        '
        Me.itmComment.Title = "Комментарий"
        Me.itmComment.VisibleIndex = 10
        Me.itmComment.Width = 168
        Me.itmComment.Initialize("itmComment", GetType(String))
        '
        'itmTask
        '
        Me.itmTask.Title = "Задача"
        Me.itmTask.VisibleIndex = 11
        Me.itmTask.Width = 51
        Me.itmTask.Initialize("itmTask", GetType(Integer))
        '
        'itmDropSumm
        '
        Me.itmDropSumm.FormatSpecifier = "n"
        Me.itmDropSumm.Title = "Сумма недостачи"
        Me.itmDropSumm.VisibleIndex = 6
        Me.itmDropSumm.Width = 71
        Me.itmDropSumm.Initialize("itmDropSumm", GetType(Double))
        '
        'itmOverSumm
        '
        Me.itmOverSumm.FormatSpecifier = "n"
        Me.itmOverSumm.Title = "Сумма излишков"
        Me.itmOverSumm.VisibleIndex = 8
        Me.itmOverSumm.Width = 71
        Me.itmOverSumm.Initialize("itmOverSumm", GetType(Double))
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
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.[Top]
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmCode")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmArt")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmName")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmPrice")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmCount")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.ForeColor = System.Drawing.Color.Crimson
        Me.celldataRowTemplate1Column15.Initialize("itmDrop")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.ForeColor = System.Drawing.Color.DodgerBlue
        Me.celldataRowTemplate1Column16.Initialize("itmOver")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmAdd")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmComment")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmTask")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.ForeColor = System.Drawing.Color.Crimson
        Me.celldataRowTemplate1Column110.Initialize("itmDropSumm")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.ForeColor = System.Drawing.Color.DodgerBlue
        Me.celldataRowTemplate1Column111.Initialize("itmOverSumm")
        '
        'detailGridTemplate1
        '
        Me.detailGridTemplate1.Collapsed = True
        Me.detailGridTemplate1.Columns.Add(Me.itmRec)
        Me.detailGridTemplate1.Columns.Add(Me.itmDate)
        Me.detailGridTemplate1.Columns.Add(Me.itmRecCount)
        Me.detailGridTemplate1.Columns.Add(Me.itmAuthor)
        Me.detailGridTemplate1.Columns.Add(Me.itmRecComment)
        Me.detailGridTemplate1.Columns.Add(Me.itmPlace)
        Me.detailGridTemplate1.DataRowTemplate = Me.dataRowTemplate2
        Me.detailGridTemplate1.HeaderRows.Add(Me.ColumnManagerRow2)
        '
        'itmRec
        '
        Me.itmRec.Title = "Рег. №"
        Me.itmRec.VisibleIndex = 0
        Me.itmRec.Width = 57
        Me.itmRec.Initialize("itmRec", GetType(Integer))
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "g"
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 3
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmRecCount
        '
        Me.itmRecCount.Title = "Кол-во"
        Me.itmRecCount.VisibleIndex = 4
        Me.itmRecCount.Width = 67
        Me.itmRecCount.Initialize("itmRecCount", GetType(Double))
        '
        'itmAuthor
        '
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 5
        Me.itmAuthor.Width = 107
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmRecComment
        '
        Me.itmRecComment.Title = "Комментарий"
        Me.itmRecComment.VisibleIndex = 2
        Me.itmRecComment.Width = 304
        Me.itmRecComment.Initialize("itmRecComment", GetType(String))
        '
        'itmPlace
        '
        Me.itmPlace.Title = "Размещение"
        Me.itmPlace.VisibleIndex = 1
        Me.itmPlace.Initialize("itmPlace", GetType(String))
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
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.[Top]
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("itmRec")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("itmDate")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("itmRecCount")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("itmAuthor")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Initialize("itmRecComment")
        '
        'celldataRowTemplate2Column15
        '
        Me.celldataRowTemplate2Column15.Initialize("itmPlace")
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
        Me.cellColumnManagerRow2Column1.Initialize("itmRec")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("itmDate")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("itmRecCount")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("itmAuthor")
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("itmRecComment")
        '
        'cellColumnManagerRow2Column15
        '
        Me.cellColumnManagerRow2Column15.Initialize("itmPlace")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCode)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmArt)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmName)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmPrice)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCount)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDrop)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmOver)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmAdd)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmComment)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmTask)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDropSumm)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmOverSumm)
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.[Top]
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
        'cellSummaryRow1itmPrice
        '
        Me.cellSummaryRow1itmPrice.Initialize("itmPrice")
        '
        'cellSummaryRow1itmCount
        '
        Me.cellSummaryRow1itmCount.Initialize("itmCount")
        '
        'cellSummaryRow1itmDrop
        '
        Me.cellSummaryRow1itmDrop.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmDrop.Initialize("itmDrop")
        '
        'cellSummaryRow1itmOver
        '
        Me.cellSummaryRow1itmOver.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmOver.Initialize("itmOver")
        '
        'cellSummaryRow1itmAdd
        '
        Me.cellSummaryRow1itmAdd.Initialize("itmAdd")
        '
        'cellSummaryRow1itmComment
        '
        Me.cellSummaryRow1itmComment.Initialize("itmComment")
        '
        'cellSummaryRow1itmTask
        '
        Me.cellSummaryRow1itmTask.Initialize("itmTask")
        '
        'cellSummaryRow1itmDropSumm
        '
        Me.cellSummaryRow1itmDropSumm.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmDropSumm.Initialize("itmDropSumm")
        '
        'cellSummaryRow1itmOverSumm
        '
        Me.cellSummaryRow1itmOverSumm.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmOverSumm.Initialize("itmOverSumm")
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
        Me.cellColumnManagerRow1Column1.Initialize("itmCode")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmArt")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmName")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmPrice")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmCount")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmDrop")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmOver")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmAdd")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmComment")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmTask")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmDropSumm")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmOverSumm")
        '
        'grdTasks
        '
        Me.grdTasks.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdTasks.Columns.Add(Me.taskID)
        Me.grdTasks.Columns.Add(Me.taskManager)
        Me.grdTasks.DataRowTemplate = Me.dataRowTemplate3
        Me.grdTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdTasks.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.grdTasks.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.grdTasks.GridLineColor = System.Drawing.Color.LightGray
        Me.grdTasks.HideSelection = True
        Me.grdTasks.Location = New System.Drawing.Point(0, 25)
        Me.grdTasks.Name = "grdTasks"
        Me.grdTasks.ReadOnly = True
        Me.grdTasks.RowSelectorPane.Visible = False
        Me.grdTasks.Size = New System.Drawing.Size(254, 650)
        Me.grdTasks.TabIndex = 1
        Me.grdTasks.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'taskID
        '
        Me.taskID.Title = "Задача"
        Me.taskID.VisibleIndex = 0
        Me.taskID.Width = 46
        Me.taskID.Initialize("taskID", GetType(Integer))
        '
        'taskManager
        '
        Me.taskManager.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.taskManager.Title = "Сотрудник"
        Me.taskManager.VisibleIndex = 1
        Me.taskManager.Width = 181
        Me.taskManager.Initialize("taskManager", GetType(String))
        '
        'dataRowTemplate3
        '
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column1)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column11)
        Me.dataRowTemplate3.MinHeight = 21
        Me.dataRowTemplate3.VerticalAlignment = Xceed.Grid.VerticalAlignment.[Top]
        '
        'celldataRowTemplate3Column1
        '
        Me.celldataRowTemplate3Column1.Initialize("taskID")
        '
        'celldataRowTemplate3Column11
        '
        Me.celldataRowTemplate3Column11.Initialize("taskManager")
        '
        'GroupByRow2
        '
        Me.GroupByRow2.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column1)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column11)
        '
        'cellColumnManagerRow3Column1
        '
        Me.cellColumnManagerRow3Column1.Initialize("taskID")
        '
        'cellColumnManagerRow3Column11
        '
        Me.cellColumnManagerRow3Column11.Initialize("taskManager")
        '
        'toolTasks
        '
        Me.toolTasks.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNewTask, Me.ToolStripSeparator7, Me.btnTaskDelete, Me.ToolStripSeparator8, Me.btnTaskRef, Me.chkActiveTask})
        Me.toolTasks.Location = New System.Drawing.Point(0, 0)
        Me.toolTasks.Name = "toolTasks"
        Me.toolTasks.Size = New System.Drawing.Size(254, 25)
        Me.toolTasks.TabIndex = 0
        Me.toolTasks.Text = "ToolStrip1"
        '
        'btnNewTask
        '
        Me.btnNewTask.Image = CType(resources.GetObject("btnNewTask.Image"), System.Drawing.Image)
        Me.btnNewTask.Name = "btnNewTask"
        Me.btnNewTask.Size = New System.Drawing.Size(100, 22)
        Me.btnNewTask.Text = "Новая задача"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnTaskDelete
        '
        Me.btnTaskDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTaskDelete.Image = CType(resources.GetObject("btnTaskDelete.Image"), System.Drawing.Image)
        Me.btnTaskDelete.Name = "btnTaskDelete"
        Me.btnTaskDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnTaskDelete.Text = "Удалить"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'btnTaskRef
        '
        Me.btnTaskRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTaskRef.Image = CType(resources.GetObject("btnTaskRef.Image"), System.Drawing.Image)
        Me.btnTaskRef.Name = "btnTaskRef"
        Me.btnTaskRef.Size = New System.Drawing.Size(23, 22)
        Me.btnTaskRef.Text = "Обновить"
        '
        'chkActiveTask
        '
        Me.chkActiveTask.Checked = True
        Me.chkActiveTask.CheckOnClick = True
        Me.chkActiveTask.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActiveTask.Name = "chkActiveTask"
        Me.chkActiveTask.Size = New System.Drawing.Size(65, 22)
        Me.chkActiveTask.Text = "Активные"
        '
        'ctxTask
        '
        Me.ctxTask.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTaskPrint, Me.btnTaskAccept})
        Me.ctxTask.Name = "ctxTask"
        Me.ctxTask.Size = New System.Drawing.Size(232, 48)
        '
        'btnTaskPrint
        '
        Me.btnTaskPrint.Image = CType(resources.GetObject("btnTaskPrint.Image"), System.Drawing.Image)
        Me.btnTaskPrint.Name = "btnTaskPrint"
        Me.btnTaskPrint.Size = New System.Drawing.Size(231, 22)
        Me.btnTaskPrint.Text = "Печать задачи"
        '
        'btnTaskAccept
        '
        Me.btnTaskAccept.Image = CType(resources.GetObject("btnTaskAccept.Image"), System.Drawing.Image)
        Me.btnTaskAccept.Name = "btnTaskAccept"
        Me.btnTaskAccept.Size = New System.Drawing.Size(231, 22)
        Me.btnTaskAccept.Text = "Пометить как выполненную"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.treePlaces)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitContainerControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1195, 675)
        Me.SplitContainerControl1.SplitterPosition = 238
        Me.SplitContainerControl1.TabIndex = 6
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'treePlaces
        '
        Me.treePlaces.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.treePlaces.CheckBoxes = True
        Me.treePlaces.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treePlaces.Location = New System.Drawing.Point(0, 0)
        Me.treePlaces.Name = "treePlaces"
        TreeNode1.Name = "nodeNo"
        TreeNode1.Text = "Без размещения"
        TreeNode2.Name = "nodeByPlace"
        TreeNode2.Text = "По размещению"
        Me.treePlaces.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2})
        Me.treePlaces.Size = New System.Drawing.Size(238, 675)
        Me.treePlaces.TabIndex = 2
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.grdItems)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.grdTasks)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.toolTasks)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(945, 675)
        Me.SplitContainerControl2.SplitterPosition = 254
        Me.SplitContainerControl2.TabIndex = 2
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'frmRevision
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1201, 706)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmRevision"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Ревизия"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolTasks.ResumeLayout(False)
        Me.toolTasks.PerformLayout()
        Me.ctxTask.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmCode As Xceed.Grid.Column
    Friend WithEvents itmArt As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmPrice As Xceed.Grid.Column
    Friend WithEvents itmCount As Xceed.Grid.Column
    Friend WithEvents itmDrop As Xceed.Grid.Column
    Friend WithEvents itmOver As Xceed.Grid.Column
    Friend WithEvents itmAdd As Xceed.Grid.Column
    Friend WithEvents itmComment As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuRevision As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnRevisionInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnLockUnlock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocuments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPrikaz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents detailGridTemplate1 As Xceed.Grid.DetailGrid
    Friend WithEvents itmRec As Xceed.Grid.Column
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents itmRecCount As Xceed.Grid.Column
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents itmRecComment As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column14 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnCloseRevision As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnINV3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnINV19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnActIO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMonitor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkDiff As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdTasks As Xceed.Grid.GridControl
    Friend WithEvents taskID As Xceed.Grid.Column
    Friend WithEvents taskManager As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate3 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate3Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column11 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow3Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents toolTasks As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNewTask As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents itmTask As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnTaskDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnTaskRef As System.Windows.Forms.ToolStripButton
    Friend WithEvents ctxTask As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnTaskPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTaskAccept As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkActiveTask As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOpenRev As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnBlank As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmDropSumm As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmOverSumm As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmCode As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmArt As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmName As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmPrice As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmCount As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDrop As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmOver As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmAdd As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmComment As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmTask As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDropSumm As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmOverSumm As Xceed.Grid.SummaryCell
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents itmPlace As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents treePlaces As System.Windows.Forms.TreeView
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
End Class
