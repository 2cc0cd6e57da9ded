<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWarehouseCheckPackets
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWarehouseCheckPackets))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnReturn = New System.Windows.Forms.ToolStripButton
        Me.btnClosePackets = New System.Windows.Forms.ToolStripButton
        Me.prg = New System.Windows.Forms.ToolStripProgressBar
        Me.lblProgress = New System.Windows.Forms.ToolStripLabel
        Me.grdItems = New Xceed.Grid.GridControl
        Me.itmID = New Xceed.Grid.Column
        Me.itmCreated = New Xceed.Grid.Column
        Me.itmAuthor = New Xceed.Grid.Column
        Me.itmWarehouse = New Xceed.Grid.Column
        Me.itmAccepted = New Xceed.Grid.Column
        Me.itmType = New Xceed.Grid.Column
        Me.itmNumber = New Xceed.Grid.Column
        Me.itmComment = New Xceed.Grid.Column
        Me.itmReady = New Xceed.Grid.Column
        Me.itmVendor = New Xceed.Grid.Column
        Me.itmCont = New Xceed.Grid.Column
        Me.itmDuration = New Xceed.Grid.Column
        Me.itmDifferents = New Xceed.Grid.Column
        Me.itmStatus = New Xceed.Grid.Column
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column19 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column110 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column111 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column112 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column113 = New Xceed.Grid.DataCell
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column19 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column110 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column111 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column112 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column113 = New Xceed.Grid.ColumnManagerCell
        Me.calEnd = New System.Windows.Forms.DateTimePicker
        Me.calBegin = New System.Windows.Forms.DateTimePicker
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.rbtNotClosed = New System.Windows.Forms.RadioButton
        Me.rbtChecking = New System.Windows.Forms.RadioButton
        Me.rbtClosed = New System.Windows.Forms.RadioButton
        Me.rbtInWork = New System.Windows.Forms.RadioButton
        Me.ctxItem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuStatus = New System.Windows.Forms.ToolStripMenuItem
        Me.btn0 = New System.Windows.Forms.ToolStripMenuItem
        Me.btn1 = New System.Windows.Forms.ToolStripMenuItem
        Me.btn2 = New System.Windows.Forms.ToolStripMenuItem
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.ctxItem.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.btnDelete, Me.ToolStripSeparator3, Me.btnReturn, Me.btnClosePackets, Me.prg, Me.lblProgress})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1361, 25)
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
        'btnReturn
        '
        Me.btnReturn.Enabled = False
        Me.btnReturn.Image = CType(resources.GetObject("btnReturn.Image"), System.Drawing.Image)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(160, 22)
        Me.btnReturn.Text = "Вернуть пакет проверки"
        Me.btnReturn.Visible = False
        '
        'btnClosePackets
        '
        Me.btnClosePackets.Enabled = False
        Me.btnClosePackets.Image = CType(resources.GetObject("btnClosePackets.Image"), System.Drawing.Image)
        Me.btnClosePackets.Name = "btnClosePackets"
        Me.btnClosePackets.Size = New System.Drawing.Size(115, 22)
        Me.btnClosePackets.Text = "Закрыть пакеты"
        '
        'prg
        '
        Me.prg.Name = "prg"
        Me.prg.Size = New System.Drawing.Size(200, 22)
        Me.prg.Visible = False
        '
        'lblProgress
        '
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(37, 22)
        Me.lblProgress.Text = "0 из 0"
        Me.lblProgress.Visible = False
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmCreated)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.Columns.Add(Me.itmWarehouse)
        Me.grdItems.Columns.Add(Me.itmAccepted)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmNumber)
        Me.grdItems.Columns.Add(Me.itmComment)
        Me.grdItems.Columns.Add(Me.itmReady)
        Me.grdItems.Columns.Add(Me.itmVendor)
        Me.grdItems.Columns.Add(Me.itmCont)
        Me.grdItems.Columns.Add(Me.itmDuration)
        Me.grdItems.Columns.Add(Me.itmDifferents)
        Me.grdItems.Columns.Add(Me.itmStatus)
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
        Me.grdItems.Size = New System.Drawing.Size(1140, 655)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmID.Title = "Номер"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 53
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmCreated
        '
        Me.itmCreated.FormatSpecifier = "g"
        Me.itmCreated.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCreated.Title = "Начало проверки"
        Me.itmCreated.VisibleIndex = 1
        Me.itmCreated.Width = 96
        Me.itmCreated.Initialize("itmCreated", GetType(Date))
        '
        'itmAuthor
        '
        Me.itmAuthor.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 10
        Me.itmAuthor.Width = 104
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmWarehouse
        '
        Me.itmWarehouse.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmWarehouse.Title = "Точка"
        Me.itmWarehouse.VisibleIndex = 7
        Me.itmWarehouse.Width = 94
        Me.itmWarehouse.Initialize("itmWarehouse", GetType(String))
        '
        'itmAccepted
        '
        Me.itmAccepted.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmAccepted.Title = "Закрыт"
        Me.itmAccepted.VisibleIndex = 5
        Me.itmAccepted.Width = 105
        Me.itmAccepted.Initialize("itmAccepted", GetType(Date))
        '
        'itmType
        '
        Me.itmType.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmType.Title = "Тип документа"
        Me.itmType.VisibleIndex = 8
        Me.itmType.Width = 192
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmNumber
        '
        Me.itmNumber.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmNumber.Title = "Номер"
        Me.itmNumber.VisibleIndex = 9
        Me.itmNumber.Width = 69
        Me.itmNumber.Initialize("itmNumber", GetType(Integer))
        '
        'itmComment
        '
        Me.itmComment.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmComment.Title = "Комментарий"
        Me.itmComment.VisibleIndex = 13
        Me.itmComment.Width = 253
        Me.itmComment.Initialize("itmComment", GetType(String))
        '
        'itmReady
        '
        Me.itmReady.FormatSpecifier = "g"
        Me.itmReady.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmReady.Title = "Завершена проверка"
        Me.itmReady.VisibleIndex = 4
        Me.itmReady.Width = 90
        Me.itmReady.Initialize("itmReady", GetType(Date))
        '
        'itmVendor
        '
        Me.itmVendor.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmVendor.Title = "Контрагент"
        Me.itmVendor.VisibleIndex = 12
        Me.itmVendor.Width = 153
        Me.itmVendor.Initialize("itmVendor", GetType(String))
        '
        'itmCont
        '
        Me.itmCont.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCont.Title = "Договор"
        Me.itmCont.VisibleIndex = 11
        Me.itmCont.Width = 61
        Me.itmCont.Initialize("itmCont", GetType(Integer))
        '
        'itmDuration
        '
        Me.itmDuration.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmDuration.Title = "В проверке, час."
        Me.itmDuration.VisibleIndex = 2
        Me.itmDuration.Width = 50
        Me.itmDuration.Initialize("itmDuration", GetType(Double))
        '
        'itmDifferents
        '
        Me.itmDifferents.Title = "Расхождения"
        Me.itmDifferents.VisibleIndex = 6
        Me.itmDifferents.Width = 42
        Me.itmDifferents.Initialize("itmDifferents", GetType(String))
        '
        'itmStatus
        '
        Me.itmStatus.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
        Me.itmStatus.Title = "Статус"
        Me.itmStatus.VisibleIndex = 3
        Me.itmStatus.Width = 21
        Me.itmStatus.Initialize("itmStatus", GetType(System.Drawing.Image))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column19)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column110)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column111)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column18)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column112)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column113)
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
        Me.celldataRowTemplate1Column12.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmWarehouse")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmAccepted")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmType")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmNumber")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmComment")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmReady")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmVendor")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmCont")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmDuration")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Initialize("itmDifferents")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.Initialize("itmStatus")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column16)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column17)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column19)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column110)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column111)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column18)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column112)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column113)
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
        Me.cellColumnManagerRow1Column12.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmWarehouse")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmAccepted")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmType")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmNumber")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmComment")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmReady")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmVendor")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmCont")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmDuration")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmDifferents")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmStatus")
        '
        'calEnd
        '
        Me.calEnd.Enabled = False
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(119, 112)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.Size = New System.Drawing.Size(93, 21)
        Me.calEnd.TabIndex = 0
        '
        'calBegin
        '
        Me.calBegin.Enabled = False
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBegin.Location = New System.Drawing.Point(15, 112)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.Size = New System.Drawing.Size(93, 21)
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtNotClosed)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtChecking)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtClosed)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtInWork)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.calBegin)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.calEnd)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1361, 655)
        Me.SplitContainerControl1.SplitterPosition = 216
        Me.SplitContainerControl1.TabIndex = 5
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'rbtNotClosed
        '
        Me.rbtNotClosed.AutoSize = True
        Me.rbtNotClosed.Location = New System.Drawing.Point(32, 63)
        Me.rbtNotClosed.Name = "rbtNotClosed"
        Me.rbtNotClosed.Size = New System.Drawing.Size(92, 17)
        Me.rbtNotClosed.TabIndex = 2
        Me.rbtNotClosed.Text = "Не закрытые"
        Me.rbtNotClosed.UseVisualStyleBackColor = True
        '
        'rbtChecking
        '
        Me.rbtChecking.AutoSize = True
        Me.rbtChecking.Location = New System.Drawing.Point(32, 40)
        Me.rbtChecking.Name = "rbtChecking"
        Me.rbtChecking.Size = New System.Drawing.Size(109, 17)
        Me.rbtChecking.TabIndex = 2
        Me.rbtChecking.Text = "Не проверенные"
        Me.rbtChecking.UseVisualStyleBackColor = True
        '
        'rbtClosed
        '
        Me.rbtClosed.AutoSize = True
        Me.rbtClosed.Location = New System.Drawing.Point(14, 89)
        Me.rbtClosed.Name = "rbtClosed"
        Me.rbtClosed.Size = New System.Drawing.Size(77, 17)
        Me.rbtClosed.TabIndex = 2
        Me.rbtClosed.Text = "Закрытые"
        Me.rbtClosed.UseVisualStyleBackColor = True
        '
        'rbtInWork
        '
        Me.rbtInWork.AutoSize = True
        Me.rbtInWork.Checked = True
        Me.rbtInWork.Location = New System.Drawing.Point(16, 17)
        Me.rbtInWork.Name = "rbtInWork"
        Me.rbtInWork.Size = New System.Drawing.Size(70, 17)
        Me.rbtInWork.TabIndex = 2
        Me.rbtInWork.TabStop = True
        Me.rbtInWork.Text = "В работе"
        Me.rbtInWork.UseVisualStyleBackColor = True
        '
        'ctxItem
        '
        Me.ctxItem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStatus})
        Me.ctxItem.Name = "ctxItem"
        Me.ctxItem.Size = New System.Drawing.Size(111, 26)
        '
        'mnuStatus
        '
        Me.mnuStatus.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn0, Me.btn1, Me.btn2})
        Me.mnuStatus.Name = "mnuStatus"
        Me.mnuStatus.Size = New System.Drawing.Size(110, 22)
        Me.mnuStatus.Text = "Статус"
        '
        'btn0
        '
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(161, 22)
        Me.btn0.Tag = "0"
        Me.btn0.Text = "Нормальный"
        '
        'btn1
        '
        Me.btn1.Image = My.Resources.Resources.time_red
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(161, 22)
        Me.btn1.Tag = "1"
        Me.btn1.Text = "Задержка"
        '
        'btn2
        '
        Me.btn2.Image = My.Resources.Resources.pause_green
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(161, 22)
        Me.btn2.Tag = "2"
        Me.btn2.Text = "Приостановлен"
        '
        'frmWarehouseCheckPackets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1367, 686)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmWarehouseCheckPackets"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Пакеты проверки"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ctxItem.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmCreated As Xceed.Grid.Column
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmWarehouse As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmAccepted As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmNumber As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents calBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents itmComment As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnReturn As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClosePackets As System.Windows.Forms.ToolStripButton
    Friend WithEvents prg As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblProgress As System.Windows.Forms.ToolStripLabel
    Friend WithEvents itmReady As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmVendor As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmCont As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmDuration As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents rbtNotClosed As System.Windows.Forms.RadioButton
    Friend WithEvents rbtChecking As System.Windows.Forms.RadioButton
    Friend WithEvents rbtClosed As System.Windows.Forms.RadioButton
    Friend WithEvents rbtInWork As System.Windows.Forms.RadioButton
    Friend WithEvents itmDifferents As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column112 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column112 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmStatus As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column113 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column113 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ctxItem As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn2 As System.Windows.Forms.ToolStripMenuItem
End Class
