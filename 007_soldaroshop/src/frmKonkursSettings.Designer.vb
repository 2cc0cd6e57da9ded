<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKonkursSettings
    Inherits DevExpress.XtraEditors.XtraForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKonkursSettings))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.itmWarehouse = New Xceed.Grid.DataCell()
        Me.itmDevision = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.itmManager = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.col2 = New Xceed.Grid.Column()
        Me.tabPrimary = New DevExpress.XtraTab.XtraTabControl()
        Me.tapMain = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbLockedOnly = New System.Windows.Forms.RadioButton()
        Me.rbLockedAny = New System.Windows.Forms.RadioButton()
        Me.rbLockedNot = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbTypeBySum = New System.Windows.Forms.RadioButton()
        Me.rbTypeByEndDate = New System.Windows.Forms.RadioButton()
        Me.btnBonusRemove = New System.Windows.Forms.Button()
        Me.btnBonusAdd = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.grdBonuses = New Xceed.Grid.GridControl()
        Me.colName = New Xceed.Grid.Column()
        Me.DataRow2 = New Xceed.Grid.DataRow()
        Me.DataCell4 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow()
        Me.ColumnManagerCell5 = New Xceed.Grid.ColumnManagerCell()
        Me.tbEndSum = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbBonusPercent = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tswActive = New DevExpress.XtraEditors.ToggleSwitch()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpBegin = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbDescription = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tapDevs = New DevExpress.XtraTab.XtraTabPage()
        Me.treeObjects = New System.Windows.Forms.TreeView()
        Me.tapMarkers = New DevExpress.XtraTab.XtraTabPage()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmCheck = New Xceed.Grid.Column()
        Me.Column1 = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell2 = New Xceed.Grid.ColumnManagerCell()
        Me.rbtSelect = New System.Windows.Forms.RadioButton()
        Me.rbtNoFilter = New System.Windows.Forms.RadioButton()
        Me.tapContractType = New DevExpress.XtraTab.XtraTabPage()
        Me.grdCont = New Xceed.Grid.GridControl()
        Me.contCheck = New Xceed.Grid.Column()
        Me.contTitle = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.rbtContSpecified = New System.Windows.Forms.RadioButton()
        Me.rbtContAll = New System.Windows.Forms.RadioButton()
        Me.tabCatType = New DevExpress.XtraTab.XtraTabPage()
        Me.treeCat = New soldaro.shop.ctrlTreeCategories()
        Me.rbtCatSpecified = New System.Windows.Forms.RadioButton()
        Me.rbtCatAll = New System.Windows.Forms.RadioButton()
        Me.tapOrderType = New DevExpress.XtraTab.XtraTabPage()
        Me.rbManSecified = New System.Windows.Forms.RadioButton()
        Me.rbManAll = New System.Windows.Forms.RadioButton()
        Me.grdManufacturers = New Xceed.Grid.GridControl()
        Me.colCheck = New Xceed.Grid.Column()
        Me.Column3 = New Xceed.Grid.Column()
        Me.DataRow1 = New Xceed.Grid.DataRow()
        Me.DataCell1 = New Xceed.Grid.DataCell()
        Me.DataCell2 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.ColumnManagerCell1 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell3 = New Xceed.Grid.ColumnManagerCell()
        Me.lbKonkurses = New System.Windows.Forms.ListBox()
        Me.chkSums = New DevExpress.XtraEditors.ToggleSwitch()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapMain.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdBonuses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tswActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tapDevs.SuspendLayout()
        Me.tapMarkers.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tapContractType.SuspendLayout()
        CType(Me.grdCont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCatType.SuspendLayout()
        Me.tapOrderType.SuspendLayout()
        CType(Me.grdManufacturers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSums.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSave})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1066, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnClose
        '
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(57, 22)
        Me.btnClose.Text = "Закрыть"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnSave
        '
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(184, 22)
        Me.btnSave.Text = "Сохранить данные конкурса"
        '
        'itmWarehouse
        '
        '
        'itmDevision
        '
        Me.itmDevision.ReadOnly = False
        '
        'cellColumnManagerRow1Column11
        '
        '
        'cellColumnManagerRow1Column12
        '
        '
        'itmManager
        '
        Me.itmManager.ReadOnly = False
        '
        'cellColumnManagerRow1Column13
        '
        '
        'col2
        '
        Me.col2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.col2.ReadOnly = True
        Me.col2.SortDirection = Xceed.Grid.SortDirection.None
        Me.col2.Title = "2"
        Me.col2.VisibleIndex = 2
        Me.col2.Width = 89
        Me.col2.Initialize("itm2", GetType(Integer))
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Location = New System.Drawing.Point(278, 28)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedTabPage = Me.tapMain
        Me.tabPrimary.Size = New System.Drawing.Size(776, 694)
        Me.tabPrimary.TabIndex = 14
        Me.tabPrimary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapMain, Me.tapDevs, Me.tapMarkers, Me.tapContractType, Me.tabCatType, Me.tapOrderType})
        '
        'tapMain
        '
        Me.tapMain.Controls.Add(Me.chkSums)
        Me.tapMain.Controls.Add(Me.GroupBox2)
        Me.tapMain.Controls.Add(Me.GroupBox1)
        Me.tapMain.Controls.Add(Me.btnBonusRemove)
        Me.tapMain.Controls.Add(Me.btnBonusAdd)
        Me.tapMain.Controls.Add(Me.Label9)
        Me.tapMain.Controls.Add(Me.grdBonuses)
        Me.tapMain.Controls.Add(Me.tbEndSum)
        Me.tapMain.Controls.Add(Me.Label8)
        Me.tapMain.Controls.Add(Me.tbBonusPercent)
        Me.tapMain.Controls.Add(Me.Label7)
        Me.tapMain.Controls.Add(Me.Label6)
        Me.tapMain.Controls.Add(Me.Label5)
        Me.tapMain.Controls.Add(Me.tswActive)
        Me.tapMain.Controls.Add(Me.dtpEndDate)
        Me.tapMain.Controls.Add(Me.Label4)
        Me.tapMain.Controls.Add(Me.dtpBegin)
        Me.tapMain.Controls.Add(Me.Label2)
        Me.tapMain.Controls.Add(Me.tbDescription)
        Me.tapMain.Controls.Add(Me.Label1)
        Me.tapMain.Controls.Add(Me.tbName)
        Me.tapMain.Controls.Add(Me.Label3)
        Me.tapMain.Name = "tapMain"
        Me.tapMain.Size = New System.Drawing.Size(774, 669)
        Me.tapMain.Text = "Параметры"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbLockedOnly)
        Me.GroupBox2.Controls.Add(Me.rbLockedAny)
        Me.GroupBox2.Controls.Add(Me.rbLockedNot)
        Me.GroupBox2.Location = New System.Drawing.Point(124, 404)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(478, 53)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Заблокированный товар"
        '
        'rbLockedOnly
        '
        Me.rbLockedOnly.AutoSize = True
        Me.rbLockedOnly.Location = New System.Drawing.Point(303, 19)
        Me.rbLockedOnly.Name = "rbLockedOnly"
        Me.rbLockedOnly.Size = New System.Drawing.Size(155, 17)
        Me.rbLockedOnly.TabIndex = 21
        Me.rbLockedOnly.TabStop = True
        Me.rbLockedOnly.Tag = "1"
        Me.rbLockedOnly.Text = "Только заблокированный"
        Me.rbLockedOnly.UseVisualStyleBackColor = True
        '
        'rbLockedAny
        '
        Me.rbLockedAny.AutoSize = True
        Me.rbLockedAny.Location = New System.Drawing.Point(17, 19)
        Me.rbLockedAny.Name = "rbLockedAny"
        Me.rbLockedAny.Size = New System.Drawing.Size(73, 17)
        Me.rbLockedAny.TabIndex = 20
        Me.rbLockedAny.TabStop = True
        Me.rbLockedAny.Tag = "1"
        Me.rbLockedAny.Text = "Не важно"
        Me.rbLockedAny.UseVisualStyleBackColor = True
        '
        'rbLockedNot
        '
        Me.rbLockedNot.AutoSize = True
        Me.rbLockedNot.Location = New System.Drawing.Point(130, 20)
        Me.rbLockedNot.Name = "rbLockedNot"
        Me.rbLockedNot.Size = New System.Drawing.Size(132, 17)
        Me.rbLockedNot.TabIndex = 19
        Me.rbLockedNot.TabStop = True
        Me.rbLockedNot.Tag = "1"
        Me.rbLockedNot.Text = "Не заблокированный"
        Me.rbLockedNot.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbTypeBySum)
        Me.GroupBox1.Controls.Add(Me.rbTypeByEndDate)
        Me.GroupBox1.Location = New System.Drawing.Point(124, 94)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(393, 44)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Тип"
        '
        'rbTypeBySum
        '
        Me.rbTypeBySum.AutoSize = True
        Me.rbTypeBySum.Location = New System.Drawing.Point(15, 19)
        Me.rbTypeBySum.Name = "rbTypeBySum"
        Me.rbTypeBySum.Size = New System.Drawing.Size(201, 17)
        Me.rbTypeBySum.TabIndex = 20
        Me.rbTypeBySum.TabStop = True
        Me.rbTypeBySum.Tag = "1"
        Me.rbTypeBySum.Text = "Пока не наберется призовой фонд"
        Me.rbTypeBySum.UseVisualStyleBackColor = True
        '
        'rbTypeByEndDate
        '
        Me.rbTypeByEndDate.AutoSize = True
        Me.rbTypeByEndDate.Location = New System.Drawing.Point(253, 19)
        Me.rbTypeByEndDate.Name = "rbTypeByEndDate"
        Me.rbTypeByEndDate.Size = New System.Drawing.Size(77, 17)
        Me.rbTypeByEndDate.TabIndex = 19
        Me.rbTypeByEndDate.TabStop = True
        Me.rbTypeByEndDate.Tag = "1"
        Me.rbTypeByEndDate.Text = "За период"
        Me.rbTypeByEndDate.UseVisualStyleBackColor = True
        '
        'btnBonusRemove
        '
        Me.btnBonusRemove.Location = New System.Drawing.Point(514, 494)
        Me.btnBonusRemove.Name = "btnBonusRemove"
        Me.btnBonusRemove.Size = New System.Drawing.Size(108, 23)
        Me.btnBonusRemove.TabIndex = 26
        Me.btnBonusRemove.Text = "Удалить"
        Me.btnBonusRemove.UseVisualStyleBackColor = True
        '
        'btnBonusAdd
        '
        Me.btnBonusAdd.Location = New System.Drawing.Point(514, 465)
        Me.btnBonusAdd.Name = "btnBonusAdd"
        Me.btnBonusAdd.Size = New System.Drawing.Size(108, 23)
        Me.btnBonusAdd.TabIndex = 25
        Me.btnBonusAdd.Text = "Добавить"
        Me.btnBonusAdd.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(18, 446)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Призы:"
        '
        'grdBonuses
        '
        Me.grdBonuses.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdBonuses.Columns.Add(Me.colName)
        Me.grdBonuses.DataRowTemplate = Me.DataRow2
        Me.grdBonuses.FixedHeaderRows.Add(Me.ColumnManagerRow4)
        Me.grdBonuses.GridLineColor = System.Drawing.Color.LightGray
        Me.grdBonuses.HideSelection = True
        Me.grdBonuses.Location = New System.Drawing.Point(20, 465)
        Me.grdBonuses.Name = "grdBonuses"
        Me.grdBonuses.ReadOnly = False
        Me.grdBonuses.RowSelectorPane.Visible = False
        Me.grdBonuses.Size = New System.Drawing.Size(488, 183)
        Me.grdBonuses.TabIndex = 23
        Me.grdBonuses.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'colName
        '
        Me.colName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colName.Title = "Наменование приза"
        Me.colName.VisibleIndex = 0
        Me.colName.Width = 440
        Me.colName.Initialize("colName", GetType(String))
        '
        'DataRow2
        '
        Me.DataRow2.Cells.Add(Me.DataCell4)
        Me.DataRow2.MinHeight = 21
        Me.DataRow2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'DataCell4
        '
        Me.DataCell4.Initialize("colName")
        '
        'ColumnManagerRow4
        '
        Me.ColumnManagerRow4.Cells.Add(Me.ColumnManagerCell5)
        '
        'ColumnManagerCell5
        '
        Me.ColumnManagerCell5.Initialize("colName")
        '
        'tbEndSum
        '
        Me.tbEndSum.Location = New System.Drawing.Point(124, 260)
        Me.tbEndSum.Name = "tbEndSum"
        Me.tbEndSum.Size = New System.Drawing.Size(132, 21)
        Me.tbEndSum.TabIndex = 22
        Me.tbEndSum.Text = "60000"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(18, 263)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Призовой фонд"
        '
        'tbBonusPercent
        '
        Me.tbBonusPercent.Location = New System.Drawing.Point(124, 233)
        Me.tbBonusPercent.Name = "tbBonusPercent"
        Me.tbBonusPercent.Size = New System.Drawing.Size(100, 21)
        Me.tbBonusPercent.TabIndex = 20
        Me.tbBonusPercent.Text = "0,06"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 236)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Бонусный процент"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Активен:"
        '
        'tswActive
        '
        Me.tswActive.EditValue = True
        Me.tswActive.Location = New System.Drawing.Point(124, 15)
        Me.tswActive.Name = "tswActive"
        Me.tswActive.Properties.OffText = " Выкл"
        Me.tswActive.Properties.OnText = " Вкл."
        Me.tswActive.Size = New System.Drawing.Size(132, 18)
        Me.tswActive.TabIndex = 14
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEndDate.Location = New System.Drawing.Point(124, 206)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(132, 21)
        Me.dtpEndDate.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 212)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Завершение:"
        '
        'dtpBegin
        '
        Me.dtpBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpBegin.Location = New System.Drawing.Point(124, 179)
        Me.dtpBegin.Name = "dtpBegin"
        Me.dtpBegin.Size = New System.Drawing.Size(132, 21)
        Me.dtpBegin.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 185)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Начало:"
        '
        'tbDescription
        '
        Me.tbDescription.Location = New System.Drawing.Point(124, 287)
        Me.tbDescription.MaxLength = 8000
        Me.tbDescription.Multiline = True
        Me.tbDescription.Name = "tbDescription"
        Me.tbDescription.Size = New System.Drawing.Size(625, 111)
        Me.tbDescription.TabIndex = 8
        Me.tbDescription.Text = "Тест описание конкурса"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 290)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Описание:"
        '
        'tbName
        '
        Me.tbName.Location = New System.Drawing.Point(124, 152)
        Me.tbName.MaxLength = 100
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(625, 21)
        Me.tbName.TabIndex = 6
        Me.tbName.Text = "Счасливая дюжина"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 155)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Название:"
        '
        'tapDevs
        '
        Me.tapDevs.Controls.Add(Me.treeObjects)
        Me.tapDevs.Name = "tapDevs"
        Me.tapDevs.Padding = New System.Windows.Forms.Padding(6)
        Me.tapDevs.Size = New System.Drawing.Size(774, 669)
        Me.tapDevs.Text = "Подразделения"
        '
        'treeObjects
        '
        Me.treeObjects.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.treeObjects.CheckBoxes = True
        Me.treeObjects.Location = New System.Drawing.Point(6, 6)
        Me.treeObjects.Name = "treeObjects"
        Me.treeObjects.Size = New System.Drawing.Size(758, 654)
        Me.treeObjects.TabIndex = 1
        '
        'tapMarkers
        '
        Me.tapMarkers.Controls.Add(Me.grdItems)
        Me.tapMarkers.Controls.Add(Me.rbtSelect)
        Me.tapMarkers.Controls.Add(Me.rbtNoFilter)
        Me.tapMarkers.Name = "tapMarkers"
        Me.tapMarkers.Size = New System.Drawing.Size(774, 669)
        Me.tapMarkers.Text = "Маркеры"
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmCheck)
        Me.grdItems.Columns.Add(Me.Column1)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Enabled = False
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(13, 55)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(744, 595)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmCheck
        '
        Me.itmCheck.Title = "Выбор"
        Me.itmCheck.VisibleIndex = 0
        Me.itmCheck.Width = 40
        Me.itmCheck.Initialize("itmCheck", GetType(Boolean))
        '
        'Column1
        '
        Me.Column1.Title = "Наименование маркера"
        Me.Column1.VisibleIndex = 1
        Me.Column1.Width = 440
        Me.Column1.Initialize("itmName", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmCheck")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmName")
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.ColumnManagerCell2)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmCheck")
        '
        'ColumnManagerCell2
        '
        Me.ColumnManagerCell2.Initialize("itmName")
        '
        'rbtSelect
        '
        Me.rbtSelect.AutoSize = True
        Me.rbtSelect.Location = New System.Drawing.Point(14, 31)
        Me.rbtSelect.Name = "rbtSelect"
        Me.rbtSelect.Size = New System.Drawing.Size(132, 17)
        Me.rbtSelect.TabIndex = 0
        Me.rbtSelect.Text = "Товары с маркерами:"
        Me.rbtSelect.UseVisualStyleBackColor = True
        '
        'rbtNoFilter
        '
        Me.rbtNoFilter.AutoSize = True
        Me.rbtNoFilter.Checked = True
        Me.rbtNoFilter.Location = New System.Drawing.Point(14, 10)
        Me.rbtNoFilter.Name = "rbtNoFilter"
        Me.rbtNoFilter.Size = New System.Drawing.Size(102, 17)
        Me.rbtNoFilter.TabIndex = 0
        Me.rbtNoFilter.TabStop = True
        Me.rbtNoFilter.Text = "Любые товары"
        Me.rbtNoFilter.UseVisualStyleBackColor = True
        '
        'tapContractType
        '
        Me.tapContractType.Controls.Add(Me.grdCont)
        Me.tapContractType.Controls.Add(Me.rbtContSpecified)
        Me.tapContractType.Controls.Add(Me.rbtContAll)
        Me.tapContractType.Name = "tapContractType"
        Me.tapContractType.Size = New System.Drawing.Size(774, 669)
        Me.tapContractType.Text = "Вид договора"
        '
        'grdCont
        '
        Me.grdCont.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdCont.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdCont.Columns.Add(Me.contCheck)
        Me.grdCont.Columns.Add(Me.contTitle)
        Me.grdCont.DataRowTemplate = Me.dataRowTemplate2
        Me.grdCont.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.grdCont.GridLineColor = System.Drawing.Color.LightGray
        Me.grdCont.HideSelection = True
        Me.grdCont.Location = New System.Drawing.Point(13, 55)
        Me.grdCont.Name = "grdCont"
        Me.grdCont.ReadOnly = True
        Me.grdCont.RowSelectorPane.Visible = False
        Me.grdCont.Size = New System.Drawing.Size(750, 603)
        Me.grdCont.TabIndex = 2
        Me.grdCont.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'contCheck
        '
        Me.contCheck.Title = "Выбор"
        Me.contCheck.VisibleIndex = 0
        Me.contCheck.Width = 40
        Me.contCheck.Initialize("contCheck", GetType(Boolean))
        '
        'contTitle
        '
        Me.contTitle.Title = "Вид договора"
        Me.contTitle.VisibleIndex = 1
        Me.contTitle.Width = 440
        Me.contTitle.Initialize("contTitle", GetType(String))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("contCheck")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("contTitle")
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow2Column11)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("contCheck")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("contTitle")
        '
        'rbtContSpecified
        '
        Me.rbtContSpecified.AutoSize = True
        Me.rbtContSpecified.Location = New System.Drawing.Point(14, 31)
        Me.rbtContSpecified.Name = "rbtContSpecified"
        Me.rbtContSpecified.Size = New System.Drawing.Size(136, 17)
        Me.rbtContSpecified.TabIndex = 1
        Me.rbtContSpecified.Text = "Определенные виды:"
        Me.rbtContSpecified.UseVisualStyleBackColor = True
        '
        'rbtContAll
        '
        Me.rbtContAll.AutoSize = True
        Me.rbtContAll.Checked = True
        Me.rbtContAll.Location = New System.Drawing.Point(14, 10)
        Me.rbtContAll.Name = "rbtContAll"
        Me.rbtContAll.Size = New System.Drawing.Size(129, 17)
        Me.rbtContAll.TabIndex = 0
        Me.rbtContAll.TabStop = True
        Me.rbtContAll.Text = "Все виды договоров"
        Me.rbtContAll.UseVisualStyleBackColor = True
        '
        'tabCatType
        '
        Me.tabCatType.Controls.Add(Me.treeCat)
        Me.tabCatType.Controls.Add(Me.rbtCatSpecified)
        Me.tabCatType.Controls.Add(Me.rbtCatAll)
        Me.tabCatType.Name = "tabCatType"
        Me.tabCatType.Size = New System.Drawing.Size(774, 669)
        Me.tabCatType.Text = "Категории"
        '
        'treeCat
        '
        Me.treeCat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.treeCat.Checkboxes = True
        Me.treeCat.Location = New System.Drawing.Point(11, 53)
        Me.treeCat.Name = "treeCat"
        Me.treeCat.Size = New System.Drawing.Size(746, 595)
        Me.treeCat.TabIndex = 4
        '
        'rbtCatSpecified
        '
        Me.rbtCatSpecified.AutoSize = True
        Me.rbtCatSpecified.Location = New System.Drawing.Point(11, 30)
        Me.rbtCatSpecified.Name = "rbtCatSpecified"
        Me.rbtCatSpecified.Size = New System.Drawing.Size(162, 17)
        Me.rbtCatSpecified.TabIndex = 2
        Me.rbtCatSpecified.Text = "Определенные категории:"
        Me.rbtCatSpecified.UseVisualStyleBackColor = True
        '
        'rbtCatAll
        '
        Me.rbtCatAll.AutoSize = True
        Me.rbtCatAll.Checked = True
        Me.rbtCatAll.Location = New System.Drawing.Point(11, 9)
        Me.rbtCatAll.Name = "rbtCatAll"
        Me.rbtCatAll.Size = New System.Drawing.Size(117, 17)
        Me.rbtCatAll.TabIndex = 3
        Me.rbtCatAll.TabStop = True
        Me.rbtCatAll.Text = "Любые категории"
        Me.rbtCatAll.UseVisualStyleBackColor = True
        '
        'tapOrderType
        '
        Me.tapOrderType.Controls.Add(Me.rbManSecified)
        Me.tapOrderType.Controls.Add(Me.rbManAll)
        Me.tapOrderType.Controls.Add(Me.grdManufacturers)
        Me.tapOrderType.Name = "tapOrderType"
        Me.tapOrderType.Size = New System.Drawing.Size(774, 669)
        Me.tapOrderType.Text = "Производители"
        '
        'rbManSecified
        '
        Me.rbManSecified.AutoSize = True
        Me.rbManSecified.Location = New System.Drawing.Point(10, 37)
        Me.rbManSecified.Name = "rbManSecified"
        Me.rbManSecified.Size = New System.Drawing.Size(187, 17)
        Me.rbManSecified.TabIndex = 5
        Me.rbManSecified.Text = "Определенные производители:"
        Me.rbManSecified.UseVisualStyleBackColor = True
        '
        'rbManAll
        '
        Me.rbManAll.AutoSize = True
        Me.rbManAll.Checked = True
        Me.rbManAll.Location = New System.Drawing.Point(10, 14)
        Me.rbManAll.Name = "rbManAll"
        Me.rbManAll.Size = New System.Drawing.Size(123, 17)
        Me.rbManAll.TabIndex = 4
        Me.rbManAll.TabStop = True
        Me.rbManAll.Text = "Все производители"
        Me.rbManAll.UseVisualStyleBackColor = True
        '
        'grdManufacturers
        '
        Me.grdManufacturers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdManufacturers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdManufacturers.Columns.Add(Me.colCheck)
        Me.grdManufacturers.Columns.Add(Me.Column3)
        Me.grdManufacturers.DataRowTemplate = Me.DataRow1
        Me.grdManufacturers.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdManufacturers.GridLineColor = System.Drawing.Color.LightGray
        Me.grdManufacturers.HideSelection = True
        Me.grdManufacturers.Location = New System.Drawing.Point(10, 75)
        Me.grdManufacturers.Name = "grdManufacturers"
        Me.grdManufacturers.ReadOnly = True
        Me.grdManufacturers.RowSelectorPane.Visible = False
        Me.grdManufacturers.Size = New System.Drawing.Size(750, 560)
        Me.grdManufacturers.TabIndex = 3
        Me.grdManufacturers.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'colCheck
        '
        Me.colCheck.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCheck.Title = "Выбор"
        Me.colCheck.VisibleIndex = 0
        Me.colCheck.Width = 40
        Me.colCheck.Initialize("colCheck", GetType(Boolean))
        '
        'Column3
        '
        Me.Column3.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column3.Title = "Производитель"
        Me.Column3.VisibleIndex = 1
        Me.Column3.Width = 440
        Me.Column3.Initialize("colName", GetType(String))
        '
        'DataRow1
        '
        Me.DataRow1.Cells.Add(Me.DataCell1)
        Me.DataRow1.Cells.Add(Me.DataCell2)
        Me.DataRow1.MinHeight = 21
        Me.DataRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'DataCell1
        '
        Me.DataCell1.Initialize("colCheck")
        '
        'DataCell2
        '
        Me.DataCell2.Initialize("colName")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.ColumnManagerCell1)
        Me.ColumnManagerRow1.Cells.Add(Me.ColumnManagerCell3)
        '
        'ColumnManagerCell1
        '
        Me.ColumnManagerCell1.Initialize("colCheck")
        '
        'ColumnManagerCell3
        '
        Me.ColumnManagerCell3.Initialize("colName")
        '
        'lbKonkurses
        '
        Me.lbKonkurses.FormattingEnabled = True
        Me.lbKonkurses.Location = New System.Drawing.Point(12, 28)
        Me.lbKonkurses.Name = "lbKonkurses"
        Me.lbKonkurses.Size = New System.Drawing.Size(260, 693)
        Me.lbKonkurses.TabIndex = 15
        '
        'chkSums
        '
        Me.chkSums.Location = New System.Drawing.Point(124, 50)
        Me.chkSums.Name = "chkSums"
        Me.chkSums.Properties.AutoWidth = True
        Me.chkSums.Properties.OffText = "Не показывать"
        Me.chkSums.Properties.OnText = "Показывать"
        Me.chkSums.Size = New System.Drawing.Size(130, 18)
        Me.chkSums.TabIndex = 29
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Суммы:"
        '
        'frmKonkursSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1066, 734)
        Me.Controls.Add(Me.lbKonkurses)
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmKonkursSettings"
        Me.Text = "Параметры конкурсов"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapMain.ResumeLayout(False)
        Me.tapMain.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.grdBonuses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tswActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tapDevs.ResumeLayout(False)
        Me.tapMarkers.ResumeLayout(False)
        Me.tapMarkers.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tapContractType.ResumeLayout(False)
        Me.tapContractType.PerformLayout()
        CType(Me.grdCont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCatType.ResumeLayout(False)
        Me.tabCatType.PerformLayout()
        Me.tapOrderType.ResumeLayout(False)
        Me.tapOrderType.PerformLayout()
        CType(Me.grdManufacturers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSums.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmWarehouse As Xceed.Grid.DataCell
    Friend WithEvents itmDevision As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmManager As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents col2 As Xceed.Grid.Column
    Friend WithEvents tabPrimary As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapMain As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tbBonusPercent As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tswActive As DevExpress.XtraEditors.ToggleSwitch
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tapDevs As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents treeObjects As System.Windows.Forms.TreeView
    Friend WithEvents tapMarkers As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmCheck As Xceed.Grid.Column
    Friend WithEvents Column1 As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ColumnManagerCell2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents rbtSelect As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNoFilter As System.Windows.Forms.RadioButton
    Friend WithEvents tapContractType As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents grdCont As Xceed.Grid.GridControl
    Friend WithEvents contCheck As Xceed.Grid.Column
    Friend WithEvents contTitle As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents rbtContSpecified As System.Windows.Forms.RadioButton
    Friend WithEvents rbtContAll As System.Windows.Forms.RadioButton
    Friend WithEvents tabCatType As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents treeCat As soldaro.shop.ctrlTreeCategories
    Friend WithEvents rbtCatSpecified As System.Windows.Forms.RadioButton
    Friend WithEvents rbtCatAll As System.Windows.Forms.RadioButton
    Friend WithEvents tapOrderType As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lbKonkurses As System.Windows.Forms.ListBox
    Friend WithEvents tbEndSum As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnBonusRemove As System.Windows.Forms.Button
    Friend WithEvents btnBonusAdd As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents grdBonuses As Xceed.Grid.GridControl
    Friend WithEvents colName As Xceed.Grid.Column
    Friend WithEvents DataRow2 As Xceed.Grid.DataRow
    Friend WithEvents DataCell4 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow4 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents ColumnManagerCell5 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents rbManSecified As System.Windows.Forms.RadioButton
    Friend WithEvents rbManAll As System.Windows.Forms.RadioButton
    Friend WithEvents grdManufacturers As Xceed.Grid.GridControl
    Friend WithEvents colCheck As Xceed.Grid.Column
    Friend WithEvents Column3 As Xceed.Grid.Column
    Friend WithEvents DataRow1 As Xceed.Grid.DataRow
    Friend WithEvents DataCell1 As Xceed.Grid.DataCell
    Friend WithEvents DataCell2 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents ColumnManagerCell1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ColumnManagerCell3 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rbTypeBySum As RadioButton
    Friend WithEvents rbTypeByEndDate As RadioButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents rbLockedOnly As RadioButton
    Friend WithEvents rbLockedAny As RadioButton
    Friend WithEvents rbLockedNot As RadioButton
    Friend WithEvents chkSums As DevExpress.XtraEditors.ToggleSwitch
    Friend WithEvents Label6 As Label
End Class
