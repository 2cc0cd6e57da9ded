<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDDSMonitor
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
    components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDDSMonitor))
    Me.toolPrimary = New System.Windows.Forms.ToolStrip()
    Me.btnClose = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.btnBuild = New System.Windows.Forms.ToolStripButton()
    Me.btnExcel = New System.Windows.Forms.ToolStripButton()
    Me.grdItems = New Xceed.Grid.GridControl()
    Me.itmID = New Xceed.Grid.Column()
    Me.itmName = New Xceed.Grid.Column()
    Me.itmIn = New Xceed.Grid.Column()
    Me.itmOut = New Xceed.Grid.Column()
    Me.itmTotal = New Xceed.Grid.Column()
    Me.itmType = New Xceed.Grid.Column()
    Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
    Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
    Me.detailGridTemplate1 = New Xceed.Grid.DetailGrid()
    Me.ddsID = New Xceed.Grid.Column()
    Me.ddsDate = New Xceed.Grid.Column()
    Me.ddsIn = New Xceed.Grid.Column()
    Me.ddsOut = New Xceed.Grid.Column()
    Me.ddsSource = New Xceed.Grid.Column()
    Me.ddsDesc = New Xceed.Grid.Column()
    Me.ddsFirm = New Xceed.Grid.Column()
    Me.ddsManager = New Xceed.Grid.Column()
    Me.ddsClient = New Xceed.Grid.Column()
    Me.ddsAuthor = New Xceed.Grid.Column()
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
    Me.celldataRowTemplate2Column19 = New Xceed.Grid.DataCell()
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
    Me.cellColumnManagerRow2Column19 = New Xceed.Grid.ColumnManagerCell()
    Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
    Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
    Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
    Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
    Me.chkHide = New System.Windows.Forms.CheckBox()
    Me.lnkDates = New DevExpress.XtraEditors.HyperlinkLabelControl()
    Me.lnkManager = New DevExpress.XtraEditors.HyperlinkLabelControl()
    Me.cmbFirm = New System.Windows.Forms.ComboBox()
    Me.calBegin = New System.Windows.Forms.DateTimePicker()
    Me.calEnd = New System.Windows.Forms.DateTimePicker()
    Me.ctxManager = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.btnManAny = New System.Windows.Forms.ToolStripMenuItem()
    Me.btnManNo = New System.Windows.Forms.ToolStripMenuItem()
    Me.ctxDate = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.btnDateToday = New System.Windows.Forms.ToolStripMenuItem()
    Me.btnDateYest = New System.Windows.Forms.ToolStripMenuItem()
    Me.btnDateMonth = New System.Windows.Forms.ToolStripMenuItem()
    Me.btnDatePMonth = New System.Windows.Forms.ToolStripMenuItem()
    Me.btnDateYear = New System.Windows.Forms.ToolStripMenuItem()
    Me.btnDatePYear = New System.Windows.Forms.ToolStripMenuItem()
    Me.dlgExport = New System.Windows.Forms.SaveFileDialog()
    Me.ddsDev = New Xceed.Grid.Column()
    Me.cellColumnManagerRow2Column110 = New Xceed.Grid.ColumnManagerCell()
    Me.celldataRowTemplate2Column110 = New Xceed.Grid.DataCell()
    Me.toolPrimary.SuspendLayout()
    CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainerControl1.SuspendLayout()
    Me.ctxManager.SuspendLayout()
    Me.ctxDate.SuspendLayout()
    Me.SuspendLayout()
    '
    'toolPrimary
    '
    Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.btnBuild, Me.btnExcel})
    Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
    Me.toolPrimary.Name = "toolPrimary"
    Me.toolPrimary.Size = New System.Drawing.Size(1287, 25)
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
    'btnBuild
    '
    Me.btnBuild.Image = CType(resources.GetObject("btnBuild.Image"), System.Drawing.Image)
    Me.btnBuild.Name = "btnBuild"
    Me.btnBuild.Size = New System.Drawing.Size(104, 22)
    Me.btnBuild.Text = "Сформровать"
    '
    'btnExcel
    '
    Me.btnExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.btnExcel.Image = CType(resources.GetObject("btnExcel.Image"), System.Drawing.Image)
    Me.btnExcel.Name = "btnExcel"
    Me.btnExcel.Size = New System.Drawing.Size(23, 22)
    Me.btnExcel.Text = "Экспортировать в Excel"
    Me.btnExcel.Visible = False
    '
    'grdItems
    '
    Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.grdItems.Columns.Add(Me.itmID)
    Me.grdItems.Columns.Add(Me.itmName)
    Me.grdItems.Columns.Add(Me.itmIn)
    Me.grdItems.Columns.Add(Me.itmOut)
    Me.grdItems.Columns.Add(Me.itmTotal)
    Me.grdItems.Columns.Add(Me.itmType)
    Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
    Me.grdItems.DetailGridTemplates.Add(Me.detailGridTemplate1)
    Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
    Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
    Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
    Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
    Me.grdItems.HideSelection = True
    Me.grdItems.Location = New System.Drawing.Point(0, 0)
    Me.grdItems.Name = "grdItems"
    Me.grdItems.ReadOnly = True
    Me.grdItems.RowSelectorPane.Visible = False
    Me.grdItems.Size = New System.Drawing.Size(980, 653)
    Me.grdItems.TabIndex = 1
    Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
    '
    'itmID
    '
    Me.itmID.Title = "Рег. №"
    Me.itmID.VisibleIndex = 0
    Me.itmID.Width = 42
    Me.itmID.Initialize("itmID", GetType(Integer))
    '
    'itmName
    '
    Me.itmName.Title = "Наименование"
    Me.itmName.VisibleIndex = 2
    Me.itmName.Width = 358
    Me.itmName.Initialize("itmName", GetType(String))
    '
    'itmIn
    '
    Me.itmIn.FormatSpecifier = "n"
    Me.itmIn.Title = "Приход"
    Me.itmIn.VisibleIndex = 3
    Me.itmIn.Width = 82
    Me.itmIn.Initialize("itmIn", GetType(Double))
    '
    'itmOut
    '
    Me.itmOut.FormatSpecifier = "n"
    Me.itmOut.Title = "Расход"
    Me.itmOut.VisibleIndex = 4
    Me.itmOut.Width = 76
    Me.itmOut.Initialize("itmOut", GetType(Double))
    '
    'itmTotal
    '
    Me.itmTotal.FormatSpecifier = "n"
    Me.itmTotal.Title = "Итого"
    Me.itmTotal.VisibleIndex = 5
    Me.itmTotal.Width = 84
    Me.itmTotal.Initialize("itmTotal", GetType(Double))
    '
    'itmType
    '
    Me.itmType.Visible = False
    Me.itmType.VisibleIndex = 1
    Me.itmType.Initialize("itmType", GetType(Integer))
    '
    'dataRowTemplate1
    '
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
    Me.dataRowTemplate1.MinHeight = 21
    Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
    '
    'celldataRowTemplate1Column1
    '
    Me.celldataRowTemplate1Column1.ForeColor = System.Drawing.Color.Gray
    Me.celldataRowTemplate1Column1.Initialize("itmID")
    '
    'celldataRowTemplate1Column11
    '
    Me.celldataRowTemplate1Column11.Initialize("itmName")
    '
    'celldataRowTemplate1Column12
    '
    Me.celldataRowTemplate1Column12.Initialize("itmIn")
    '
    'celldataRowTemplate1Column13
    '
    Me.celldataRowTemplate1Column13.Initialize("itmOut")
    '
    'celldataRowTemplate1Column14
    '
    Me.celldataRowTemplate1Column14.Initialize("itmTotal")
    '
    'celldataRowTemplate1Column15
    '
    Me.celldataRowTemplate1Column15.Initialize("itmType")
    '
    'detailGridTemplate1
    '
    Me.detailGridTemplate1.Collapsed = True
    Me.detailGridTemplate1.Columns.Add(Me.ddsID)
    Me.detailGridTemplate1.Columns.Add(Me.ddsDate)
    Me.detailGridTemplate1.Columns.Add(Me.ddsIn)
    Me.detailGridTemplate1.Columns.Add(Me.ddsOut)
    Me.detailGridTemplate1.Columns.Add(Me.ddsSource)
    Me.detailGridTemplate1.Columns.Add(Me.ddsDesc)
    Me.detailGridTemplate1.Columns.Add(Me.ddsFirm)
    Me.detailGridTemplate1.Columns.Add(Me.ddsManager)
    Me.detailGridTemplate1.Columns.Add(Me.ddsClient)
    Me.detailGridTemplate1.Columns.Add(Me.ddsAuthor)
    Me.detailGridTemplate1.Columns.Add(Me.ddsDev)
    Me.detailGridTemplate1.DataRowTemplate = Me.dataRowTemplate2
    Me.detailGridTemplate1.HeaderRows.Add(Me.ColumnManagerRow2)
    '
    'ddsID
    '
    Me.ddsID.Title = "Рег. №"
    Me.ddsID.VisibleIndex = 0
    Me.ddsID.Width = 73
    Me.ddsID.Initialize("ddsID", GetType(Integer))
    '
    'ddsDate
    '
    Me.ddsDate.Title = "Дата"
    Me.ddsDate.VisibleIndex = 1
    Me.ddsDate.Initialize("ddsDate", GetType(Date))
    '
    'ddsIn
    '
    Me.ddsIn.FormatSpecifier = "n"
    Me.ddsIn.Title = "Приход"
    Me.ddsIn.VisibleIndex = 2
    Me.ddsIn.Width = 85
    Me.ddsIn.Initialize("ddsIn", GetType(Double))
    '
    'ddsOut
    '
    Me.ddsOut.FormatSpecifier = "n"
    Me.ddsOut.Title = "Расход"
    Me.ddsOut.VisibleIndex = 3
    Me.ddsOut.Width = 85
    Me.ddsOut.Initialize("ddsOut", GetType(Double))
    '
    'ddsSource
    '
    Me.ddsSource.Title = "Источник"
    Me.ddsSource.VisibleIndex = 4
    Me.ddsSource.Width = 104
    Me.ddsSource.Initialize("ddsSource", GetType(String))
    '
    'ddsDesc
    '
    Me.ddsDesc.Title = "Описание"
    Me.ddsDesc.VisibleIndex = 6
    Me.ddsDesc.Width = 578
    Me.ddsDesc.Initialize("ddsDesc", GetType(String))
    '
    'ddsFirm
    '
    Me.ddsFirm.Title = "Предприятие"
    Me.ddsFirm.VisibleIndex = 8
    Me.ddsFirm.Width = 126
    Me.ddsFirm.Initialize("ddsFirm", GetType(String))
    '
    'ddsManager
    '
    Me.ddsManager.Title = "Сотрудник"
    Me.ddsManager.VisibleIndex = 7
    Me.ddsManager.Initialize("ddsManager", GetType(String))
    '
    'ddsClient
    '
    Me.ddsClient.Title = "Контрагент"
    Me.ddsClient.VisibleIndex = 5
    Me.ddsClient.Initialize("ddsClient", GetType(String))
    '
    'ddsAuthor
    '
    Me.ddsAuthor.Title = "Автор"
    Me.ddsAuthor.VisibleIndex = 10
    Me.ddsAuthor.Initialize("ddsAuthor", GetType(String))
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
    Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column19)
    Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column110)
    Me.dataRowTemplate2.MinHeight = 21
    Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
    '
    'celldataRowTemplate2Column1
    '
    Me.celldataRowTemplate2Column1.ForeColor = System.Drawing.Color.Gray
    Me.celldataRowTemplate2Column1.Initialize("ddsID")
    '
    'celldataRowTemplate2Column11
    '
    Me.celldataRowTemplate2Column11.Initialize("ddsDate")
    '
    'celldataRowTemplate2Column12
    '
    Me.celldataRowTemplate2Column12.Initialize("ddsIn")
    '
    'celldataRowTemplate2Column13
    '
    Me.celldataRowTemplate2Column13.Initialize("ddsOut")
    '
    'celldataRowTemplate2Column14
    '
    Me.celldataRowTemplate2Column14.Initialize("ddsSource")
    '
    'celldataRowTemplate2Column15
    '
    Me.celldataRowTemplate2Column15.Initialize("ddsDesc")
    '
    'celldataRowTemplate2Column16
    '
    Me.celldataRowTemplate2Column16.Initialize("ddsFirm")
    '
    'celldataRowTemplate2Column17
    '
    Me.celldataRowTemplate2Column17.Initialize("ddsManager")
    '
    'celldataRowTemplate2Column18
    '
    Me.celldataRowTemplate2Column18.Initialize("ddsClient")
    '
    'celldataRowTemplate2Column19
    '
    Me.celldataRowTemplate2Column19.Initialize("ddsAuthor")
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
    Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column19)
    Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column110)
    '
    'cellColumnManagerRow2Column1
    '
    Me.cellColumnManagerRow2Column1.Initialize("ddsID")
    '
    'cellColumnManagerRow2Column11
    '
    Me.cellColumnManagerRow2Column11.Initialize("ddsDate")
    '
    'cellColumnManagerRow2Column12
    '
    Me.cellColumnManagerRow2Column12.Initialize("ddsIn")
    '
    'cellColumnManagerRow2Column13
    '
    Me.cellColumnManagerRow2Column13.Initialize("ddsOut")
    '
    'cellColumnManagerRow2Column14
    '
    Me.cellColumnManagerRow2Column14.Initialize("ddsSource")
    '
    'cellColumnManagerRow2Column15
    '
    Me.cellColumnManagerRow2Column15.Initialize("ddsDesc")
    '
    'cellColumnManagerRow2Column16
    '
    Me.cellColumnManagerRow2Column16.Initialize("ddsFirm")
    '
    'cellColumnManagerRow2Column17
    '
    Me.cellColumnManagerRow2Column17.Initialize("ddsManager")
    '
    'cellColumnManagerRow2Column18
    '
    Me.cellColumnManagerRow2Column18.Initialize("ddsClient")
    '
    'cellColumnManagerRow2Column19
    '
    Me.cellColumnManagerRow2Column19.Initialize("ddsAuthor")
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
    '
    'cellColumnManagerRow1Column1
    '
    Me.cellColumnManagerRow1Column1.Initialize("itmID")
    '
    'cellColumnManagerRow1Column11
    '
    Me.cellColumnManagerRow1Column11.Initialize("itmName")
    '
    'cellColumnManagerRow1Column12
    '
    Me.cellColumnManagerRow1Column12.Initialize("itmIn")
    '
    'cellColumnManagerRow1Column13
    '
    Me.cellColumnManagerRow1Column13.Initialize("itmOut")
    '
    'cellColumnManagerRow1Column14
    '
    Me.cellColumnManagerRow1Column14.Initialize("itmTotal")
    '
    'cellColumnManagerRow1Column15
    '
    Me.cellColumnManagerRow1Column15.Initialize("itmType")
    '
    'SplitContainerControl1
    '
    Me.SplitContainerControl1.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel1
    Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
    Me.SplitContainerControl1.Name = "SplitContainerControl1"
    Me.SplitContainerControl1.Panel1.Controls.Add(Me.chkHide)
    Me.SplitContainerControl1.Panel1.Controls.Add(Me.lnkDates)
    Me.SplitContainerControl1.Panel1.Controls.Add(Me.lnkManager)
    Me.SplitContainerControl1.Panel1.Controls.Add(Me.cmbFirm)
    Me.SplitContainerControl1.Panel1.Controls.Add(Me.calBegin)
    Me.SplitContainerControl1.Panel1.Controls.Add(Me.calEnd)
    Me.SplitContainerControl1.Panel1.Text = "Panel1"
    Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdItems)
    Me.SplitContainerControl1.Panel2.Text = "Panel2"
    Me.SplitContainerControl1.Size = New System.Drawing.Size(1287, 653)
    Me.SplitContainerControl1.SplitterPosition = 295
    Me.SplitContainerControl1.TabIndex = 2
    Me.SplitContainerControl1.Text = "SplitContainerControl1"
    '
    'chkHide
    '
    Me.chkHide.AutoSize = True
    Me.chkHide.Checked = True
    Me.chkHide.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkHide.Location = New System.Drawing.Point(11, 125)
    Me.chkHide.Name = "chkHide"
    Me.chkHide.Size = New System.Drawing.Size(105, 17)
    Me.chkHide.TabIndex = 5
    Me.chkHide.Text = "Скрыть пустые"
    Me.chkHide.UseVisualStyleBackColor = True
    '
    'lnkDates
    '
    Me.lnkDates.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lnkDates.Location = New System.Drawing.Point(225, 21)
    Me.lnkDates.Name = "lnkDates"
    Me.lnkDates.Size = New System.Drawing.Size(44, 13)
    Me.lnkDates.TabIndex = 4
    Me.lnkDates.Text = "Выбрать"
    '
    'lnkManager
    '
    Me.lnkManager.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lnkManager.Appearance.Options.UseTextOptions = True
    Me.lnkManager.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
    Me.lnkManager.AutoEllipsis = True
    Me.lnkManager.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.lnkManager.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lnkManager.Location = New System.Drawing.Point(11, 71)
    Me.lnkManager.Name = "lnkManager"
    Me.lnkManager.Size = New System.Drawing.Size(275, 13)
    Me.lnkManager.TabIndex = 3
    Me.lnkManager.Text = "Любой сотрудник"
    '
    'cmbFirm
    '
    Me.cmbFirm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmbFirm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbFirm.FormattingEnabled = True
    Me.cmbFirm.Items.AddRange(New Object() {"Все предприятия", "Без предприятия"})
    Me.cmbFirm.Location = New System.Drawing.Point(11, 44)
    Me.cmbFirm.Name = "cmbFirm"
    Me.cmbFirm.Size = New System.Drawing.Size(275, 21)
    Me.cmbFirm.TabIndex = 2
    '
    'calBegin
    '
    Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.calBegin.Location = New System.Drawing.Point(11, 17)
    Me.calBegin.Name = "calBegin"
    Me.calBegin.Size = New System.Drawing.Size(96, 21)
    Me.calBegin.TabIndex = 2
    '
    'calEnd
    '
    Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.calEnd.Location = New System.Drawing.Point(123, 17)
    Me.calEnd.Name = "calEnd"
    Me.calEnd.Size = New System.Drawing.Size(96, 21)
    Me.calEnd.TabIndex = 2
    '
    'ctxManager
    '
    Me.ctxManager.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnManAny, Me.btnManNo})
    Me.ctxManager.Name = "ctxManager"
    Me.ctxManager.Size = New System.Drawing.Size(174, 48)
    '
    'btnManAny
    '
    Me.btnManAny.Name = "btnManAny"
    Me.btnManAny.Size = New System.Drawing.Size(173, 22)
    Me.btnManAny.Tag = "-1"
    Me.btnManAny.Text = "Любой сотрудник"
    '
    'btnManNo
    '
    Me.btnManNo.Name = "btnManNo"
    Me.btnManNo.Size = New System.Drawing.Size(173, 22)
    Me.btnManNo.Tag = "0"
    Me.btnManNo.Text = "Без сотрудника"
    '
    'ctxDate
    '
    Me.ctxDate.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDateToday, Me.btnDateYest, Me.btnDateMonth, Me.btnDatePMonth, Me.btnDateYear, Me.btnDatePYear})
    Me.ctxDate.Name = "ctxDate"
    Me.ctxDate.Size = New System.Drawing.Size(169, 136)
    '
    'btnDateToday
    '
    Me.btnDateToday.Name = "btnDateToday"
    Me.btnDateToday.Size = New System.Drawing.Size(168, 22)
    Me.btnDateToday.Text = "Сегодня"
    '
    'btnDateYest
    '
    Me.btnDateYest.Name = "btnDateYest"
    Me.btnDateYest.Size = New System.Drawing.Size(168, 22)
    Me.btnDateYest.Text = "Вчера"
    '
    'btnDateMonth
    '
    Me.btnDateMonth.Name = "btnDateMonth"
    Me.btnDateMonth.Size = New System.Drawing.Size(168, 22)
    Me.btnDateMonth.Text = "Этот месяц"
    '
    'btnDatePMonth
    '
    Me.btnDatePMonth.Name = "btnDatePMonth"
    Me.btnDatePMonth.Size = New System.Drawing.Size(168, 22)
    Me.btnDatePMonth.Text = "Прошлый месяц"
    '
    'btnDateYear
    '
    Me.btnDateYear.Name = "btnDateYear"
    Me.btnDateYear.Size = New System.Drawing.Size(168, 22)
    Me.btnDateYear.Text = "Этот год"
    '
    'btnDatePYear
    '
    Me.btnDatePYear.Name = "btnDatePYear"
    Me.btnDatePYear.Size = New System.Drawing.Size(168, 22)
    Me.btnDatePYear.Text = "Прошлый год"
    '
    'dlgExport
    '
    Me.dlgExport.Filter = "Файлы Excel (*.xlsx)|*.xlsx"
    '
    'ddsDev
    '
    Me.ddsDev.Title = "Подразделение"
    Me.ddsDev.VisibleIndex = 9
    Me.ddsDev.Initialize("ddsDev", GetType(String))
    '
    'cellColumnManagerRow2Column110
    '
    Me.cellColumnManagerRow2Column110.Initialize("ddsDev")
    '
    'celldataRowTemplate2Column110
    '
    Me.celldataRowTemplate2Column110.Initialize("ddsDev")
    '
    'frmDDSMonitor
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1293, 684)
    Me.Controls.Add(Me.SplitContainerControl1)
    Me.Controls.Add(Me.toolPrimary)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.Name = "frmDDSMonitor"
    Me.Padding = New System.Windows.Forms.Padding(3)
    Me.Text = "Монитор ДДС"
    Me.toolPrimary.ResumeLayout(False)
    Me.toolPrimary.PerformLayout()
    CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainerControl1.ResumeLayout(False)
    Me.ctxManager.ResumeLayout(False)
    Me.ctxDate.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
  Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents grdItems As Xceed.Grid.GridControl
  Friend WithEvents itmID As Xceed.Grid.Column
  Friend WithEvents itmName As Xceed.Grid.Column
  Friend WithEvents itmIn As Xceed.Grid.Column
  Friend WithEvents itmOut As Xceed.Grid.Column
  Friend WithEvents itmTotal As Xceed.Grid.Column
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
  Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
  Friend WithEvents cmbFirm As System.Windows.Forms.ComboBox
  Friend WithEvents calBegin As System.Windows.Forms.DateTimePicker
  Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
  Friend WithEvents detailGridTemplate1 As Xceed.Grid.DetailGrid
  Friend WithEvents ddsID As Xceed.Grid.Column
  Friend WithEvents ddsDate As Xceed.Grid.Column
  Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
  Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
  Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
  Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents ddsIn As Xceed.Grid.Column
  Friend WithEvents ddsOut As Xceed.Grid.Column
  Friend WithEvents ddsSource As Xceed.Grid.Column
  Friend WithEvents ddsDesc As Xceed.Grid.Column
  Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate2Column13 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate2Column14 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate2Column15 As Xceed.Grid.DataCell
  Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow2Column13 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow2Column14 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow2Column15 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents ddsFirm As Xceed.Grid.Column
  Friend WithEvents celldataRowTemplate2Column16 As Xceed.Grid.DataCell
  Friend WithEvents cellColumnManagerRow2Column16 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents ddsManager As Xceed.Grid.Column
  Friend WithEvents celldataRowTemplate2Column17 As Xceed.Grid.DataCell
  Friend WithEvents cellColumnManagerRow2Column17 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents ddsClient As Xceed.Grid.Column
  Friend WithEvents celldataRowTemplate2Column18 As Xceed.Grid.DataCell
  Friend WithEvents cellColumnManagerRow2Column18 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents lnkManager As DevExpress.XtraEditors.HyperlinkLabelControl
  Friend WithEvents ctxManager As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents btnManAny As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents btnManNo As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents btnBuild As System.Windows.Forms.ToolStripButton
  Friend WithEvents lnkDates As DevExpress.XtraEditors.HyperlinkLabelControl
  Friend WithEvents ctxDate As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents btnDateToday As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents btnDateYest As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents btnDateMonth As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents btnDatePMonth As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents btnDateYear As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents btnDatePYear As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents chkHide As System.Windows.Forms.CheckBox
  Friend WithEvents itmType As Xceed.Grid.Column
  Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
  Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents btnExcel As System.Windows.Forms.ToolStripButton
  Friend WithEvents dlgExport As System.Windows.Forms.SaveFileDialog
  Friend WithEvents ddsAuthor As Xceed.Grid.Column
  Friend WithEvents celldataRowTemplate2Column19 As Xceed.Grid.DataCell
  Friend WithEvents cellColumnManagerRow2Column19 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents ddsDev As Xceed.Grid.Column
  Friend WithEvents celldataRowTemplate2Column110 As Xceed.Grid.DataCell
  Friend WithEvents cellColumnManagerRow2Column110 As Xceed.Grid.ColumnManagerCell
End Class
