<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutputCollectPack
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOutputCollectPack))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.grdTasks = New Xceed.Grid.GridControl()
        Me.tskID = New Xceed.Grid.Column()
        Me.tskManager = New Xceed.Grid.Column()
        Me.tskDuration = New Xceed.Grid.Column()
        Me.tskCount = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.toolTasks = New System.Windows.Forms.ToolStrip()
        Me.btnPrintTasks = New System.Windows.Forms.ToolStripButton()
        Me.btnTasksAccept = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDeleteTask = New System.Windows.Forms.ToolStripButton()
        Me.btnRefreshTasks = New System.Windows.Forms.ToolStripButton()
        Me.tabSource = New DevExpress.XtraTab.XtraTabControl()
        Me.tapPerGood = New DevExpress.XtraTab.XtraTabPage()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmCode = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmCount = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.grdQueueDetails = New Xceed.Grid.DetailGrid()
        Me.qID = New Xceed.Grid.Column()
        Me.qSrcDev = New Xceed.Grid.Column()
        Me.qCount = New Xceed.Grid.Column()
        Me.qMust = New Xceed.Grid.Column()
        Me.qDest = New Xceed.Grid.Column()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column14 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.tapPerDest = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.treeObjects = New System.Windows.Forms.TreeView()
        Me.grdQueue = New Xceed.Grid.GridControl()
        Me.pdID = New Xceed.Grid.Column()
        Me.pdArt = New Xceed.Grid.Column()
        Me.pdName = New Xceed.Grid.Column()
        Me.pdSource = New Xceed.Grid.Column()
        Me.pdDest = New Xceed.Grid.Column()
        Me.pdDestDev = New Xceed.Grid.Column()
        Me.pdCount = New Xceed.Grid.Column()
        Me.dataRowTemplate4 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate4Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column16 = New Xceed.Grid.DataCell()
        Me.GroupByRow3 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow4Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.toolQueue = New System.Windows.Forms.ToolStrip()
        Me.mnuAssignTo = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnCollected = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDiscard = New System.Windows.Forms.ToolStripButton()
        Me.toolPrimary.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.grdTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolTasks.SuspendLayout()
        CType(Me.tabSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSource.SuspendLayout()
        Me.tapPerGood.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdQueueDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tapPerDest.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.grdQueue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolQueue.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1407, 25)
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
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(81, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.grdTasks)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.toolTasks)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.tabSource)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.toolQueue)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1407, 684)
        Me.SplitContainerControl1.SplitterPosition = 328
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'grdTasks
        '
        Me.grdTasks.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdTasks.Columns.Add(Me.tskID)
        Me.grdTasks.Columns.Add(Me.tskManager)
        Me.grdTasks.Columns.Add(Me.tskDuration)
        Me.grdTasks.Columns.Add(Me.tskCount)
        Me.grdTasks.DataRowTemplate = Me.dataRowTemplate1
        Me.grdTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdTasks.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdTasks.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdTasks.GridLineColor = System.Drawing.Color.LightGray
        Me.grdTasks.Location = New System.Drawing.Point(0, 25)
        Me.grdTasks.Name = "grdTasks"
        Me.grdTasks.ReadOnly = True
        Me.grdTasks.RowSelectorPane.Visible = False
        Me.grdTasks.Size = New System.Drawing.Size(328, 659)
        Me.grdTasks.TabIndex = 0
        Me.grdTasks.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'tskID
        '
        Me.tskID.Title = "Задача"
        Me.tskID.VisibleIndex = 0
        Me.tskID.Width = 45
        Me.tskID.Initialize("tskID", GetType(Integer))
        '
        'tskManager
        '
        Me.tskManager.Title = "Сотрудник"
        Me.tskManager.VisibleIndex = 1
        Me.tskManager.Width = 119
        Me.tskManager.Initialize("tskManager", GetType(String))
        '
        'tskDuration
        '
        Me.tskDuration.FormatSpecifier = "n"
        Me.tskDuration.Title = "В работе"
        Me.tskDuration.VisibleIndex = 2
        Me.tskDuration.Width = 68
        Me.tskDuration.Initialize("tskDuration", GetType(Double))
        '
        'tskCount
        '
        Me.tskCount.Title = "Кол-во"
        Me.tskCount.VisibleIndex = 3
        Me.tskCount.Width = 45
        Me.tskCount.Initialize("tskCount", GetType(Integer))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("tskID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("tskManager")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("tskDuration")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("tskCount")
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
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("tskID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("tskManager")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("tskDuration")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("tskCount")
        '
        'toolTasks
        '
        Me.toolTasks.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPrintTasks, Me.btnTasksAccept, Me.ToolStripSeparator3, Me.btnDeleteTask, Me.btnRefreshTasks})
        Me.toolTasks.Location = New System.Drawing.Point(0, 0)
        Me.toolTasks.Name = "toolTasks"
        Me.toolTasks.Size = New System.Drawing.Size(328, 25)
        Me.toolTasks.TabIndex = 1
        Me.toolTasks.Text = "ToolStrip1"
        '
        'btnPrintTasks
        '
        Me.btnPrintTasks.Image = CType(resources.GetObject("btnPrintTasks.Image"), System.Drawing.Image)
        Me.btnPrintTasks.Name = "btnPrintTasks"
        Me.btnPrintTasks.Size = New System.Drawing.Size(99, 22)
        Me.btnPrintTasks.Text = "Печать задач"
        '
        'btnTasksAccept
        '
        Me.btnTasksAccept.Image = CType(resources.GetObject("btnTasksAccept.Image"), System.Drawing.Image)
        Me.btnTasksAccept.Name = "btnTasksAccept"
        Me.btnTasksAccept.Size = New System.Drawing.Size(73, 22)
        Me.btnTasksAccept.Text = "Закрыть"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnDeleteTask
        '
        Me.btnDeleteTask.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDeleteTask.Image = CType(resources.GetObject("btnDeleteTask.Image"), System.Drawing.Image)
        Me.btnDeleteTask.Name = "btnDeleteTask"
        Me.btnDeleteTask.Size = New System.Drawing.Size(23, 22)
        Me.btnDeleteTask.Text = "Удалить задачу"
        '
        'btnRefreshTasks
        '
        Me.btnRefreshTasks.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshTasks.Image = CType(resources.GetObject("btnRefreshTasks.Image"), System.Drawing.Image)
        Me.btnRefreshTasks.Name = "btnRefreshTasks"
        Me.btnRefreshTasks.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshTasks.Text = "Обновить список задач"
        '
        'tabSource
        '
        Me.tabSource.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSource.Location = New System.Drawing.Point(0, 25)
        Me.tabSource.Name = "tabSource"
        Me.tabSource.SelectedTabPage = Me.tapPerGood
        Me.tabSource.Size = New System.Drawing.Size(1074, 659)
        Me.tabSource.TabIndex = 3
        Me.tabSource.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapPerGood, Me.tapPerDest})
        '
        'tapPerGood
        '
        Me.tapPerGood.Controls.Add(Me.grdItems)
        Me.tapPerGood.Name = "tapPerGood"
        Me.tapPerGood.Padding = New System.Windows.Forms.Padding(2)
        Me.tapPerGood.Size = New System.Drawing.Size(1068, 631)
        Me.tapPerGood.Text = "По позиции"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmCode)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate2
        Me.grdItems.DetailGridTemplates.Add(Me.grdQueueDetails)
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(2, 2)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1064, 627)
        Me.grdItems.TabIndex = 2
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmCode
        '
        Me.itmCode.Title = "Код"
        Me.itmCode.VisibleIndex = 0
        Me.itmCode.Width = 78
        Me.itmCode.Initialize("itmCode", GetType(Integer))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 1
        Me.itmName.Width = 515
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmCount
        '
        Me.itmCount.Title = "Кол-во"
        Me.itmCount.VisibleIndex = 2
        Me.itmCount.Width = 78
        Me.itmCount.Initialize("itmCount", GetType(Double))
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
        Me.celldataRowTemplate2Column1.Initialize("itmCode")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("itmName")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("itmCount")
        '
        'grdQueueDetails
        '
        Me.grdQueueDetails.Collapsed = True
        Me.grdQueueDetails.Columns.Add(Me.qID)
        Me.grdQueueDetails.Columns.Add(Me.qSrcDev)
        Me.grdQueueDetails.Columns.Add(Me.qCount)
        Me.grdQueueDetails.Columns.Add(Me.qMust)
        Me.grdQueueDetails.Columns.Add(Me.qDest)
        Me.grdQueueDetails.DataRowTemplate = Me.dataRowTemplate3
        Me.grdQueueDetails.HeaderRows.Add(Me.ColumnManagerRow3)
        '
        'qID
        '
        Me.qID.Title = "Рег. №"
        Me.qID.VisibleIndex = 0
        Me.qID.Width = 54
        Me.qID.Initialize("qID", GetType(Integer))
        '
        'qSrcDev
        '
        Me.qSrcDev.Title = "Отдел"
        Me.qSrcDev.VisibleIndex = 2
        Me.qSrcDev.Width = 174
        Me.qSrcDev.Initialize("qSrcDev", GetType(String))
        '
        'qCount
        '
        Me.qCount.Title = "Кол-во"
        Me.qCount.VisibleIndex = 3
        Me.qCount.Width = 49
        Me.qCount.Initialize("qCount", GetType(Double))
        '
        'qMust
        '
        Me.qMust.Title = "Срочно"
        Me.qMust.VisibleIndex = 1
        Me.qMust.Width = 23
        Me.qMust.Initialize("qMust", GetType(System.Drawing.Image))
        '
        'qDest
        '
        Me.qDest.Title = "Направление"
        Me.qDest.VisibleIndex = 4
        Me.qDest.Width = 213
        Me.qDest.Initialize("qDest", GetType(String))
        '
        'dataRowTemplate3
        '
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column1)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column11)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column12)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column13)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column14)
        Me.dataRowTemplate3.MinHeight = 21
        Me.dataRowTemplate3.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate3Column1
        '
        Me.celldataRowTemplate3Column1.Initialize("qID")
        '
        'celldataRowTemplate3Column11
        '
        Me.celldataRowTemplate3Column11.Initialize("qSrcDev")
        '
        'celldataRowTemplate3Column12
        '
        Me.celldataRowTemplate3Column12.Initialize("qCount")
        '
        'celldataRowTemplate3Column13
        '
        Me.celldataRowTemplate3Column13.Initialize("qMust")
        '
        'celldataRowTemplate3Column14
        '
        Me.celldataRowTemplate3Column14.Initialize("qDest")
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column1)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column11)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column12)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column13)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column14)
        '
        'cellColumnManagerRow3Column1
        '
        Me.cellColumnManagerRow3Column1.Initialize("qID")
        '
        'cellColumnManagerRow3Column11
        '
        Me.cellColumnManagerRow3Column11.Initialize("qSrcDev")
        '
        'cellColumnManagerRow3Column12
        '
        Me.cellColumnManagerRow3Column12.Initialize("qCount")
        '
        'cellColumnManagerRow3Column13
        '
        Me.cellColumnManagerRow3Column13.Initialize("qMust")
        '
        'cellColumnManagerRow3Column14
        '
        Me.cellColumnManagerRow3Column14.Initialize("qDest")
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
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("itmCode")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("itmName")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("itmCount")
        '
        'tapPerDest
        '
        Me.tapPerDest.Controls.Add(Me.SplitContainerControl2)
        Me.tapPerDest.Name = "tapPerDest"
        Me.tapPerDest.Size = New System.Drawing.Size(1068, 631)
        Me.tapPerDest.Text = "По направлению"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.treeObjects)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.grdQueue)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(1068, 631)
        Me.SplitContainerControl2.SplitterPosition = 217
        Me.SplitContainerControl2.TabIndex = 1
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'treeObjects
        '
        Me.treeObjects.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.treeObjects.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeObjects.Location = New System.Drawing.Point(0, 0)
        Me.treeObjects.Name = "treeObjects"
        Me.treeObjects.Size = New System.Drawing.Size(217, 631)
        Me.treeObjects.TabIndex = 2
        '
        'grdQueue
        '
        Me.grdQueue.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdQueue.Columns.Add(Me.pdID)
        Me.grdQueue.Columns.Add(Me.pdArt)
        Me.grdQueue.Columns.Add(Me.pdName)
        Me.grdQueue.Columns.Add(Me.pdSource)
        Me.grdQueue.Columns.Add(Me.pdDest)
        Me.grdQueue.Columns.Add(Me.pdDestDev)
        Me.grdQueue.Columns.Add(Me.pdCount)
        Me.grdQueue.DataRowTemplate = Me.dataRowTemplate4
        Me.grdQueue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdQueue.FixedHeaderRows.Add(Me.GroupByRow3)
        Me.grdQueue.FixedHeaderRows.Add(Me.ColumnManagerRow4)
        Me.grdQueue.GridLineColor = System.Drawing.Color.LightGray
        Me.grdQueue.HideSelection = True
        Me.grdQueue.Location = New System.Drawing.Point(0, 0)
        Me.grdQueue.Name = "grdQueue"
        Me.grdQueue.ReadOnly = True
        Me.grdQueue.RowSelectorPane.Visible = False
        Me.grdQueue.Size = New System.Drawing.Size(846, 631)
        Me.grdQueue.TabIndex = 0
        Me.grdQueue.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'pdID
        '
        Me.pdID.Title = "Код"
        Me.pdID.VisibleIndex = 0
        Me.pdID.Width = 65
        Me.pdID.Initialize("pdID", GetType(Integer))
        '
        'pdArt
        '
        Me.pdArt.Title = "Артикул"
        Me.pdArt.VisibleIndex = 1
        Me.pdArt.Initialize("pdArt", GetType(String))
        '
        'pdName
        '
        Me.pdName.Title = "Наименование"
        Me.pdName.VisibleIndex = 2
        Me.pdName.Width = 307
        Me.pdName.Initialize("pdName", GetType(String))
        '
        'pdSource
        '
        Me.pdSource.Title = "Отправитель"
        Me.pdSource.VisibleIndex = 4
        Me.pdSource.Initialize("pdSource", GetType(String))
        '
        'pdDest
        '
        Me.pdDest.Title = "Получатель"
        Me.pdDest.VisibleIndex = 5
        Me.pdDest.Initialize("pdDest", GetType(String))
        '
        'pdDestDev
        '
        Me.pdDestDev.Title = "Отдел"
        Me.pdDestDev.VisibleIndex = 6
        Me.pdDestDev.Initialize("pdDestDev", GetType(String))
        '
        'pdCount
        '
        Me.pdCount.FormatSpecifier = "n"
        Me.pdCount.Title = "Кол-во"
        Me.pdCount.VisibleIndex = 3
        Me.pdCount.Width = 61
        Me.pdCount.Initialize("pdCount", GetType(Double))
        '
        'dataRowTemplate4
        '
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column1)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column11)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column12)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column13)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column14)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column15)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column16)
        Me.dataRowTemplate4.MinHeight = 21
        Me.dataRowTemplate4.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate4Column1
        '
        Me.celldataRowTemplate4Column1.Initialize("pdID")
        '
        'celldataRowTemplate4Column11
        '
        Me.celldataRowTemplate4Column11.Initialize("pdArt")
        '
        'celldataRowTemplate4Column12
        '
        Me.celldataRowTemplate4Column12.Initialize("pdName")
        '
        'celldataRowTemplate4Column13
        '
        Me.celldataRowTemplate4Column13.Initialize("pdSource")
        '
        'celldataRowTemplate4Column14
        '
        Me.celldataRowTemplate4Column14.Initialize("pdDest")
        '
        'celldataRowTemplate4Column15
        '
        Me.celldataRowTemplate4Column15.Initialize("pdDestDev")
        '
        'celldataRowTemplate4Column16
        '
        Me.celldataRowTemplate4Column16.Initialize("pdCount")
        '
        'GroupByRow3
        '
        Me.GroupByRow3.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow4
        '
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column1)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column11)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column12)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column13)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column14)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column15)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column16)
        '
        'cellColumnManagerRow4Column1
        '
        Me.cellColumnManagerRow4Column1.Initialize("pdID")
        '
        'cellColumnManagerRow4Column11
        '
        Me.cellColumnManagerRow4Column11.Initialize("pdArt")
        '
        'cellColumnManagerRow4Column12
        '
        Me.cellColumnManagerRow4Column12.Initialize("pdName")
        '
        'cellColumnManagerRow4Column13
        '
        Me.cellColumnManagerRow4Column13.Initialize("pdSource")
        '
        'cellColumnManagerRow4Column14
        '
        Me.cellColumnManagerRow4Column14.Initialize("pdDest")
        '
        'cellColumnManagerRow4Column15
        '
        Me.cellColumnManagerRow4Column15.Initialize("pdDestDev")
        '
        'cellColumnManagerRow4Column16
        '
        Me.cellColumnManagerRow4Column16.Initialize("pdCount")
        '
        'toolQueue
        '
        Me.toolQueue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAssignTo, Me.btnCollected, Me.ToolStripSeparator2, Me.btnDiscard})
        Me.toolQueue.Location = New System.Drawing.Point(0, 0)
        Me.toolQueue.Name = "toolQueue"
        Me.toolQueue.Size = New System.Drawing.Size(1074, 25)
        Me.toolQueue.TabIndex = 1
        Me.toolQueue.Text = "ToolStrip2"
        '
        'mnuAssignTo
        '
        Me.mnuAssignTo.Image = CType(resources.GetObject("mnuAssignTo.Image"), System.Drawing.Image)
        Me.mnuAssignTo.Name = "mnuAssignTo"
        Me.mnuAssignTo.Size = New System.Drawing.Size(132, 22)
        Me.mnuAssignTo.Text = "Поручить сборку"
        '
        'btnCollected
        '
        Me.btnCollected.Image = CType(resources.GetObject("btnCollected.Image"), System.Drawing.Image)
        Me.btnCollected.Name = "btnCollected"
        Me.btnCollected.Size = New System.Drawing.Size(76, 22)
        Me.btnCollected.Text = "Собрано"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnDiscard
        '
        Me.btnDiscard.Image = CType(resources.GetObject("btnDiscard.Image"), System.Drawing.Image)
        Me.btnDiscard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDiscard.Name = "btnDiscard"
        Me.btnDiscard.Size = New System.Drawing.Size(58, 22)
        Me.btnDiscard.Text = "Отказ"
        '
        'frmOutputCollectPack
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1413, 715)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmOutputCollectPack"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Пакет на сборку"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.grdTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolTasks.ResumeLayout(False)
        Me.toolTasks.PerformLayout()
        CType(Me.tabSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSource.ResumeLayout(False)
        Me.tapPerGood.ResumeLayout(False)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdQueueDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tapPerDest.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.grdQueue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolQueue.ResumeLayout(False)
        Me.toolQueue.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents grdTasks As Xceed.Grid.GridControl
    Friend WithEvents tskID As Xceed.Grid.Column
    Friend WithEvents tskManager As Xceed.Grid.Column
    Friend WithEvents tskDuration As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolTasks As System.Windows.Forms.ToolStrip
    Friend WithEvents btnPrintTasks As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolQueue As System.Windows.Forms.ToolStrip
    Friend WithEvents mnuAssignTo As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnTasksAccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCollected As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmCode As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmCount As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents tskCount As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDeleteTask As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDiscard As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdQueueDetails As Xceed.Grid.DetailGrid
    Friend WithEvents qID As Xceed.Grid.Column
    Friend WithEvents qSrcDev As Xceed.Grid.Column
    Friend WithEvents qCount As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate3 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate3Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column12 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow3Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents qMust As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate3Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow3Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents qDest As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate3Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow3Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRefreshTasks As System.Windows.Forms.ToolStripButton
    Friend WithEvents tabSource As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapPerGood As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapPerDest As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents grdQueue As Xceed.Grid.GridControl
    Friend WithEvents pdID As Xceed.Grid.Column
    Friend WithEvents pdArt As Xceed.Grid.Column
    Friend WithEvents pdName As Xceed.Grid.Column
    Friend WithEvents pdSource As Xceed.Grid.Column
    Friend WithEvents pdDest As Xceed.Grid.Column
    Friend WithEvents pdDestDev As Xceed.Grid.Column
    Friend WithEvents pdCount As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate4 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate4Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column16 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow3 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow4 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow4Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents treeObjects As TreeView
End Class
