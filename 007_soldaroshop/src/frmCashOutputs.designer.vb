<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashOutputs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCashOutputs))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAdd = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnIncass = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnApply = New System.Windows.Forms.ToolStripButton()
        Me.btnUnAccept = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.treeTypes = New System.Windows.Forms.TreeView()
        Me.chkHideIncassed = New System.Windows.Forms.CheckBox()
        Me.cmbView = New System.Windows.Forms.ComboBox()
        Me.calEnd = New System.Windows.Forms.DateTimePicker()
        Me.calBegin = New System.Windows.Forms.DateTimePicker()
        Me.chkUnApllyed = New System.Windows.Forms.CheckBox()
        Me.cmbDevision = New System.Windows.Forms.ComboBox()
        Me.cmbShop = New System.Windows.Forms.ComboBox()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmWarehouse = New Xceed.Grid.Column()
        Me.itmDevision = New Xceed.Grid.Column()
        Me.itmSumm = New Xceed.Grid.Column()
        Me.itmMode = New Xceed.Grid.Column()
        Me.itmComment = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.itmApply = New Xceed.Grid.Column()
        Me.itmWho = New Xceed.Grid.Column()
        Me.itmIncass = New Xceed.Grid.Column()
        Me.itmLock = New Xceed.Grid.Column()
        Me.itmFakeSumm = New Xceed.Grid.Column()
        Me.itmOuts = New Xceed.Grid.Column()
        Me.itmCont = New Xceed.Grid.Column()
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
        Me.rowSum = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDate = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmWarehouse = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDevision = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmSumm = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmMode = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmComment = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmAuthor = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmApply = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmWho = New Xceed.Grid.SummaryCell()
        Me.cellrowSumColumn1 = New Xceed.Grid.SummaryCell()
        Me.cellrowSumColumn11 = New Xceed.Grid.SummaryCell()
        Me.cellrowSumColumn12 = New Xceed.Grid.SummaryCell()
        Me.cellrowSumColumn13 = New Xceed.Grid.SummaryCell()
        Me.cellrowSumColumn14 = New Xceed.Grid.SummaryCell()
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
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rowSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.mnuAdd, Me.btnDelete, Me.ToolStripSeparator4, Me.txtSearch, Me.btnIncass, Me.ToolStripSeparator3, Me.btnApply, Me.btnUnAccept})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1206, 25)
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
        'mnuAdd
        '
        Me.mnuAdd.Image = CType(resources.GetObject("mnuAdd.Image"), System.Drawing.Image)
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.Size = New System.Drawing.Size(88, 22)
        Me.mnuAdd.Text = "Добавить"
        '
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(71, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'txtSearch
        '
        Me.txtSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(200, 25)
        '
        'btnIncass
        '
        Me.btnIncass.Image = CType(resources.GetObject("btnIncass.Image"), System.Drawing.Image)
        Me.btnIncass.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnIncass.Name = "btnIncass"
        Me.btnIncass.Size = New System.Drawing.Size(111, 22)
        Me.btnIncass.Text = "Инкассировать"
        Me.btnIncass.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator3.Visible = False
        '
        'btnApply
        '
        Me.btnApply.Image = CType(resources.GetObject("btnApply.Image"), System.Drawing.Image)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(74, 22)
        Me.btnApply.Text = "Принять"
        Me.btnApply.Visible = False
        '
        'btnUnAccept
        '
        Me.btnUnAccept.Image = CType(resources.GetObject("btnUnAccept.Image"), System.Drawing.Image)
        Me.btnUnAccept.Name = "btnUnAccept"
        Me.btnUnAccept.Size = New System.Drawing.Size(71, 22)
        Me.btnUnAccept.Text = "Вернуть"
        Me.btnUnAccept.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(110, 134)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "-"
        '
        'treeTypes
        '
        Me.treeTypes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.treeTypes.Location = New System.Drawing.Point(3, 157)
        Me.treeTypes.Name = "treeTypes"
        Me.treeTypes.Size = New System.Drawing.Size(265, 477)
        Me.treeTypes.TabIndex = 5
        '
        'chkHideIncassed
        '
        Me.chkHideIncassed.AutoSize = True
        Me.chkHideIncassed.Checked = True
        Me.chkHideIncassed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHideIncassed.Location = New System.Drawing.Point(6, 80)
        Me.chkHideIncassed.Name = "chkHideIncassed"
        Me.chkHideIncassed.Size = New System.Drawing.Size(158, 17)
        Me.chkHideIncassed.TabIndex = 4
        Me.chkHideIncassed.Text = "Скрыть инкассированные"
        Me.chkHideIncassed.UseVisualStyleBackColor = True
        '
        'cmbView
        '
        Me.cmbView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbView.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbView.FormattingEnabled = True
        Me.cmbView.Items.AddRange(New Object() {"Все", "Только реальные деньги", "Только расходы"})
        Me.cmbView.Location = New System.Drawing.Point(6, 103)
        Me.cmbView.Name = "cmbView"
        Me.cmbView.Size = New System.Drawing.Size(262, 21)
        Me.cmbView.TabIndex = 3
        '
        'calEnd
        '
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(128, 130)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.Size = New System.Drawing.Size(96, 21)
        Me.calEnd.TabIndex = 2
        '
        'calBegin
        '
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBegin.Location = New System.Drawing.Point(6, 130)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.Size = New System.Drawing.Size(98, 21)
        Me.calBegin.TabIndex = 2
        '
        'chkUnApllyed
        '
        Me.chkUnApllyed.AutoSize = True
        Me.chkUnApllyed.Checked = True
        Me.chkUnApllyed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUnApllyed.Location = New System.Drawing.Point(6, 57)
        Me.chkUnApllyed.Name = "chkUnApllyed"
        Me.chkUnApllyed.Size = New System.Drawing.Size(130, 17)
        Me.chkUnApllyed.TabIndex = 1
        Me.chkUnApllyed.Text = "Только не принятые"
        Me.chkUnApllyed.UseVisualStyleBackColor = True
        '
        'cmbDevision
        '
        Me.cmbDevision.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDevision.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDevision.Enabled = False
        Me.cmbDevision.FormattingEnabled = True
        Me.cmbDevision.Items.AddRange(New Object() {"Все отделы"})
        Me.cmbDevision.Location = New System.Drawing.Point(6, 30)
        Me.cmbDevision.Name = "cmbDevision"
        Me.cmbDevision.Size = New System.Drawing.Size(262, 21)
        Me.cmbDevision.TabIndex = 0
        '
        'cmbShop
        '
        Me.cmbShop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbShop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShop.FormattingEnabled = True
        Me.cmbShop.Items.AddRange(New Object() {"Все тороговые точки"})
        Me.cmbShop.Location = New System.Drawing.Point(6, 3)
        Me.cmbShop.Name = "cmbShop"
        Me.cmbShop.Size = New System.Drawing.Size(262, 21)
        Me.cmbShop.TabIndex = 0
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.itmWarehouse)
        Me.grdItems.Columns.Add(Me.itmDevision)
        Me.grdItems.Columns.Add(Me.itmSumm)
        Me.grdItems.Columns.Add(Me.itmMode)
        Me.grdItems.Columns.Add(Me.itmComment)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.Columns.Add(Me.itmApply)
        Me.grdItems.Columns.Add(Me.itmWho)
        Me.grdItems.Columns.Add(Me.itmIncass)
        Me.grdItems.Columns.Add(Me.itmLock)
        Me.grdItems.Columns.Add(Me.itmFakeSumm)
        Me.grdItems.Columns.Add(Me.itmOuts)
        Me.grdItems.Columns.Add(Me.itmCont)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedFooterRows.Add(Me.rowSum)
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(0, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(922, 634)
        Me.grdItems.TabIndex = 5
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.Title = "Номер"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 66
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "d"
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 3
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmWarehouse
        '
        Me.itmWarehouse.Title = "Точка"
        Me.itmWarehouse.VisibleIndex = 4
        Me.itmWarehouse.Width = 122
        Me.itmWarehouse.Initialize("itmWarehouse", GetType(String))
        '
        'itmDevision
        '
        Me.itmDevision.Title = "Отдел"
        Me.itmDevision.VisibleIndex = 5
        Me.itmDevision.Width = 116
        Me.itmDevision.Initialize("itmDevision", GetType(String))
        '
        'itmSumm
        '
        Me.itmSumm.FormatSpecifier = "n"
        Me.itmSumm.Title = "Наличка"
        Me.itmSumm.VisibleIndex = 7
        Me.itmSumm.Initialize("itmSumm", GetType(Double))
        '
        'itmMode
        '
        Me.itmMode.Title = "Вид"
        Me.itmMode.VisibleIndex = 12
        Me.itmMode.Width = 177
        Me.itmMode.Initialize("itmMode", GetType(String))
        '
        'itmComment
        '
        Me.itmComment.Title = "Комментарий"
        Me.itmComment.VisibleIndex = 13
        Me.itmComment.Width = 241
        Me.itmComment.Initialize("itmComment", GetType(String))
        '
        'itmAuthor
        '
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 14
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmApply
        '
        Me.itmApply.FormatSpecifier = "g"
        Me.itmApply.NullText = "Нет"
        Me.itmApply.Title = "Принят"
        Me.itmApply.VisibleIndex = 10
        Me.itmApply.Initialize("itmApply", GetType(Date))
        '
        'itmWho
        '
        Me.itmWho.Title = "Кто"
        Me.itmWho.VisibleIndex = 11
        Me.itmWho.Initialize("itmWho", GetType(String))
        '
        'itmIncass
        '
        Me.itmIncass.Title = "Инкассация"
        Me.itmIncass.VisibleIndex = 2
        Me.itmIncass.Width = 69
        Me.itmIncass.Initialize("itmIncass", GetType(Integer))
        '
        'itmLock
        '
        Me.itmLock.MaxWidth = 21
        Me.itmLock.MinWidth = 21
        Me.itmLock.Title = ""
        Me.itmLock.VisibleIndex = 1
        Me.itmLock.Width = 21
        Me.itmLock.Initialize("itmLock", GetType(System.Drawing.Image))
        '
        'itmFakeSumm
        '
        Me.itmFakeSumm.FormatSpecifier = "n"
        Me.itmFakeSumm.Title = "Расходы вне кассы"
        Me.itmFakeSumm.VisibleIndex = 9
        Me.itmFakeSumm.Width = 91
        Me.itmFakeSumm.Initialize("itmFakeSumm", GetType(Double))
        '
        'itmOuts
        '
        Me.itmOuts.FormatSpecifier = "n"
        Me.itmOuts.Title = "Расходы"
        Me.itmOuts.VisibleIndex = 8
        Me.itmOuts.Initialize("itmOuts", GetType(Double))
        '
        'itmCont
        '
        Me.itmCont.Title = "Договор"
        Me.itmCont.VisibleIndex = 6
        Me.itmCont.Width = 59
        Me.itmCont.Initialize("itmCont", GetType(Integer))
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
        Me.celldataRowTemplate1Column12.Initialize("itmWarehouse")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmDevision")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmSumm")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmMode")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmComment")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmApply")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmWho")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmIncass")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmLock")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Initialize("itmFakeSumm")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.Initialize("itmOuts")
        '
        'celldataRowTemplate1Column114
        '
        Me.celldataRowTemplate1Column114.Initialize("itmCont")
        '
        'rowSum
        '
        Me.rowSum.CanBeCurrent = False
        Me.rowSum.Cells.Add(Me.cellSummaryRow1itmID)
        Me.rowSum.Cells.Add(Me.cellSummaryRow1itmDate)
        Me.rowSum.Cells.Add(Me.cellSummaryRow1itmWarehouse)
        Me.rowSum.Cells.Add(Me.cellSummaryRow1itmDevision)
        Me.rowSum.Cells.Add(Me.cellSummaryRow1itmSumm)
        Me.rowSum.Cells.Add(Me.cellSummaryRow1itmMode)
        Me.rowSum.Cells.Add(Me.cellSummaryRow1itmComment)
        Me.rowSum.Cells.Add(Me.cellSummaryRow1itmAuthor)
        Me.rowSum.Cells.Add(Me.cellSummaryRow1itmApply)
        Me.rowSum.Cells.Add(Me.cellSummaryRow1itmWho)
        Me.rowSum.Cells.Add(Me.cellrowSumColumn1)
        Me.rowSum.Cells.Add(Me.cellrowSumColumn11)
        Me.rowSum.Cells.Add(Me.cellrowSumColumn12)
        Me.rowSum.Cells.Add(Me.cellrowSumColumn13)
        Me.rowSum.Cells.Add(Me.cellrowSumColumn14)
        Me.rowSum.MinHeight = 21
        Me.rowSum.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmID
        '
        Me.cellSummaryRow1itmID.Initialize("itmID")
        '
        'cellSummaryRow1itmDate
        '
        Me.cellSummaryRow1itmDate.Initialize("itmDate")
        '
        'cellSummaryRow1itmWarehouse
        '
        Me.cellSummaryRow1itmWarehouse.Initialize("itmWarehouse")
        '
        'cellSummaryRow1itmDevision
        '
        Me.cellSummaryRow1itmDevision.Initialize("itmDevision")
        '
        'cellSummaryRow1itmSumm
        '
        Me.cellSummaryRow1itmSumm.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmSumm.Initialize("itmSumm")
        '
        'cellSummaryRow1itmMode
        '
        Me.cellSummaryRow1itmMode.Initialize("itmMode")
        '
        'cellSummaryRow1itmComment
        '
        Me.cellSummaryRow1itmComment.Initialize("itmComment")
        '
        'cellSummaryRow1itmAuthor
        '
        Me.cellSummaryRow1itmAuthor.Initialize("itmAuthor")
        '
        'cellSummaryRow1itmApply
        '
        Me.cellSummaryRow1itmApply.Initialize("itmApply")
        '
        'cellSummaryRow1itmWho
        '
        Me.cellSummaryRow1itmWho.Initialize("itmWho")
        '
        'cellrowSumColumn1
        '
        Me.cellrowSumColumn1.Initialize("itmIncass")
        '
        'cellrowSumColumn11
        '
        Me.cellrowSumColumn11.Initialize("itmLock")
        '
        'cellrowSumColumn12
        '
        Me.cellrowSumColumn12.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellrowSumColumn12.Initialize("itmFakeSumm")
        '
        'cellrowSumColumn13
        '
        Me.cellrowSumColumn13.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellrowSumColumn13.Initialize("itmOuts")
        '
        'cellrowSumColumn14
        '
        Me.cellrowSumColumn14.Initialize("itmCont")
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
        Me.cellColumnManagerRow1Column12.Initialize("itmWarehouse")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmDevision")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmSumm")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmMode")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmComment")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmApply")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmWho")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmIncass")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmLock")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmFakeSumm")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmOuts")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmCont")
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cmbShop)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.treeTypes)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cmbDevision)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chkHideIncassed)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chkUnApllyed)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cmbView)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.calBegin)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.calEnd)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1206, 634)
        Me.SplitContainerControl1.SplitterPosition = 272
        Me.SplitContainerControl1.TabIndex = 6
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'frmCashOutputs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1212, 665)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmCashOutputs"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Журнал кассовых операций"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rowSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents itmWarehouse As Xceed.Grid.Column
    Friend WithEvents itmDevision As Xceed.Grid.Column
    Friend WithEvents itmSumm As Xceed.Grid.Column
    Friend WithEvents itmMode As Xceed.Grid.Column
    Friend WithEvents itmComment As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cmbShop As System.Windows.Forms.ComboBox
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAdd As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbDevision As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkUnApllyed As System.Windows.Forms.CheckBox
    Friend WithEvents btnApply As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmApply As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmWho As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnUnAccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents calBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents rowSum As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmID As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDate As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmWarehouse As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDevision As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmSumm As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmMode As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmComment As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmAuthor As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmApply As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmWho As Xceed.Grid.SummaryCell
    Friend WithEvents cmbView As System.Windows.Forms.ComboBox
    Friend WithEvents itmIncass As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
    Friend WithEvents cellrowSumColumn1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnIncass As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmLock As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
    Friend WithEvents cellrowSumColumn11 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmFakeSumm As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column112 As Xceed.Grid.DataCell
    Friend WithEvents cellrowSumColumn12 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column112 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmOuts As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column113 As Xceed.Grid.DataCell
    Friend WithEvents cellrowSumColumn13 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column113 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents chkHideIncassed As System.Windows.Forms.CheckBox
    Friend WithEvents treeTypes As System.Windows.Forms.TreeView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents itmCont As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column114 As Xceed.Grid.DataCell
    Friend WithEvents cellrowSumColumn14 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column114 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
End Class
