<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRadios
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRadios))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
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
        Me.contName = New Xceed.Grid.Column()
        Me.contDuration = New Xceed.Grid.Column()
        Me.contExt = New Xceed.Grid.Column()
        Me.contAuthor = New Xceed.Grid.Column()
        Me.contCreated = New Xceed.Grid.Column()
        Me.contSize = New Xceed.Grid.Column()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column16 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.toolContent = New System.Windows.Forms.ToolStrip()
        Me.btnAddContent = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefreshCont = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPlay = New System.Windows.Forms.ToolStripButton()
        Me.tapPlayList = New DevExpress.XtraTab.XtraTabPage()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.timeID = New Xceed.Grid.Column()
        Me.timeDate = New Xceed.Grid.Column()
        Me.timeDay = New Xceed.Grid.Column()
        Me.timeTime = New Xceed.Grid.Column()
        Me.timeContent = New Xceed.Grid.Column()
        Me.timeCount = New Xceed.Grid.Column()
        Me.timeInterval = New Xceed.Grid.Column()
        Me.timePriority = New Xceed.Grid.Column()
        Me.dataRowTemplate4 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate4Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column17 = New Xceed.Grid.DataCell()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow4Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.toolTime = New System.Windows.Forms.ToolStrip()
        Me.btnAddTime = New System.Windows.Forms.ToolStripButton()
        Me.btnDelTime = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnTest = New System.Windows.Forms.ToolStripButton()
        Me.toolGroups = New System.Windows.Forms.ToolStrip()
        Me.btnAddGroup = New System.Windows.Forms.ToolStripButton()
        Me.btnDeleteGroup = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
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
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.itmWH = New Xceed.Grid.Column()
        Me.cellColumnManagerRow2Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Column16 = New Xceed.Grid.DataCell()
        Me.toolPrimary.SuspendLayout()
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
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolContent.SuspendLayout()
        Me.tapPlayList.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolTime.SuspendLayout()
        Me.toolGroups.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.grdGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1253, 25)
        Me.toolPrimary.TabIndex = 2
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
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tapMonitors
        Me.XtraTabControl1.Size = New System.Drawing.Size(868, 569)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapMonitors, Me.tapContent, Me.tapPlayList})
        '
        'tapMonitors
        '
        Me.tapMonitors.Controls.Add(Me.grdMons)
        Me.tapMonitors.Controls.Add(Me.toolMons)
        Me.tapMonitors.Name = "tapMonitors"
        Me.tapMonitors.Padding = New System.Windows.Forms.Padding(3)
        Me.tapMonitors.Size = New System.Drawing.Size(866, 544)
        Me.tapMonitors.Text = "Радиоточки"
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
        Me.grdMons.Columns.Add(Me.itmWH)
        Me.grdMons.DataRowTemplate = Me.dataRowTemplate2
        Me.grdMons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMons.ErrorBehaviors = CType(256, Xceed.Grid.ErrorBehaviors)
        Me.grdMons.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdMons.GridLineColor = System.Drawing.Color.LightGray
        Me.grdMons.HideSelection = True
        Me.grdMons.Location = New System.Drawing.Point(3, 28)
        Me.grdMons.Name = "grdMons"
        Me.grdMons.ReadOnly = True
        Me.grdMons.RowSelectorPane.Visible = False
        Me.grdMons.Size = New System.Drawing.Size(860, 513)
        Me.grdMons.TabIndex = 2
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
        Me.monTitle.VisibleIndex = 3
        Me.monTitle.Width = 158
        Me.monTitle.Initialize("monTitle", GetType(String))
        '
        'monIP
        '
        Me.monIP.Title = "IP"
        Me.monIP.VisibleIndex = 5
        Me.monIP.Initialize("monIP", GetType(String))
        '
        'monActive
        '
        Me.monActive.Title = "Активный"
        Me.monActive.VisibleIndex = 6
        Me.monActive.Width = 38
        Me.monActive.Initialize("monActive", GetType(Boolean))
        '
        'monStatus
        '
        Me.monStatus.HorizontalAlignment = CType(1, Xceed.Grid.HorizontalAlignment)
        Me.monStatus.Title = "Статус"
        Me.monStatus.VisibleIndex = 1
        Me.monStatus.Width = 21
        Me.monStatus.Initialize("monStatus", GetType(System.Drawing.Image))
        '
        'monMAC
        '
        Me.monMAC.Title = "MAC"
        Me.monMAC.VisibleIndex = 4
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
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column16)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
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
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column16)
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
        Me.toolMons.Enabled = False
        Me.toolMons.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddMonitor, Me.btnDeleteMon, Me.ToolStripSeparator3, Me.btnRefreshMon})
        Me.toolMons.Location = New System.Drawing.Point(3, 3)
        Me.toolMons.Name = "toolMons"
        Me.toolMons.Size = New System.Drawing.Size(860, 25)
        Me.toolMons.TabIndex = 0
        '
        'mnuAddMonitor
        '
        Me.mnuAddMonitor.Image = CType(resources.GetObject("mnuAddMonitor.Image"), System.Drawing.Image)
        Me.mnuAddMonitor.Name = "mnuAddMonitor"
        Me.mnuAddMonitor.Size = New System.Drawing.Size(122, 22)
        Me.mnuAddMonitor.Text = "Добавить точку"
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
        Me.tapContent.Padding = New System.Windows.Forms.Padding(3)
        Me.tapContent.Size = New System.Drawing.Size(866, 544)
        Me.tapContent.Text = "Контент"
        '
        'grdContent
        '
        Me.grdContent.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdContent.Columns.Add(Me.contID)
        Me.grdContent.Columns.Add(Me.contName)
        Me.grdContent.Columns.Add(Me.contDuration)
        Me.grdContent.Columns.Add(Me.contExt)
        Me.grdContent.Columns.Add(Me.contAuthor)
        Me.grdContent.Columns.Add(Me.contCreated)
        Me.grdContent.Columns.Add(Me.contSize)
        Me.grdContent.DataRowTemplate = Me.dataRowTemplate3
        Me.grdContent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdContent.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdContent.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.grdContent.GridLineColor = System.Drawing.Color.LightGray
        Me.grdContent.HideSelection = True
        Me.grdContent.Location = New System.Drawing.Point(3, 28)
        Me.grdContent.Name = "grdContent"
        Me.grdContent.ReadOnly = True
        Me.grdContent.RowSelectorPane.Visible = False
        Me.grdContent.Size = New System.Drawing.Size(860, 513)
        Me.grdContent.TabIndex = 1
        Me.grdContent.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'contID
        '
        Me.contID.Title = "Рег. №"
        Me.contID.VisibleIndex = 0
        Me.contID.Width = 48
        Me.contID.Initialize("contID", GetType(Integer))
        '
        'contName
        '
        Me.contName.Title = "Наименование"
        Me.contName.VisibleIndex = 1
        Me.contName.Width = 278
        Me.contName.Initialize("contName", GetType(String))
        '
        'contDuration
        '
        Me.contDuration.FormatSpecifier = "0.0"
        Me.contDuration.Title = "Длительность, с."
        Me.contDuration.VisibleIndex = 2
        Me.contDuration.Width = 57
        Me.contDuration.Initialize("contDuration", GetType(Double))
        '
        'contExt
        '
        Me.contExt.Title = "Тип"
        Me.contExt.VisibleIndex = 4
        Me.contExt.Width = 66
        Me.contExt.Initialize("contExt", GetType(String))
        '
        'contAuthor
        '
        Me.contAuthor.Title = "Автор"
        Me.contAuthor.VisibleIndex = 5
        Me.contAuthor.Initialize("contAuthor", GetType(String))
        '
        'contCreated
        '
        Me.contCreated.FormatSpecifier = "g"
        Me.contCreated.Title = "Создан"
        Me.contCreated.VisibleIndex = 6
        Me.contCreated.Initialize("contCreated", GetType(Date))
        '
        'contSize
        '
        Me.contSize.FormatSpecifier = "0.00 Кб"
        Me.contSize.Title = "Размер"
        Me.contSize.VisibleIndex = 3
        Me.contSize.Width = 81
        Me.contSize.Initialize("contSize", GetType(Double))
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
        Me.dataRowTemplate3.MinHeight = 21
        Me.dataRowTemplate3.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate3Column1
        '
        Me.celldataRowTemplate3Column1.Initialize("contID")
        '
        'celldataRowTemplate3Column11
        '
        Me.celldataRowTemplate3Column11.Initialize("contName")
        '
        'celldataRowTemplate3Column12
        '
        Me.celldataRowTemplate3Column12.Initialize("contDuration")
        '
        'celldataRowTemplate3Column13
        '
        Me.celldataRowTemplate3Column13.Initialize("contExt")
        '
        'celldataRowTemplate3Column14
        '
        Me.celldataRowTemplate3Column14.Initialize("contAuthor")
        '
        'celldataRowTemplate3Column15
        '
        Me.celldataRowTemplate3Column15.Initialize("contCreated")
        '
        'celldataRowTemplate3Column16
        '
        Me.celldataRowTemplate3Column16.Initialize("contSize")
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
        '
        'cellColumnManagerRow3Column1
        '
        Me.cellColumnManagerRow3Column1.Initialize("contID")
        '
        'cellColumnManagerRow3Column11
        '
        Me.cellColumnManagerRow3Column11.Initialize("contName")
        '
        'cellColumnManagerRow3Column12
        '
        Me.cellColumnManagerRow3Column12.Initialize("contDuration")
        '
        'cellColumnManagerRow3Column13
        '
        Me.cellColumnManagerRow3Column13.Initialize("contExt")
        '
        'cellColumnManagerRow3Column14
        '
        Me.cellColumnManagerRow3Column14.Initialize("contAuthor")
        '
        'cellColumnManagerRow3Column15
        '
        Me.cellColumnManagerRow3Column15.Initialize("contCreated")
        '
        'cellColumnManagerRow3Column16
        '
        Me.cellColumnManagerRow3Column16.Initialize("contSize")
        '
        'toolContent
        '
        Me.toolContent.Enabled = False
        Me.toolContent.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddContent, Me.btnDelete, Me.ToolStripSeparator4, Me.btnRefreshCont, Me.ToolStripSeparator6, Me.btnPlay})
        Me.toolContent.Location = New System.Drawing.Point(3, 3)
        Me.toolContent.Name = "toolContent"
        Me.toolContent.Size = New System.Drawing.Size(860, 25)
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
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btnPlay
        '
        Me.btnPlay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPlay.Image = CType(resources.GetObject("btnPlay.Image"), System.Drawing.Image)
        Me.btnPlay.Name = "btnPlay"
        Me.btnPlay.Size = New System.Drawing.Size(23, 22)
        Me.btnPlay.Text = "Прослушать"
        '
        'tapPlayList
        '
        Me.tapPlayList.Controls.Add(Me.grdItems)
        Me.tapPlayList.Controls.Add(Me.toolTime)
        Me.tapPlayList.Name = "tapPlayList"
        Me.tapPlayList.Padding = New System.Windows.Forms.Padding(3)
        Me.tapPlayList.Size = New System.Drawing.Size(866, 544)
        Me.tapPlayList.Text = "Плей-лист"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.timeID)
        Me.grdItems.Columns.Add(Me.timeDate)
        Me.grdItems.Columns.Add(Me.timeDay)
        Me.grdItems.Columns.Add(Me.timeTime)
        Me.grdItems.Columns.Add(Me.timeContent)
        Me.grdItems.Columns.Add(Me.timeCount)
        Me.grdItems.Columns.Add(Me.timeInterval)
        Me.grdItems.Columns.Add(Me.timePriority)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate4
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow4)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(3, 28)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(860, 513)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'timeID
        '
        Me.timeID.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.timeID.Title = "Рег. №"
        Me.timeID.VisibleIndex = 0
        Me.timeID.Width = 44
        Me.timeID.Initialize("timeID", GetType(Integer))
        '
        'timeDate
        '
        Me.timeDate.FormatSpecifier = "d"
        Me.timeDate.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.timeDate.Title = "Дата"
        Me.timeDate.VisibleIndex = 2
        Me.timeDate.Initialize("timeDate", GetType(Date))
        '
        'timeDay
        '
        Me.timeDay.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.timeDay.Title = "День недели"
        Me.timeDay.VisibleIndex = 3
        Me.timeDay.Initialize("timeDay", GetType(String))
        '
        'timeTime
        '
        Me.timeTime.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.timeTime.Title = "Время"
        Me.timeTime.VisibleIndex = 4
        Me.timeTime.Width = 71
        Me.timeTime.Initialize("timeTime", GetType(String))
        '
        'timeContent
        '
        Me.timeContent.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.timeContent.Title = "Контент"
        Me.timeContent.VisibleIndex = 7
        Me.timeContent.Width = 256
        Me.timeContent.Initialize("timeContent", GetType(String))
        '
        'timeCount
        '
        Me.timeCount.Title = "Повторений"
        Me.timeCount.VisibleIndex = 5
        Me.timeCount.Width = 44
        Me.timeCount.Initialize("timeCount", GetType(Integer))
        '
        'timeInterval
        '
        Me.timeInterval.Title = "Интервал, мин."
        Me.timeInterval.VisibleIndex = 6
        Me.timeInterval.Width = 48
        Me.timeInterval.Initialize("timeInterval", GetType(Integer))
        '
        'timePriority
        '
        Me.timePriority.Title = "Приоритет"
        Me.timePriority.VisibleIndex = 1
        Me.timePriority.Width = 45
        Me.timePriority.Initialize("timePriority", GetType(Integer))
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
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column17)
        Me.dataRowTemplate4.MinHeight = 21
        Me.dataRowTemplate4.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate4Column1
        '
        Me.celldataRowTemplate4Column1.ForeColor = System.Drawing.Color.Gray
        Me.celldataRowTemplate4Column1.Initialize("timeID")
        '
        'celldataRowTemplate4Column11
        '
        Me.celldataRowTemplate4Column11.Initialize("timeDate")
        '
        'celldataRowTemplate4Column12
        '
        Me.celldataRowTemplate4Column12.Initialize("timeDay")
        '
        'celldataRowTemplate4Column13
        '
        Me.celldataRowTemplate4Column13.Initialize("timeTime")
        '
        'celldataRowTemplate4Column14
        '
        Me.celldataRowTemplate4Column14.Initialize("timeContent")
        '
        'celldataRowTemplate4Column15
        '
        Me.celldataRowTemplate4Column15.Initialize("timeCount")
        '
        'celldataRowTemplate4Column16
        '
        Me.celldataRowTemplate4Column16.Initialize("timeInterval")
        '
        'celldataRowTemplate4Column17
        '
        Me.celldataRowTemplate4Column17.Initialize("timePriority")
        '
        'GroupByRow2
        '
        Me.GroupByRow2.NoGroupText = "Перетащите заголовок для группировки по этому полю"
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
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column17)
        '
        'cellColumnManagerRow4Column1
        '
        Me.cellColumnManagerRow4Column1.Initialize("timeID")
        '
        'cellColumnManagerRow4Column11
        '
        Me.cellColumnManagerRow4Column11.Initialize("timeDate")
        '
        'cellColumnManagerRow4Column12
        '
        Me.cellColumnManagerRow4Column12.Initialize("timeDay")
        '
        'cellColumnManagerRow4Column13
        '
        Me.cellColumnManagerRow4Column13.Initialize("timeTime")
        '
        'cellColumnManagerRow4Column14
        '
        Me.cellColumnManagerRow4Column14.Initialize("timeContent")
        '
        'cellColumnManagerRow4Column15
        '
        Me.cellColumnManagerRow4Column15.Initialize("timeCount")
        '
        'cellColumnManagerRow4Column16
        '
        Me.cellColumnManagerRow4Column16.Initialize("timeInterval")
        '
        'cellColumnManagerRow4Column17
        '
        Me.cellColumnManagerRow4Column17.Initialize("timePriority")
        '
        'toolTime
        '
        Me.toolTime.Enabled = False
        Me.toolTime.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddTime, Me.btnDelTime, Me.ToolStripSeparator5, Me.btnTest})
        Me.toolTime.Location = New System.Drawing.Point(3, 3)
        Me.toolTime.Name = "toolTime"
        Me.toolTime.Size = New System.Drawing.Size(860, 25)
        Me.toolTime.TabIndex = 0
        Me.toolTime.Text = "ToolStrip1"
        '
        'btnAddTime
        '
        Me.btnAddTime.Image = CType(resources.GetObject("btnAddTime.Image"), System.Drawing.Image)
        Me.btnAddTime.Name = "btnAddTime"
        Me.btnAddTime.Size = New System.Drawing.Size(79, 22)
        Me.btnAddTime.Text = "Добавить"
        '
        'btnDelTime
        '
        Me.btnDelTime.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelTime.Image = CType(resources.GetObject("btnDelTime.Image"), System.Drawing.Image)
        Me.btnDelTime.Name = "btnDelTime"
        Me.btnDelTime.Size = New System.Drawing.Size(23, 22)
        Me.btnDelTime.Text = "Удалить запись"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnTest
        '
        Me.btnTest.Image = CType(resources.GetObject("btnTest.Image"), System.Drawing.Image)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(84, 22)
        Me.btnTest.Text = "Просмотр"
        '
        'toolGroups
        '
        Me.toolGroups.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddGroup, Me.btnDeleteGroup, Me.ToolStripSeparator2, Me.btnRefresh})
        Me.toolGroups.Location = New System.Drawing.Point(0, 0)
        Me.toolGroups.Name = "toolGroups"
        Me.toolGroups.Size = New System.Drawing.Size(373, 25)
        Me.toolGroups.TabIndex = 0
        Me.toolGroups.Text = "ToolStrip1"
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
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.grdGroups)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.toolGroups)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.XtraTabControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1253, 569)
        Me.SplitContainerControl1.SplitterPosition = 373
        Me.SplitContainerControl1.TabIndex = 3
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
        Me.grdGroups.Size = New System.Drawing.Size(373, 544)
        Me.grdGroups.TabIndex = 2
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
        Me.dataRowTemplate1.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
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
        'dlgOpen
        '
        Me.dlgOpen.Filter = "Файлы MP3|*.mp3"
        '
        'itmWH
        '
        Me.itmWH.Title = "Подразделение"
        Me.itmWH.VisibleIndex = 2
        Me.itmWH.Width = 145
        Me.itmWH.Initialize("itmWH", GetType(String))
        '
        'cellColumnManagerRow2Column16
        '
        Me.cellColumnManagerRow2Column16.Initialize("itmWH")
        '
        'celldataRowTemplate2Column16
        '
        Me.celldataRowTemplate2Column16.Initialize("itmWH")
        '
        'frmRadios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1259, 600)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmRadios"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Радиоточки"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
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
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolContent.ResumeLayout(False)
        Me.toolContent.PerformLayout()
        Me.tapPlayList.ResumeLayout(False)
        Me.tapPlayList.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolTime.ResumeLayout(False)
        Me.toolTime.PerformLayout()
        Me.toolGroups.ResumeLayout(False)
        Me.toolGroups.PerformLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.grdGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapMonitors As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents toolMons As System.Windows.Forms.ToolStrip
    Friend WithEvents mnuAddMonitor As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnDeleteMon As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefreshMon As System.Windows.Forms.ToolStripButton
    Friend WithEvents tapContent As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents toolContent As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAddContent As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefreshCont As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolGroups As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAddGroup As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDeleteGroup As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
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
    Friend WithEvents grdMons As Xceed.Grid.GridControl
    Friend WithEvents monID As Xceed.Grid.Column
    Friend WithEvents monTitle As Xceed.Grid.Column
    Friend WithEvents monIP As Xceed.Grid.Column
    Friend WithEvents monActive As Xceed.Grid.Column
    Friend WithEvents monStatus As Xceed.Grid.Column
    Friend WithEvents monMAC As Xceed.Grid.Column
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
    Friend WithEvents grdContent As Xceed.Grid.GridControl
    Friend WithEvents contID As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate3 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate3Column1 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow3Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents contName As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate3Column11 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow3Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents contDuration As Xceed.Grid.Column
    Friend WithEvents contExt As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate3Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow3Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents contAuthor As Xceed.Grid.Column
    Friend WithEvents contCreated As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate3Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow3Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents contSize As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate3Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow3Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tapPlayList As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents toolTime As System.Windows.Forms.ToolStrip
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents timeID As Xceed.Grid.Column
    Friend WithEvents timeDate As Xceed.Grid.Column
    Friend WithEvents timeDay As Xceed.Grid.Column
    Friend WithEvents timeTime As Xceed.Grid.Column
    Friend WithEvents timeContent As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate4 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate4Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column14 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow4 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow4Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnAddTime As System.Windows.Forms.ToolStripButton
    Friend WithEvents timeCount As Xceed.Grid.Column
    Friend WithEvents timeInterval As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate4Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow4Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents timePriority As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate4Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow4Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnTest As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPlay As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelTime As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmWH As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column16 As Xceed.Grid.ColumnManagerCell
End Class
