<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMonitros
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMonitros))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.grdGroups = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmTitle = New Xceed.Grid.Column()
        Me.itmActive = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnAddGroup = New System.Windows.Forms.ToolStripButton()
        Me.btnDeleteGroup = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.tapMonitors = New DevExpress.XtraTab.XtraTabPage()
        Me.grdMons = New Xceed.Grid.GridControl()
        Me.monID = New Xceed.Grid.Column()
        Me.monTitle = New Xceed.Grid.Column()
        Me.monIP = New Xceed.Grid.Column()
        Me.monActive = New Xceed.Grid.Column()
        Me.monStatus = New Xceed.Grid.Column()
        Me.monMAC = New Xceed.Grid.Column()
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
        Me.toolMons = New System.Windows.Forms.ToolStrip()
        Me.mnuAddMonitor = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnDeleteMon = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefreshMon = New System.Windows.Forms.ToolStripButton()
        Me.tapContent = New DevExpress.XtraTab.XtraTabPage()
        Me.grdContent = New Xceed.Grid.GridControl()
        Me.contID = New Xceed.Grid.Column()
        Me.contTitle = New Xceed.Grid.Column()
        Me.contPosition = New Xceed.Grid.Column()
        Me.contType = New Xceed.Grid.Column()
        Me.itmExt = New Xceed.Grid.Column()
        Me.contSize = New Xceed.Grid.Column()
        Me.contAuthor = New Xceed.Grid.Column()
        Me.contCreated = New Xceed.Grid.Column()
        Me.contDuration = New Xceed.Grid.Column()
        Me.contRes = New Xceed.Grid.Column()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column18 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column19 = New Xceed.Grid.DataCell()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1contID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1contTitle = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1contPosition = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1contType = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmExt = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1contSize = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1contAuthor = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1contCreated = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1contDuration = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column19 = New Xceed.Grid.ColumnManagerCell()
        Me.toolContent = New System.Windows.Forms.ToolStrip()
        Me.btnAddContent = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefreshCont = New System.Windows.Forms.ToolStripButton()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.toolPrimary.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.grdGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tapMonitors.SuspendLayout()
        CType(Me.grdMons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolMons.SuspendLayout()
        Me.tapContent.SuspendLayout()
        CType(Me.grdContent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolContent.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1207, 25)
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
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.grdGroups)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.ToolStrip1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.XtraTabControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1207, 648)
        Me.SplitContainerControl1.SplitterPosition = 385
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'grdGroups
        '
        Me.grdGroups.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdGroups.Columns.Add(Me.itmID)
        Me.grdGroups.Columns.Add(Me.itmTitle)
        Me.grdGroups.Columns.Add(Me.itmActive)
        Me.grdGroups.DataRowTemplate = Me.dataRowTemplate1
        Me.grdGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdGroups.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdGroups.GridLineColor = System.Drawing.Color.LightGray
        Me.grdGroups.Location = New System.Drawing.Point(0, 25)
        Me.grdGroups.Name = "grdGroups"
        Me.grdGroups.ReadOnly = True
        Me.grdGroups.RowSelectorPane.Visible = False
        Me.grdGroups.Size = New System.Drawing.Size(385, 623)
        Me.grdGroups.TabIndex = 1
        Me.grdGroups.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.Title = "Рег. №"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 47
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmTitle
        '
        Me.itmTitle.Title = "Наименование"
        Me.itmTitle.VisibleIndex = 1
        Me.itmTitle.Width = 244
        Me.itmTitle.Initialize("itmTitle", GetType(String))
        '
        'itmActive
        '
        Me.itmActive.Title = "Активна"
        Me.itmActive.VisibleIndex = 2
        Me.itmActive.Width = 41
        Me.itmActive.Initialize("itmActive", GetType(Boolean))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmTitle")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmActive")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmTitle")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmActive")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddGroup, Me.btnDeleteGroup, Me.ToolStripSeparator2, Me.btnRefresh})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(385, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnAddGroup
        '
        Me.btnAddGroup.Image = CType(resources.GetObject("btnAddGroup.Image"), System.Drawing.Image)
        Me.btnAddGroup.Name = "btnAddGroup"
        Me.btnAddGroup.Size = New System.Drawing.Size(102, 22)
        Me.btnAddGroup.Text = "Новая группа"
        '
        'btnDeleteGroup
        '
        Me.btnDeleteGroup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDeleteGroup.Image = CType(resources.GetObject("btnDeleteGroup.Image"), System.Drawing.Image)
        Me.btnDeleteGroup.Name = "btnDeleteGroup"
        Me.btnDeleteGroup.Size = New System.Drawing.Size(23, 22)
        Me.btnDeleteGroup.Text = "Удалить"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tapMonitors
        Me.XtraTabControl1.Size = New System.Drawing.Size(812, 648)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapMonitors, Me.tapContent})
        '
        'tapMonitors
        '
        Me.tapMonitors.Controls.Add(Me.grdMons)
        Me.tapMonitors.Controls.Add(Me.toolMons)
        Me.tapMonitors.Name = "tapMonitors"
        Me.tapMonitors.Size = New System.Drawing.Size(810, 619)
        Me.tapMonitors.Text = "Мониторы"
        '
        'grdMons
        '
        Me.grdMons.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdMons.Columns.Add(Me.monID)
        Me.grdMons.Columns.Add(Me.monTitle)
        Me.grdMons.Columns.Add(Me.monIP)
        Me.grdMons.Columns.Add(Me.monActive)
        Me.grdMons.Columns.Add(Me.monStatus)
        Me.grdMons.Columns.Add(Me.monMAC)
        Me.grdMons.DataRowTemplate = Me.dataRowTemplate2
        Me.grdMons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMons.ErrorBehaviors = CType(256, Xceed.Grid.ErrorBehaviors)
        Me.grdMons.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdMons.GridLineColor = System.Drawing.Color.LightGray
        Me.grdMons.HideSelection = True
        Me.grdMons.Location = New System.Drawing.Point(0, 25)
        Me.grdMons.Name = "grdMons"
        Me.grdMons.ReadOnly = True
        Me.grdMons.RowSelectorPane.Visible = False
        Me.grdMons.Size = New System.Drawing.Size(810, 594)
        Me.grdMons.TabIndex = 1
        Me.grdMons.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'monID
        '
        Me.monID.Title = "Рег. №"
        Me.monID.VisibleIndex = 0
        Me.monID.Width = 57
        Me.monID.Initialize("monID", GetType(Integer))
        '
        'monTitle
        '
        Me.monTitle.Title = "Наименование"
        Me.monTitle.VisibleIndex = 2
        Me.monTitle.Width = 158
        Me.monTitle.Initialize("monTitle", GetType(String))
        '
        'monIP
        '
        Me.monIP.Title = "IP"
        Me.monIP.VisibleIndex = 4
        Me.monIP.Initialize("monIP", GetType(String))
        '
        'monActive
        '
        Me.monActive.Title = "Активный"
        Me.monActive.VisibleIndex = 5
        Me.monActive.Width = 38
        Me.monActive.Initialize("monActive", GetType(Boolean))
        '
        'monStatus
        '
        Me.monStatus.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
        Me.monStatus.Title = "Статус"
        Me.monStatus.VisibleIndex = 1
        Me.monStatus.Width = 21
        Me.monStatus.Initialize("monStatus", GetType(Image))
        '
        'monMAC
        '
        Me.monMAC.Title = "MAC"
        Me.monMAC.VisibleIndex = 3
        Me.monMAC.Width = 113
        Me.monMAC.Initialize("monMAC", GetType(String))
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
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("monID")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("monTitle")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("monIP")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("monActive")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Initialize("monStatus")
        '
        'celldataRowTemplate2Column15
        '
        Me.celldataRowTemplate2Column15.Initialize("monMAC")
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
        Me.cellColumnManagerRow2Column1.Initialize("monID")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("monTitle")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("monIP")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("monActive")
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("monStatus")
        '
        'cellColumnManagerRow2Column15
        '
        Me.cellColumnManagerRow2Column15.Initialize("monMAC")
        '
        'toolMons
        '
        Me.toolMons.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddMonitor, Me.btnDeleteMon, Me.ToolStripSeparator3, Me.btnRefreshMon})
        Me.toolMons.Location = New System.Drawing.Point(0, 0)
        Me.toolMons.Name = "toolMons"
        Me.toolMons.Size = New System.Drawing.Size(810, 25)
        Me.toolMons.TabIndex = 0
        Me.toolMons.Text = "ToolStrip2"
        '
        'mnuAddMonitor
        '
        Me.mnuAddMonitor.Image = CType(resources.GetObject("mnuAddMonitor.Image"), System.Drawing.Image)
        Me.mnuAddMonitor.Name = "mnuAddMonitor"
        Me.mnuAddMonitor.Size = New System.Drawing.Size(140, 22)
        Me.mnuAddMonitor.Text = "Добавить монитор"
        '
        'btnDeleteMon
        '
        Me.btnDeleteMon.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDeleteMon.Image = CType(resources.GetObject("btnDeleteMon.Image"), System.Drawing.Image)
        Me.btnDeleteMon.Name = "btnDeleteMon"
        Me.btnDeleteMon.Size = New System.Drawing.Size(23, 22)
        Me.btnDeleteMon.Text = "Удалить монитор из группы"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefreshMon
        '
        Me.btnRefreshMon.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshMon.Image = CType(resources.GetObject("btnRefreshMon.Image"), System.Drawing.Image)
        Me.btnRefreshMon.Name = "btnRefreshMon"
        Me.btnRefreshMon.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshMon.Text = "Обновить"
        '
        'tapContent
        '
        Me.tapContent.Controls.Add(Me.grdContent)
        Me.tapContent.Controls.Add(Me.toolContent)
        Me.tapContent.Name = "tapContent"
        Me.tapContent.Size = New System.Drawing.Size(810, 619)
        Me.tapContent.Text = "Контент"
        '
        'grdContent
        '
        Me.grdContent.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdContent.Columns.Add(Me.contID)
        Me.grdContent.Columns.Add(Me.contTitle)
        Me.grdContent.Columns.Add(Me.contPosition)
        Me.grdContent.Columns.Add(Me.contType)
        Me.grdContent.Columns.Add(Me.itmExt)
        Me.grdContent.Columns.Add(Me.contSize)
        Me.grdContent.Columns.Add(Me.contAuthor)
        Me.grdContent.Columns.Add(Me.contCreated)
        Me.grdContent.Columns.Add(Me.contDuration)
        Me.grdContent.Columns.Add(Me.contRes)
        Me.grdContent.DataRowTemplate = Me.dataRowTemplate3
        Me.grdContent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdContent.FixedFooterRows.Add(Me.SummaryRow1)
        Me.grdContent.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdContent.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.grdContent.GridLineColor = System.Drawing.Color.LightGray
        Me.grdContent.HideSelection = True
        Me.grdContent.Location = New System.Drawing.Point(0, 25)
        Me.grdContent.Name = "grdContent"
        Me.grdContent.ReadOnly = True
        Me.grdContent.RowSelectorPane.Visible = False
        Me.grdContent.Size = New System.Drawing.Size(810, 594)
        Me.grdContent.SortedColumns.AddRange(New Xceed.Grid.Column() {Me.contPosition})
        Me.grdContent.TabIndex = 1
        Me.grdContent.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'contID
        '
        Me.contID.SortDirection = Xceed.Grid.SortDirection.None
        Me.contID.Title = "Рег. №"
        Me.contID.VisibleIndex = 0
        Me.contID.Width = 63
        Me.contID.Initialize("contID", GetType(Integer))
        '
        'contTitle
        '
        Me.contTitle.SortDirection = Xceed.Grid.SortDirection.None
        Me.contTitle.Title = "Наименование"
        Me.contTitle.VisibleIndex = 2
        Me.contTitle.Width = 276
        Me.contTitle.Initialize("contTitle", GetType(String))
        '
        'contPosition
        '
        Me.contPosition.ReadOnly = False
        Me.contPosition.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.contPosition.Title = "Позиция"
        Me.contPosition.VisibleIndex = 1
        Me.contPosition.Width = 52
        Me.contPosition.Initialize("contPosition", GetType(Integer))
        '
        'contType
        '
        Me.contType.SortDirection = Xceed.Grid.SortDirection.None
        Me.contType.Title = "Тип"
        Me.contType.VisibleIndex = 5
        Me.contType.Width = 100
        Me.contType.Initialize("contType", GetType(String))
        '
        'itmExt
        '
        Me.itmExt.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmExt.Title = "Расширение"
        Me.itmExt.VisibleIndex = 6
        Me.itmExt.Width = 61
        Me.itmExt.Initialize("itmExt", GetType(String))
        '
        'contSize
        '
        Me.contSize.FormatSpecifier = "0 Кб"
        Me.contSize.SortDirection = Xceed.Grid.SortDirection.None
        Me.contSize.Title = "Размер"
        Me.contSize.VisibleIndex = 7
        Me.contSize.Width = 89
        Me.contSize.Initialize("contSize", GetType(Integer))
        '
        'contAuthor
        '
        Me.contAuthor.SortDirection = Xceed.Grid.SortDirection.None
        Me.contAuthor.Title = "Автор"
        Me.contAuthor.VisibleIndex = 8
        Me.contAuthor.Initialize("contAuthor", GetType(String))
        '
        'contCreated
        '
        Me.contCreated.SortDirection = Xceed.Grid.SortDirection.None
        Me.contCreated.Title = "Создан"
        Me.contCreated.VisibleIndex = 9
        Me.contCreated.Initialize("contCreated", GetType(Date))
        '
        'contDuration
        '
        Me.contDuration.SortDirection = Xceed.Grid.SortDirection.None
        Me.contDuration.Title = "Длительность, сек."
        Me.contDuration.VisibleIndex = 3
        Me.contDuration.Width = 66
        Me.contDuration.Initialize("contDuration", GetType(Integer))
        '
        'contRes
        '
        Me.contRes.Title = "Разрешение"
        Me.contRes.VisibleIndex = 4
        Me.contRes.Initialize("contRes", GetType(String))
        '
        'dataRowTemplate3
        '
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column1)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column11)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column12)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column13)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column14)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column15)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column16)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column17)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column18)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column19)
        Me.dataRowTemplate3.MinHeight = 21
        Me.dataRowTemplate3.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate3Column1
        '
        Me.celldataRowTemplate3Column1.Initialize("contID")
        '
        'celldataRowTemplate3Column11
        '
        Me.celldataRowTemplate3Column11.Initialize("contTitle")
        '
        'celldataRowTemplate3Column12
        '
        Me.celldataRowTemplate3Column12.Initialize("contPosition")
        '
        'celldataRowTemplate3Column13
        '
        Me.celldataRowTemplate3Column13.Initialize("contType")
        '
        'celldataRowTemplate3Column14
        '
        Me.celldataRowTemplate3Column14.Initialize("itmExt")
        '
        'celldataRowTemplate3Column15
        '
        Me.celldataRowTemplate3Column15.Initialize("contSize")
        '
        'celldataRowTemplate3Column16
        '
        Me.celldataRowTemplate3Column16.Initialize("contAuthor")
        '
        'celldataRowTemplate3Column17
        '
        Me.celldataRowTemplate3Column17.Initialize("contCreated")
        '
        'celldataRowTemplate3Column18
        '
        Me.celldataRowTemplate3Column18.Initialize("contDuration")
        '
        'celldataRowTemplate3Column19
        '
        Me.celldataRowTemplate3Column19.Initialize("contRes")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeSelected = True
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1contID)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1contTitle)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1contPosition)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1contType)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmExt)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1contSize)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1contAuthor)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1contCreated)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1contDuration)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column1)
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1contID
        '
        Me.cellSummaryRow1contID.Initialize("contID")
        '
        'cellSummaryRow1contTitle
        '
        Me.cellSummaryRow1contTitle.Initialize("contTitle")
        '
        'cellSummaryRow1contPosition
        '
        Me.cellSummaryRow1contPosition.Initialize("contPosition")
        '
        'cellSummaryRow1contType
        '
        Me.cellSummaryRow1contType.Initialize("contType")
        '
        'cellSummaryRow1itmExt
        '
        Me.cellSummaryRow1itmExt.Initialize("itmExt")
        '
        'cellSummaryRow1contSize
        '
        Me.cellSummaryRow1contSize.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1contSize.Initialize("contSize")
        '
        'cellSummaryRow1contAuthor
        '
        Me.cellSummaryRow1contAuthor.Initialize("contAuthor")
        '
        'cellSummaryRow1contCreated
        '
        Me.cellSummaryRow1contCreated.Initialize("contCreated")
        '
        'cellSummaryRow1contDuration
        '
        Me.cellSummaryRow1contDuration.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1contDuration.Initialize("contDuration")
        '
        'cellSummaryRow1Column1
        '
        Me.cellSummaryRow1Column1.Initialize("contRes")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column1)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column11)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column12)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column13)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column14)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column15)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column16)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column17)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column18)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column19)
        '
        'cellColumnManagerRow3Column1
        '
        Me.cellColumnManagerRow3Column1.Initialize("contID")
        '
        'cellColumnManagerRow3Column11
        '
        Me.cellColumnManagerRow3Column11.Initialize("contTitle")
        '
        'cellColumnManagerRow3Column12
        '
        Me.cellColumnManagerRow3Column12.Initialize("contPosition")
        '
        'cellColumnManagerRow3Column13
        '
        Me.cellColumnManagerRow3Column13.Initialize("contType")
        '
        'cellColumnManagerRow3Column14
        '
        Me.cellColumnManagerRow3Column14.Initialize("itmExt")
        '
        'cellColumnManagerRow3Column15
        '
        Me.cellColumnManagerRow3Column15.Initialize("contSize")
        '
        'cellColumnManagerRow3Column16
        '
        Me.cellColumnManagerRow3Column16.Initialize("contAuthor")
        '
        'cellColumnManagerRow3Column17
        '
        Me.cellColumnManagerRow3Column17.Initialize("contCreated")
        '
        'cellColumnManagerRow3Column18
        '
        Me.cellColumnManagerRow3Column18.Initialize("contDuration")
        '
        'cellColumnManagerRow3Column19
        '
        Me.cellColumnManagerRow3Column19.Initialize("contRes")
        '
        'toolContent
        '
        Me.toolContent.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddContent, Me.btnDelete, Me.ToolStripSeparator4, Me.btnRefreshCont})
        Me.toolContent.Location = New System.Drawing.Point(0, 0)
        Me.toolContent.Name = "toolContent"
        Me.toolContent.Size = New System.Drawing.Size(810, 25)
        Me.toolContent.TabIndex = 0
        Me.toolContent.Text = "ToolStrip3"
        '
        'btnAddContent
        '
        Me.btnAddContent.Image = CType(resources.GetObject("btnAddContent.Image"), System.Drawing.Image)
        Me.btnAddContent.Name = "btnAddContent"
        Me.btnAddContent.Size = New System.Drawing.Size(79, 22)
        Me.btnAddContent.Text = "Добавить"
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
        'btnRefreshCont
        '
        Me.btnRefreshCont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshCont.Image = CType(resources.GetObject("btnRefreshCont.Image"), System.Drawing.Image)
        Me.btnRefreshCont.Name = "btnRefreshCont"
        Me.btnRefreshCont.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshCont.Text = "Обновить"
        '
        'dlgOpen
        '
        Me.dlgOpen.Filter = "Мультимедиа контент (jpg, png, mp4)|*.jpg;*.png;*.mp4"
        '
        'frmMonitros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1213, 679)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmMonitros"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Мониторы"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.grdGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tapMonitors.ResumeLayout(False)
        Me.tapMonitors.PerformLayout()
        CType(Me.grdMons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolMons.ResumeLayout(False)
        Me.toolMons.PerformLayout()
        Me.tapContent.ResumeLayout(False)
        Me.tapContent.PerformLayout()
        CType(Me.grdContent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolContent.ResumeLayout(False)
        Me.toolContent.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As ToolStrip
    Friend WithEvents btnClose As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btnAddGroup As ToolStripButton
    Friend WithEvents btnDeleteGroup As ToolStripButton
    Friend WithEvents grdGroups As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmTitle As Xceed.Grid.Column
    Friend WithEvents itmActive As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapMonitors As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapContent As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents toolMons As ToolStrip
    Friend WithEvents mnuAddMonitor As ToolStripDropDownButton
    Friend WithEvents btnDeleteMon As ToolStripButton
    Friend WithEvents toolContent As ToolStrip
    Friend WithEvents btnDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btnRefresh As ToolStripButton
    Friend WithEvents grdMons As Xceed.Grid.GridControl
    Friend WithEvents monID As Xceed.Grid.Column
    Friend WithEvents monTitle As Xceed.Grid.Column
    Friend WithEvents monIP As Xceed.Grid.Column
    Friend WithEvents monActive As Xceed.Grid.Column
    Friend WithEvents monStatus As Xceed.Grid.Column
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
    Friend WithEvents monMAC As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents btnRefreshMon As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents btnRefreshCont As ToolStripButton
    Friend WithEvents grdContent As Xceed.Grid.GridControl
    Friend WithEvents contID As Xceed.Grid.Column
    Friend WithEvents contTitle As Xceed.Grid.Column
    Friend WithEvents contPosition As Xceed.Grid.Column
    Friend WithEvents contType As Xceed.Grid.Column
    Friend WithEvents itmExt As Xceed.Grid.Column
    Friend WithEvents contSize As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate3 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate3Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column15 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow3Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents contAuthor As Xceed.Grid.Column
    Friend WithEvents contCreated As Xceed.Grid.Column
    Friend WithEvents contDuration As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate3Column16 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column17 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow3Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnAddContent As ToolStripButton
    Friend WithEvents dlgOpen As OpenFileDialog
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1contID As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1contTitle As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1contPosition As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1contType As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmExt As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1contSize As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1contAuthor As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1contCreated As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1contDuration As Xceed.Grid.SummaryCell
    Friend WithEvents contRes As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate3Column19 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow3Column19 As Xceed.Grid.ColumnManagerCell
End Class
