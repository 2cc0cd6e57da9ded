<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReglament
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReglament))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnManagePacks = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdTOs = New Xceed.Grid.GridControl()
        Me.toID = New Xceed.Grid.Column()
        Me.itmMonths = New Xceed.Grid.Column()
        Me.toRun = New Xceed.Grid.Column()
        Me.toName = New Xceed.Grid.Column()
        Me.toTitle = New Xceed.Grid.Column()
        Me.itmMustWorks = New Xceed.Grid.Column()
        Me.itmOptWorks = New Xceed.Grid.Column()
        Me.txtPrice = New Xceed.Grid.Column()
        Me.itmCost = New Xceed.Grid.Column()
        Me.txtOptional = New Xceed.Grid.Column()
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
        Me.grdTOWorks = New Xceed.Grid.DetailGrid()
        Me.workID = New Xceed.Grid.Column()
        Me.workName = New Xceed.Grid.Column()
        Me.workTime = New Xceed.Grid.Column()
        Me.workOptinal = New Xceed.Grid.Column()
        Me.workCount = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column21 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column21 = New Xceed.Grid.ColumnManagerCell()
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.ctxWork = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnMatAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDeleteWork = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMoveToGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxMaterial = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnDelMaterial = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabPrimary = New DevExpress.XtraTab.XtraTabControl()
        Me.tapTOs = New DevExpress.XtraTab.XtraTabPage()
        Me.toolTOs = New System.Windows.Forms.ToolStrip()
        Me.btnAddTo = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefreshTO = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPrintReglament = New System.Windows.Forms.ToolStripButton()
        Me.tapWorks = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.ctrlGroups = New soldaro.autoservice.ctrlReglamentWorksGroups()
        Me.grdWorksList = New Xceed.Grid.GridControl()
        Me.wrkName = New Xceed.Grid.Column()
        Me.wrkTime = New Xceed.Grid.Column()
        Me.wrkCount = New Xceed.Grid.Column()
        Me.wrkLinks = New Xceed.Grid.Column()
        Me.wrkMonths = New Xceed.Grid.Column()
        Me.wrkCode = New Xceed.Grid.Column()
        Me.wrkOptional = New Xceed.Grid.Column()
        Me.wrkGroup = New Xceed.Grid.Column()
        Me.dataRowTemplate4 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate4Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column17 = New Xceed.Grid.DataCell()
        Me.grdWorkMaterials = New Xceed.Grid.DetailGrid()
        Me.wmtName = New Xceed.Grid.Column()
        Me.wmtOptional = New Xceed.Grid.Column()
        Me.dataRowTemplate5 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate5Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5Column11 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow5 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow5Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow4Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.toolWorks = New System.Windows.Forms.ToolStrip()
        Me.btnAddWork = New System.Windows.Forms.ToolStripButton()
        Me.btnRefreshWorks = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.chkOnlyWithMat = New System.Windows.Forms.ToolStripButton()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdTOs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTOWorks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.ctxWork.SuspendLayout()
        Me.ctxMaterial.SuspendLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapTOs.SuspendLayout()
        Me.toolTOs.SuspendLayout()
        Me.tapWorks.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.grdWorksList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdWorkMaterials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolWorks.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnManagePacks, Me.ToolStripSeparator4})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1261, 25)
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
        'btnManagePacks
        '
        Me.btnManagePacks.Image = CType(resources.GetObject("btnManagePacks.Image"), System.Drawing.Image)
        Me.btnManagePacks.Name = "btnManagePacks"
        Me.btnManagePacks.Size = New System.Drawing.Size(148, 22)
        Me.btnManagePacks.Text = "Управление пакетами"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'grdTOs
        '
        Me.grdTOs.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdTOs.Columns.Add(Me.toID)
        Me.grdTOs.Columns.Add(Me.itmMonths)
        Me.grdTOs.Columns.Add(Me.toRun)
        Me.grdTOs.Columns.Add(Me.toName)
        Me.grdTOs.Columns.Add(Me.toTitle)
        Me.grdTOs.Columns.Add(Me.itmMustWorks)
        Me.grdTOs.Columns.Add(Me.itmOptWorks)
        Me.grdTOs.Columns.Add(Me.txtPrice)
        Me.grdTOs.Columns.Add(Me.itmCost)
        Me.grdTOs.Columns.Add(Me.txtOptional)
        Me.grdTOs.DataRowTemplate = Me.dataRowTemplate1
        Me.grdTOs.DetailGridTemplates.Add(Me.grdTOWorks)
        Me.grdTOs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdTOs.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdTOs.GridLineColor = System.Drawing.Color.LightGray
        Me.grdTOs.HideSelection = True
        Me.grdTOs.Location = New System.Drawing.Point(0, 25)
        Me.grdTOs.Name = "grdTOs"
        Me.grdTOs.ReadOnly = True
        Me.grdTOs.RowSelectorPane.Visible = False
        Me.grdTOs.Size = New System.Drawing.Size(1259, 491)
        Me.grdTOs.TabIndex = 1
        Me.grdTOs.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'toID
        '
        Me.toID.Title = "Рег. №"
        Me.toID.VisibleIndex = 0
        Me.toID.Width = 63
        Me.toID.Initialize("toID", GetType(Integer))
        '
        'itmMonths
        '
        Me.itmMonths.Title = "Срок, мес."
        Me.itmMonths.VisibleIndex = 1
        Me.itmMonths.Width = 65
        Me.itmMonths.Initialize("itmMonths", GetType(Integer))
        '
        'toRun
        '
        Me.toRun.Title = "Пробег, км."
        Me.toRun.VisibleIndex = 2
        Me.toRun.Width = 88
        Me.toRun.Initialize("toRun", GetType(Integer))
        '
        'toName
        '
        Me.toName.Title = "Наименование"
        Me.toName.VisibleIndex = 3
        Me.toName.Width = 166
        Me.toName.Initialize("toName", GetType(String))
        '
        'toTitle
        '
        Me.toTitle.Title = "В документах"
        Me.toTitle.VisibleIndex = 4
        Me.toTitle.Width = 461
        Me.toTitle.Initialize("toTitle", GetType(String))
        '
        'itmMustWorks
        '
        Me.itmMustWorks.FormatSpecifier = "n"
        Me.itmMustWorks.Title = "Обязательные работы"
        Me.itmMustWorks.VisibleIndex = 5
        Me.itmMustWorks.Width = 81
        Me.itmMustWorks.Initialize("itmMustWorks", GetType(Double))
        '
        'itmOptWorks
        '
        Me.itmOptWorks.FormatSpecifier = "n"
        Me.itmOptWorks.Title = "Опционально"
        Me.itmOptWorks.VisibleIndex = 6
        Me.itmOptWorks.Width = 85
        Me.itmOptWorks.Initialize("itmOptWorks", GetType(Double))
        '
        'txtPrice
        '
        Me.txtPrice.FormatSpecifier = "n"
        Me.txtPrice.Title = "Сумма обязательных работ"
        Me.txtPrice.VisibleIndex = 8
        Me.txtPrice.Width = 74
        Me.txtPrice.Initialize("txtPrice", GetType(Double))
        '
        'itmCost
        '
        Me.itmCost.FormatSpecifier = "n"
        Me.itmCost.Title = "Цена н-ч, руб."
        Me.itmCost.VisibleIndex = 7
        Me.itmCost.Width = 77
        Me.itmCost.Initialize("itmCost", GetType(Double))
        '
        'txtOptional
        '
        Me.txtOptional.FormatSpecifier = "n"
        Me.txtOptional.Title = "Сумма опционально"
        Me.txtOptional.VisibleIndex = 9
        Me.txtOptional.Width = 75
        Me.txtOptional.Initialize("txtOptional", GetType(Double))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.AutoHeightMode = Xceed.Grid.AutoHeightMode.WordWrap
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
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.ReadOnly = True
        Me.celldataRowTemplate1Column1.Initialize("toID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.ReadOnly = True
        Me.celldataRowTemplate1Column11.Initialize("itmMonths")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.ReadOnly = True
        Me.celldataRowTemplate1Column12.Initialize("toRun")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.ReadOnly = True
        Me.celldataRowTemplate1Column13.Initialize("toName")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.ReadOnly = True
        Me.celldataRowTemplate1Column14.Initialize("toTitle")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmMustWorks")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmOptWorks")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("txtPrice")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmCost")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("txtOptional")
        '
        'grdTOWorks
        '
        Me.grdTOWorks.Collapsed = True
        Me.grdTOWorks.Columns.Add(Me.workID)
        Me.grdTOWorks.Columns.Add(Me.workName)
        Me.grdTOWorks.Columns.Add(Me.workTime)
        Me.grdTOWorks.Columns.Add(Me.workOptinal)
        Me.grdTOWorks.Columns.Add(Me.workCount)
        Me.grdTOWorks.DataRowTemplate = Me.dataRowTemplate2
        Me.grdTOWorks.HeaderRows.Add(Me.ColumnManagerRow2)
        '
        'workID
        '
        Me.workID.Title = "Код работы"
        Me.workID.VisibleIndex = 0
        Me.workID.Initialize("workID", GetType(String))
        '
        'workName
        '
        Me.workName.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.workName.Title = "Наименование работы"
        Me.workName.VisibleIndex = 1
        Me.workName.Width = 343
        Me.workName.Initialize("workName", GetType(String))
        '
        'workTime
        '
        Me.workTime.Title = "Трудоемкость"
        Me.workTime.VisibleIndex = 2
        Me.workTime.Width = 88
        Me.workTime.Initialize("workTime", GetType(Double))
        '
        'workOptinal
        '
        Me.workOptinal.Title = "Не обязательная"
        Me.workOptinal.VisibleIndex = 4
        Me.workOptinal.Width = 60
        Me.workOptinal.Initialize("workOptinal", GetType(Boolean))
        '
        'workCount
        '
        Me.workCount.Title = "Кол-во"
        Me.workCount.VisibleIndex = 3
        Me.workCount.Width = 68
        Me.workCount.Initialize("workCount", GetType(Double))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column2)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column21)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("workID")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("workName")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("workTime")
        '
        'celldataRowTemplate2Column2
        '
        Me.celldataRowTemplate2Column2.Initialize("workOptinal")
        '
        'celldataRowTemplate2Column21
        '
        Me.celldataRowTemplate2Column21.Initialize("workCount")
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column12)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column2)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column21)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("workID")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("workName")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("workTime")
        '
        'cellColumnManagerRow2Column2
        '
        Me.cellColumnManagerRow2Column2.Initialize("workOptinal")
        '
        'cellColumnManagerRow2Column21
        '
        Me.cellColumnManagerRow2Column21.Initialize("workCount")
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
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("toID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmMonths")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("toRun")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("toName")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("toTitle")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmMustWorks")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmOptWorks")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("txtPrice")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmCost")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("txtOptional")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbType)
        Me.Panel1.Controls.Add(Me.chkActive)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtDescription)
        Me.Panel1.Controls.Add(Me.txtName)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1261, 128)
        Me.Panel1.TabIndex = 2
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Location = New System.Drawing.Point(122, 70)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(212, 21)
        Me.cmbType.TabIndex = 3
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Location = New System.Drawing.Point(123, 100)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(69, 17)
        Me.chkActive.TabIndex = 2
        Me.chkActive.Text = "Активен"
        Me.chkActive.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Тип наряд-заказа:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(56, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Описание:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Наименование:"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(122, 41)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(578, 21)
        Me.txtDescription.TabIndex = 0
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(122, 12)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(349, 21)
        Me.txtName.TabIndex = 0
        '
        'ctxWork
        '
        Me.ctxWork.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnMatAdd, Me.btnDeleteWork, Me.ToolStripSeparator2, Me.btnMoveToGroup})
        Me.ctxWork.Name = "ctxWork"
        Me.ctxWork.Size = New System.Drawing.Size(197, 76)
        '
        'btnMatAdd
        '
        Me.btnMatAdd.Image = CType(resources.GetObject("btnMatAdd.Image"), System.Drawing.Image)
        Me.btnMatAdd.Name = "btnMatAdd"
        Me.btnMatAdd.Size = New System.Drawing.Size(196, 22)
        Me.btnMatAdd.Text = "Добавить материал"
        '
        'btnDeleteWork
        '
        Me.btnDeleteWork.Image = CType(resources.GetObject("btnDeleteWork.Image"), System.Drawing.Image)
        Me.btnDeleteWork.Name = "btnDeleteWork"
        Me.btnDeleteWork.Size = New System.Drawing.Size(196, 22)
        Me.btnDeleteWork.Text = "Удалить работу..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(193, 6)
        '
        'btnMoveToGroup
        '
        Me.btnMoveToGroup.Image = CType(resources.GetObject("btnMoveToGroup.Image"), System.Drawing.Image)
        Me.btnMoveToGroup.Name = "btnMoveToGroup"
        Me.btnMoveToGroup.Size = New System.Drawing.Size(196, 22)
        Me.btnMoveToGroup.Text = "Переместить в группу"
        '
        'ctxMaterial
        '
        Me.ctxMaterial.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDelMaterial})
        Me.ctxMaterial.Name = "ctxMaterial"
        Me.ctxMaterial.Size = New System.Drawing.Size(175, 26)
        '
        'btnDelMaterial
        '
        Me.btnDelMaterial.Image = CType(resources.GetObject("btnDelMaterial.Image"), System.Drawing.Image)
        Me.btnDelMaterial.Name = "btnDelMaterial"
        Me.btnDelMaterial.Size = New System.Drawing.Size(174, 22)
        Me.btnDelMaterial.Text = "Удалить материал"
        '
        'tabPrimary
        '
        Me.tabPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPrimary.Location = New System.Drawing.Point(3, 156)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedTabPage = Me.tapTOs
        Me.tabPrimary.Size = New System.Drawing.Size(1261, 541)
        Me.tabPrimary.TabIndex = 4
        Me.tabPrimary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapTOs, Me.tapWorks})
        '
        'tapTOs
        '
        Me.tapTOs.Controls.Add(Me.grdTOs)
        Me.tapTOs.Controls.Add(Me.toolTOs)
        Me.tapTOs.Name = "tapTOs"
        Me.tapTOs.Size = New System.Drawing.Size(1259, 516)
        Me.tapTOs.Text = "График обслуживания"
        '
        'toolTOs
        '
        Me.toolTOs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddTo, Me.btnDelete, Me.ToolStripSeparator5, Me.btnRefreshTO, Me.ToolStripSeparator3, Me.btnPrintReglament})
        Me.toolTOs.Location = New System.Drawing.Point(0, 0)
        Me.toolTOs.Name = "toolTOs"
        Me.toolTOs.Size = New System.Drawing.Size(1259, 25)
        Me.toolTOs.TabIndex = 2
        Me.toolTOs.Text = "ToolStrip1"
        '
        'btnAddTo
        '
        Me.btnAddTo.Image = CType(resources.GetObject("btnAddTo.Image"), System.Drawing.Image)
        Me.btnAddTo.Name = "btnAddTo"
        Me.btnAddTo.Size = New System.Drawing.Size(98, 22)
        Me.btnAddTo.Text = "Добавить ТО"
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefreshTO
        '
        Me.btnRefreshTO.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshTO.Image = CType(resources.GetObject("btnRefreshTO.Image"), System.Drawing.Image)
        Me.btnRefreshTO.Name = "btnRefreshTO"
        Me.btnRefreshTO.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshTO.Text = "Обновить"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnPrintReglament
        '
        Me.btnPrintReglament.Image = CType(resources.GetObject("btnPrintReglament.Image"), System.Drawing.Image)
        Me.btnPrintReglament.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrintReglament.Name = "btnPrintReglament"
        Me.btnPrintReglament.Size = New System.Drawing.Size(133, 22)
        Me.btnPrintReglament.Text = "Печать регламента"
        '
        'tapWorks
        '
        Me.tapWorks.Controls.Add(Me.SplitContainerControl1)
        Me.tapWorks.Controls.Add(Me.toolWorks)
        Me.tapWorks.Name = "tapWorks"
        Me.tapWorks.Size = New System.Drawing.Size(1259, 516)
        Me.tapWorks.Text = "Работы"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.ctrlGroups)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdWorksList)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1259, 491)
        Me.SplitContainerControl1.SplitterPosition = 220
        Me.SplitContainerControl1.TabIndex = 2
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'ctrlGroups
        '
        Me.ctrlGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlGroups.Location = New System.Drawing.Point(0, 0)
        Me.ctrlGroups.Name = "ctrlGroups"
        Me.ctrlGroups.Size = New System.Drawing.Size(220, 491)
        Me.ctrlGroups.TabIndex = 0
        '
        'grdWorksList
        '
        Me.grdWorksList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdWorksList.Columns.Add(Me.wrkName)
        Me.grdWorksList.Columns.Add(Me.wrkTime)
        Me.grdWorksList.Columns.Add(Me.wrkCount)
        Me.grdWorksList.Columns.Add(Me.wrkLinks)
        Me.grdWorksList.Columns.Add(Me.wrkMonths)
        Me.grdWorksList.Columns.Add(Me.wrkCode)
        Me.grdWorksList.Columns.Add(Me.wrkOptional)
        Me.grdWorksList.Columns.Add(Me.wrkGroup)
        Me.grdWorksList.DataRowTemplate = Me.dataRowTemplate4
        Me.grdWorksList.DetailGridTemplates.Add(Me.grdWorkMaterials)
        Me.grdWorksList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdWorksList.FixedHeaderRows.Add(Me.ColumnManagerRow4)
        Me.grdWorksList.GridLineColor = System.Drawing.Color.LightGray
        Me.grdWorksList.Location = New System.Drawing.Point(0, 0)
        Me.grdWorksList.Name = "grdWorksList"
        Me.grdWorksList.ReadOnly = True
        Me.grdWorksList.RowSelectorPane.Visible = False
        Me.grdWorksList.Size = New System.Drawing.Size(1027, 491)
        Me.grdWorksList.TabIndex = 1
        Me.grdWorksList.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'wrkName
        '
        Me.wrkName.Title = "Наименование работы"
        Me.wrkName.VisibleIndex = 2
        Me.wrkName.Width = 408
        Me.wrkName.Initialize("wrkName", GetType(String))
        '
        'wrkTime
        '
        Me.wrkTime.Title = "Трудоемкость"
        Me.wrkTime.VisibleIndex = 4
        Me.wrkTime.Width = 67
        Me.wrkTime.Initialize("wrkTime", GetType(Double))
        '
        'wrkCount
        '
        Me.wrkCount.Title = "Кол-во"
        Me.wrkCount.VisibleIndex = 5
        Me.wrkCount.Width = 69
        Me.wrkCount.Initialize("wrkCount", GetType(Double))
        '
        'wrkLinks
        '
        Me.wrkLinks.Title = "Использована"
        Me.wrkLinks.VisibleIndex = 6
        Me.wrkLinks.Width = 61
        Me.wrkLinks.Initialize("wrkLinks", GetType(Integer))
        '
        'wrkMonths
        '
        Me.wrkMonths.Title = "Срок, мес."
        Me.wrkMonths.VisibleIndex = 3
        Me.wrkMonths.Width = 66
        Me.wrkMonths.Initialize("wrkMonths", GetType(Integer))
        '
        'wrkCode
        '
        Me.wrkCode.Title = "Код"
        Me.wrkCode.VisibleIndex = 0
        Me.wrkCode.Width = 76
        Me.wrkCode.Initialize("wrkCode", GetType(String))
        '
        'wrkOptional
        '
        Me.wrkOptional.Title = "Не обязательна"
        Me.wrkOptional.VisibleIndex = 7
        Me.wrkOptional.Width = 58
        Me.wrkOptional.Initialize("wrkOptional", GetType(Boolean))
        '
        'wrkGroup
        '
        Me.wrkGroup.Title = "Группа"
        Me.wrkGroup.VisibleIndex = 1
        Me.wrkGroup.Width = 130
        Me.wrkGroup.Initialize("wrkGroup", GetType(String))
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
        Me.dataRowTemplate4.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
        '
        'celldataRowTemplate4Column1
        '
        Me.celldataRowTemplate4Column1.Initialize("wrkName")
        '
        'celldataRowTemplate4Column11
        '
        Me.celldataRowTemplate4Column11.Initialize("wrkTime")
        '
        'celldataRowTemplate4Column12
        '
        Me.celldataRowTemplate4Column12.Initialize("wrkCount")
        '
        'celldataRowTemplate4Column13
        '
        Me.celldataRowTemplate4Column13.Initialize("wrkLinks")
        '
        'celldataRowTemplate4Column14
        '
        Me.celldataRowTemplate4Column14.Initialize("wrkMonths")
        '
        'celldataRowTemplate4Column15
        '
        Me.celldataRowTemplate4Column15.Initialize("wrkCode")
        '
        'celldataRowTemplate4Column16
        '
        Me.celldataRowTemplate4Column16.Initialize("wrkOptional")
        '
        'celldataRowTemplate4Column17
        '
        Me.celldataRowTemplate4Column17.Initialize("wrkGroup")
        '
        'grdWorkMaterials
        '
        Me.grdWorkMaterials.Collapsed = True
        Me.grdWorkMaterials.Columns.Add(Me.wmtName)
        Me.grdWorkMaterials.Columns.Add(Me.wmtOptional)
        Me.grdWorkMaterials.DataRowTemplate = Me.dataRowTemplate5
        Me.grdWorkMaterials.HeaderRows.Add(Me.ColumnManagerRow5)
        '
        'wmtName
        '
        Me.wmtName.Title = "Наименование"
        Me.wmtName.VisibleIndex = 0
        Me.wmtName.Width = 308
        Me.wmtName.Initialize("matName", GetType(String))
        '
        'wmtOptional
        '
        Me.wmtOptional.Title = "Необязательный"
        Me.wmtOptional.VisibleIndex = 1
        Me.wmtOptional.Width = 58
        Me.wmtOptional.Initialize("matOptional", GetType(Boolean))
        '
        'dataRowTemplate5
        '
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Column1)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Column11)
        Me.dataRowTemplate5.MinHeight = 21
        Me.dataRowTemplate5.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
        '
        'celldataRowTemplate5Column1
        '
        Me.celldataRowTemplate5Column1.Initialize("matName")
        '
        'celldataRowTemplate5Column11
        '
        Me.celldataRowTemplate5Column11.Initialize("matOptional")
        '
        'ColumnManagerRow5
        '
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Column1)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Column11)
        '
        'cellColumnManagerRow5Column1
        '
        Me.cellColumnManagerRow5Column1.Initialize("matName")
        '
        'cellColumnManagerRow5Column11
        '
        Me.cellColumnManagerRow5Column11.Initialize("matOptional")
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
        Me.cellColumnManagerRow4Column1.Initialize("wrkName")
        '
        'cellColumnManagerRow4Column11
        '
        Me.cellColumnManagerRow4Column11.Initialize("wrkTime")
        '
        'cellColumnManagerRow4Column12
        '
        Me.cellColumnManagerRow4Column12.Initialize("wrkCount")
        '
        'cellColumnManagerRow4Column13
        '
        Me.cellColumnManagerRow4Column13.Initialize("wrkLinks")
        '
        'cellColumnManagerRow4Column14
        '
        Me.cellColumnManagerRow4Column14.Initialize("wrkMonths")
        '
        'cellColumnManagerRow4Column15
        '
        Me.cellColumnManagerRow4Column15.Initialize("wrkCode")
        '
        'cellColumnManagerRow4Column16
        '
        Me.cellColumnManagerRow4Column16.Initialize("wrkOptional")
        '
        'cellColumnManagerRow4Column17
        '
        Me.cellColumnManagerRow4Column17.Initialize("wrkGroup")
        '
        'toolWorks
        '
        Me.toolWorks.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddWork, Me.btnRefreshWorks, Me.ToolStripSeparator6, Me.chkOnlyWithMat})
        Me.toolWorks.Location = New System.Drawing.Point(0, 0)
        Me.toolWorks.Name = "toolWorks"
        Me.toolWorks.Size = New System.Drawing.Size(1259, 25)
        Me.toolWorks.TabIndex = 0
        Me.toolWorks.Text = "ToolStrip2"
        '
        'btnAddWork
        '
        Me.btnAddWork.Image = CType(resources.GetObject("btnAddWork.Image"), System.Drawing.Image)
        Me.btnAddWork.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAddWork.Name = "btnAddWork"
        Me.btnAddWork.Size = New System.Drawing.Size(120, 22)
        Me.btnAddWork.Text = "Добавить работу"
        '
        'btnRefreshWorks
        '
        Me.btnRefreshWorks.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshWorks.Image = CType(resources.GetObject("btnRefreshWorks.Image"), System.Drawing.Image)
        Me.btnRefreshWorks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshWorks.Name = "btnRefreshWorks"
        Me.btnRefreshWorks.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshWorks.Text = "Обновить"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'chkOnlyWithMat
        '
        Me.chkOnlyWithMat.CheckOnClick = True
        Me.chkOnlyWithMat.Name = "chkOnlyWithMat"
        Me.chkOnlyWithMat.Size = New System.Drawing.Size(97, 22)
        Me.chkOnlyWithMat.Text = "С материалами"
        '
        'frmReglament
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1267, 700)
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmReglament"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Регламент обслуживания"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdTOs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTOWorks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ctxWork.ResumeLayout(False)
        Me.ctxMaterial.ResumeLayout(False)
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapTOs.ResumeLayout(False)
        Me.tapTOs.PerformLayout()
        Me.toolTOs.ResumeLayout(False)
        Me.toolTOs.PerformLayout()
        Me.tapWorks.ResumeLayout(False)
        Me.tapWorks.PerformLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.grdWorksList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdWorkMaterials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolWorks.ResumeLayout(False)
        Me.toolWorks.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdTOs As Xceed.Grid.GridControl
    Friend WithEvents toID As Xceed.Grid.Column
    Friend WithEvents itmMonths As Xceed.Grid.Column
    Friend WithEvents toRun As Xceed.Grid.Column
    Friend WithEvents toName As Xceed.Grid.Column
    Friend WithEvents toTitle As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents grdTOWorks As Xceed.Grid.DetailGrid
    Friend WithEvents workID As Xceed.Grid.Column
    Friend WithEvents workName As Xceed.Grid.Column
    Friend WithEvents workTime As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents workOptinal As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column2 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents workCount As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column21 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column21 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnManagePacks As System.Windows.Forms.ToolStripButton
    Friend WithEvents ctxWork As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnMatAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmMustWorks As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmOptWorks As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnDeleteWork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxMaterial As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnDelMaterial As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabPrimary As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapTOs As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents toolTOs As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAddTo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRefreshTO As System.Windows.Forms.ToolStripButton
    Friend WithEvents tapWorks As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents toolWorks As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAddWork As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRefreshWorks As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdWorksList As Xceed.Grid.GridControl
    Friend WithEvents wrkName As Xceed.Grid.Column
    Friend WithEvents wrkTime As Xceed.Grid.Column
    Friend WithEvents wrkCount As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate4 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate4Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column12 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow4 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow4Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents wrkLinks As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate4Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow4Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents wrkMonths As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate4Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow4Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents grdWorkMaterials As Xceed.Grid.DetailGrid
    Friend WithEvents wmtName As Xceed.Grid.Column
    Friend WithEvents wmtOptional As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate5 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate5Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate5Column11 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow5 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow5Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow5Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents wrkCode As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate4Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow4Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents wrkOptional As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate4Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow4Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ctrlGroups As ctrlReglamentWorksGroups
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnMoveToGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents wrkGroup As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate4Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow4Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtPrice As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmCost As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPrintReglament As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtOptional As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkOnlyWithMat As System.Windows.Forms.ToolStripButton
End Class
