<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCarCallback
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCarCallback))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnActive = New System.Windows.Forms.ToolStripButton()
        Me.btnUnActive = New System.Windows.Forms.ToolStripButton()
        Me.tabPrimary = New DevExpress.XtraTab.XtraTabControl()
        Me.tapInfo = New DevExpress.XtraTab.XtraTabPage()
        Me.lnkFiles = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbtP2 = New System.Windows.Forms.RadioButton()
        Me.rbtP0 = New System.Windows.Forms.RadioButton()
        Me.rbtP1 = New System.Windows.Forms.RadioButton()
        Me.txtMemo = New DevExpress.XtraEditors.MemoEdit()
        Me.calDate = New System.Windows.Forms.DateTimePicker()
        Me.txtNumber = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tapEntrys = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.rbtNotClosed10 = New System.Windows.Forms.RadioButton()
        Me.rbtClosed = New System.Windows.Forms.RadioButton()
        Me.rbtNotClosed = New System.Windows.Forms.RadioButton()
        Me.rbtNotNotified = New System.Windows.Forms.RadioButton()
        Me.rbtAll = New System.Windows.Forms.RadioButton()
        Me.chkOpen = New System.Windows.Forms.CheckBox()
        Me.chkOnlyClients = New System.Windows.Forms.CheckBox()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmVIN = New Xceed.Grid.Column()
        Me.itmComment = New Xceed.Grid.Column()
        Me.itmZN = New Xceed.Grid.Column()
        Me.itmAGO = New Xceed.Grid.Column()
        Me.itmClient = New Xceed.Grid.Column()
        Me.itmGosNumber = New Xceed.Grid.Column()
        Me.itmPhone = New Xceed.Grid.Column()
        Me.itmNotified = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmModel = New Xceed.Grid.Column()
        Me.itmSerial = New Xceed.Grid.Column()
        Me.itmSeller = New Xceed.Grid.Column()
        Me.itmStatus = New Xceed.Grid.Column()
        Me.itmCloseComment = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column19 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column110 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column111 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column112 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column113 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column114 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column19 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column110 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column111 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column112 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column113 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column114 = New Xceed.Grid.ColumnManagerCell()
        Me.toolList = New System.Windows.Forms.ToolStrip()
        Me.btnImport = New System.Windows.Forms.ToolStripButton()
        Me.btnClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuNotify = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnViaSMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnViaCall = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNotPost = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClose = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnUnfound = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnFixedAnother = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapInfo.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.txtMemo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tapEntrys.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolList.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnActive, Me.btnUnActive})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1387, 25)
        Me.ToolStrip1.TabIndex = 0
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
        'btnActive
        '
        Me.btnActive.Image = CType(resources.GetObject("btnActive.Image"), System.Drawing.Image)
        Me.btnActive.Name = "btnActive"
        Me.btnActive.Size = New System.Drawing.Size(75, 22)
        Me.btnActive.Text = "В работу"
        '
        'btnUnActive
        '
        Me.btnUnActive.Image = CType(resources.GetObject("btnUnActive.Image"), System.Drawing.Image)
        Me.btnUnActive.Name = "btnUnActive"
        Me.btnUnActive.Size = New System.Drawing.Size(89, 22)
        Me.btnUnActive.Text = "Отключить"
        '
        'tabPrimary
        '
        Me.tabPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPrimary.Location = New System.Drawing.Point(3, 28)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedTabPage = Me.tapInfo
        Me.tabPrimary.Size = New System.Drawing.Size(1387, 644)
        Me.tabPrimary.TabIndex = 1
        Me.tabPrimary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapInfo, Me.tapEntrys})
        '
        'tapInfo
        '
        Me.tapInfo.Controls.Add(Me.lnkFiles)
        Me.tapInfo.Controls.Add(Me.txtTitle)
        Me.tapInfo.Controls.Add(Me.Panel1)
        Me.tapInfo.Controls.Add(Me.txtMemo)
        Me.tapInfo.Controls.Add(Me.calDate)
        Me.tapInfo.Controls.Add(Me.txtNumber)
        Me.tapInfo.Controls.Add(Me.Label2)
        Me.tapInfo.Controls.Add(Me.Label4)
        Me.tapInfo.Controls.Add(Me.Label3)
        Me.tapInfo.Controls.Add(Me.Label5)
        Me.tapInfo.Controls.Add(Me.Label1)
        Me.tapInfo.Name = "tapInfo"
        Me.tapInfo.Size = New System.Drawing.Size(1385, 619)
        Me.tapInfo.Text = "Общее"
        '
        'lnkFiles
        '
        Me.lnkFiles.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkFiles.Location = New System.Drawing.Point(142, 65)
        Me.lnkFiles.Name = "lnkFiles"
        Me.lnkFiles.Size = New System.Drawing.Size(63, 13)
        Me.lnkFiles.TabIndex = 6
        Me.lnkFiles.Text = "Приложения"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(141, 14)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(507, 21)
        Me.txtTitle.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbtP2)
        Me.Panel1.Controls.Add(Me.rbtP0)
        Me.Panel1.Controls.Add(Me.rbtP1)
        Me.Panel1.Location = New System.Drawing.Point(141, 205)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(233, 73)
        Me.Panel1.TabIndex = 4
        '
        'rbtP2
        '
        Me.rbtP2.AutoSize = True
        Me.rbtP2.Location = New System.Drawing.Point(3, 50)
        Me.rbtP2.Name = "rbtP2"
        Me.rbtP2.Size = New System.Drawing.Size(193, 17)
        Me.rbtP2.TabIndex = 2
        Me.rbtP2.Tag = "2"
        Me.rbtP2.Text = "Необходимо срочное устранение"
        Me.rbtP2.UseVisualStyleBackColor = True
        '
        'rbtP0
        '
        Me.rbtP0.AutoSize = True
        Me.rbtP0.Checked = True
        Me.rbtP0.Location = New System.Drawing.Point(3, 4)
        Me.rbtP0.Name = "rbtP0"
        Me.rbtP0.Size = New System.Drawing.Size(95, 17)
        Me.rbtP0.TabIndex = 0
        Me.rbtP0.TabStop = True
        Me.rbtP0.Tag = "0"
        Me.rbtP0.Text = "Не критичное"
        Me.rbtP0.UseVisualStyleBackColor = True
        '
        'rbtP1
        '
        Me.rbtP1.AutoSize = True
        Me.rbtP1.Location = New System.Drawing.Point(3, 27)
        Me.rbtP1.Name = "rbtP1"
        Me.rbtP1.Size = New System.Drawing.Size(208, 17)
        Me.rbtP1.TabIndex = 0
        Me.rbtP1.Tag = "1"
        Me.rbtP1.Text = "Устранить при первой возможности"
        Me.rbtP1.UseVisualStyleBackColor = True
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(141, 97)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(507, 99)
        Me.txtMemo.TabIndex = 3
        '
        'calDate
        '
        Me.calDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calDate.Location = New System.Drawing.Point(272, 40)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New System.Drawing.Size(102, 21)
        Me.calDate.TabIndex = 2
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(141, 41)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtNumber.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(247, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "от"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(70, 211)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Категория:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(127, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Описание для клиента:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(51, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Наименование:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(93, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Номер:"
        '
        'tapEntrys
        '
        Me.tapEntrys.Controls.Add(Me.SplitContainerControl1)
        Me.tapEntrys.Controls.Add(Me.toolList)
        Me.tapEntrys.Name = "tapEntrys"
        Me.tapEntrys.Padding = New System.Windows.Forms.Padding(3)
        Me.tapEntrys.Size = New System.Drawing.Size(1385, 619)
        Me.tapEntrys.Text = "Автомобили"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtNotClosed10)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtClosed)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtNotClosed)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtNotNotified)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtAll)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chkOpen)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chkOnlyClients)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1379, 588)
        Me.SplitContainerControl1.SplitterPosition = 270
        Me.SplitContainerControl1.TabIndex = 2
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'rbtNotClosed10
        '
        Me.rbtNotClosed10.AutoSize = True
        Me.rbtNotClosed10.Location = New System.Drawing.Point(18, 147)
        Me.rbtNotClosed10.Name = "rbtNotClosed10"
        Me.rbtNotClosed10.Size = New System.Drawing.Size(235, 17)
        Me.rbtNotClosed10.TabIndex = 1
        Me.rbtNotClosed10.Text = "Не выполнено устранение более 10 дней"
        Me.rbtNotClosed10.UseVisualStyleBackColor = True
        '
        'rbtClosed
        '
        Me.rbtClosed.AutoSize = True
        Me.rbtClosed.Location = New System.Drawing.Point(18, 170)
        Me.rbtClosed.Name = "rbtClosed"
        Me.rbtClosed.Size = New System.Drawing.Size(81, 17)
        Me.rbtClosed.TabIndex = 1
        Me.rbtClosed.Text = "Выполнено"
        Me.rbtClosed.UseVisualStyleBackColor = True
        '
        'rbtNotClosed
        '
        Me.rbtNotClosed.AutoSize = True
        Me.rbtNotClosed.Location = New System.Drawing.Point(18, 124)
        Me.rbtNotClosed.Name = "rbtNotClosed"
        Me.rbtNotClosed.Size = New System.Drawing.Size(159, 17)
        Me.rbtNotClosed.TabIndex = 1
        Me.rbtNotClosed.Text = "Не выполнено устранение"
        Me.rbtNotClosed.UseVisualStyleBackColor = True
        '
        'rbtNotNotified
        '
        Me.rbtNotNotified.AutoSize = True
        Me.rbtNotNotified.Location = New System.Drawing.Point(18, 101)
        Me.rbtNotNotified.Name = "rbtNotNotified"
        Me.rbtNotNotified.Size = New System.Drawing.Size(157, 17)
        Me.rbtNotNotified.TabIndex = 1
        Me.rbtNotNotified.Text = "Необходимо уведомление"
        Me.rbtNotNotified.UseVisualStyleBackColor = True
        '
        'rbtAll
        '
        Me.rbtAll.AutoSize = True
        Me.rbtAll.Checked = True
        Me.rbtAll.Location = New System.Drawing.Point(18, 78)
        Me.rbtAll.Name = "rbtAll"
        Me.rbtAll.Size = New System.Drawing.Size(42, 17)
        Me.rbtAll.TabIndex = 1
        Me.rbtAll.TabStop = True
        Me.rbtAll.Text = "Все"
        Me.rbtAll.UseVisualStyleBackColor = True
        '
        'chkOpen
        '
        Me.chkOpen.AutoSize = True
        Me.chkOpen.Checked = True
        Me.chkOpen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOpen.Location = New System.Drawing.Point(19, 45)
        Me.chkOpen.Name = "chkOpen"
        Me.chkOpen.Size = New System.Drawing.Size(154, 17)
        Me.chkOpen.TabIndex = 0
        Me.chkOpen.Text = "Только не отработанные"
        Me.chkOpen.UseVisualStyleBackColor = True
        '
        'chkOnlyClients
        '
        Me.chkOnlyClients.AutoSize = True
        Me.chkOnlyClients.Checked = True
        Me.chkOnlyClients.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOnlyClients.Location = New System.Drawing.Point(19, 23)
        Me.chkOnlyClients.Name = "chkOnlyClients"
        Me.chkOnlyClients.Size = New System.Drawing.Size(109, 17)
        Me.chkOnlyClients.TabIndex = 0
        Me.chkOnlyClients.Text = "Только клиенты"
        Me.chkOnlyClients.UseVisualStyleBackColor = True
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmVIN)
        Me.grdItems.Columns.Add(Me.itmComment)
        Me.grdItems.Columns.Add(Me.itmZN)
        Me.grdItems.Columns.Add(Me.itmAGO)
        Me.grdItems.Columns.Add(Me.itmClient)
        Me.grdItems.Columns.Add(Me.itmGosNumber)
        Me.grdItems.Columns.Add(Me.itmPhone)
        Me.grdItems.Columns.Add(Me.itmNotified)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.itmModel)
        Me.grdItems.Columns.Add(Me.itmSerial)
        Me.grdItems.Columns.Add(Me.itmSeller)
        Me.grdItems.Columns.Add(Me.itmStatus)
        Me.grdItems.Columns.Add(Me.itmCloseComment)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(0, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1097, 588)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.Title = "Рег. №"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 61
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmVIN
        '
        Me.itmVIN.Title = "VIN"
        Me.itmVIN.VisibleIndex = 1
        Me.itmVIN.Width = 149
        Me.itmVIN.Initialize("itmVIN", GetType(String))
        '
        'itmComment
        '
        Me.itmComment.Title = "Комментарий"
        Me.itmComment.VisibleIndex = 5
        Me.itmComment.Width = 241
        Me.itmComment.Initialize("itmComment", GetType(String))
        '
        'itmZN
        '
        Me.itmZN.Title = "Заказ-наряд"
        Me.itmZN.VisibleIndex = 12
        Me.itmZN.Width = 74
        Me.itmZN.Initialize("itmZN", GetType(Integer))
        '
        'itmAGO
        '
        Me.itmAGO.Title = "АГО"
        Me.itmAGO.VisibleIndex = 13
        Me.itmAGO.Width = 92
        Me.itmAGO.Initialize("itmAGO", GetType(String))
        '
        'itmClient
        '
        Me.itmClient.Title = "Клиент"
        Me.itmClient.VisibleIndex = 7
        Me.itmClient.Width = 175
        Me.itmClient.Initialize("itmClient", GetType(String))
        '
        'itmGosNumber
        '
        Me.itmGosNumber.Title = "Гос. номер"
        Me.itmGosNumber.VisibleIndex = 6
        Me.itmGosNumber.Initialize("itmGosNumber", GetType(String))
        '
        'itmPhone
        '
        Me.itmPhone.Title = "Телефон"
        Me.itmPhone.VisibleIndex = 8
        Me.itmPhone.Width = 99
        Me.itmPhone.Initialize("itmPhone", GetType(String))
        '
        'itmNotified
        '
        Me.itmNotified.Title = "Уведомление"
        Me.itmNotified.VisibleIndex = 9
        Me.itmNotified.Width = 108
        Me.itmNotified.Initialize("itmNotified", GetType(String))
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "g"
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 10
        Me.itmDate.Width = 93
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmModel
        '
        Me.itmModel.Title = "Модель"
        Me.itmModel.VisibleIndex = 2
        Me.itmModel.Initialize("itmModel", GetType(String))
        '
        'itmSerial
        '
        Me.itmSerial.Title = "Серийный номер"
        Me.itmSerial.VisibleIndex = 3
        Me.itmSerial.Initialize("itmSerial", GetType(String))
        '
        'itmSeller
        '
        Me.itmSeller.Title = "Продавец"
        Me.itmSeller.VisibleIndex = 4
        Me.itmSeller.Width = 136
        Me.itmSeller.Initialize("itmSeller", GetType(String))
        '
        'itmStatus
        '
        Me.itmStatus.Title = "Статус"
        Me.itmStatus.VisibleIndex = 11
        Me.itmStatus.Initialize("itmStatus", GetType(String))
        '
        'itmCloseComment
        '
        Me.itmCloseComment.Title = "Коментарий закрытия"
        Me.itmCloseComment.VisibleIndex = 14
        Me.itmCloseComment.Width = 139
        Me.itmCloseComment.Initialize("itmCloseComment", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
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
        Me.celldataRowTemplate1Column1.ForeColor = System.Drawing.Color.DarkGray
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmVIN")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmComment")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmZN")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmAGO")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmClient")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmGosNumber")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmPhone")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmNotified")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmDate")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmModel")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmSerial")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Initialize("itmSeller")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.Initialize("itmStatus")
        '
        'celldataRowTemplate1Column114
        '
        Me.celldataRowTemplate1Column114.Initialize("itmCloseComment")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column16)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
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
        Me.cellColumnManagerRow1Column11.Initialize("itmVIN")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmComment")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmZN")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmAGO")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmClient")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmGosNumber")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmPhone")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmNotified")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmDate")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmModel")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmSerial")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmSeller")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmStatus")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmCloseComment")
        '
        'toolList
        '
        Me.toolList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnImport, Me.btnClear, Me.ToolStripSeparator2, Me.btnRefresh, Me.ToolStripSeparator3, Me.mnuNotify, Me.mnuClose})
        Me.toolList.Location = New System.Drawing.Point(3, 3)
        Me.toolList.Name = "toolList"
        Me.toolList.Size = New System.Drawing.Size(1379, 25)
        Me.toolList.TabIndex = 0
        Me.toolList.Text = "ToolStrip2"
        '
        'btnImport
        '
        Me.btnImport.Image = CType(resources.GetObject("btnImport.Image"), System.Drawing.Image)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(115, 22)
        Me.btnImport.Text = "Импортировать"
        '
        'btnClear
        '
        Me.btnClear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnClear.Image = CType(resources.GetObject("btnClear.Image"), System.Drawing.Image)
        Me.btnClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(23, 22)
        Me.btnClear.Text = "ToolStripButton1"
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'mnuNotify
        '
        Me.mnuNotify.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnViaSMS, Me.btnViaCall, Me.btnNotPost})
        Me.mnuNotify.Name = "mnuNotify"
        Me.mnuNotify.Size = New System.Drawing.Size(94, 22)
        Me.mnuNotify.Text = "Уведомление"
        '
        'btnViaSMS
        '
        Me.btnViaSMS.Name = "btnViaSMS"
        Me.btnViaSMS.Size = New System.Drawing.Size(221, 22)
        Me.btnViaSMS.Text = "SMS уведомление"
        '
        'btnViaCall
        '
        Me.btnViaCall.Name = "btnViaCall"
        Me.btnViaCall.Size = New System.Drawing.Size(221, 22)
        Me.btnViaCall.Text = "Уведомление по телефону"
        '
        'btnNotPost
        '
        Me.btnNotPost.Name = "btnNotPost"
        Me.btnNotPost.Size = New System.Drawing.Size(221, 22)
        Me.btnNotPost.Text = "Уведомление по почте"
        '
        'mnuClose
        '
        Me.mnuClose.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnUnfound, Me.btnFixedAnother})
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Size = New System.Drawing.Size(66, 22)
        Me.mnuClose.Text = "Закрыть"
        '
        'btnUnfound
        '
        Me.btnUnfound.Name = "btnUnfound"
        Me.btnUnfound.Size = New System.Drawing.Size(227, 22)
        Me.btnUnfound.Tag = "0"
        Me.btnUnfound.Text = "Не обнаружено"
        '
        'btnFixedAnother
        '
        Me.btnFixedAnother.Name = "btnFixedAnother"
        Me.btnFixedAnother.Size = New System.Drawing.Size(227, 22)
        Me.btnFixedAnother.Tag = "2"
        Me.btnFixedAnother.Text = "Устранено другим дилером"
        '
        'frmCarCallback
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1393, 675)
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmCarCallback"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Предписание"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapInfo.ResumeLayout(False)
        Me.tapInfo.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.txtMemo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tapEntrys.ResumeLayout(False)
        Me.tapEntrys.PerformLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolList.ResumeLayout(False)
        Me.toolList.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tabPrimary As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapInfo As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapEntrys As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMemo As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbtP2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtP1 As System.Windows.Forms.RadioButton
    Friend WithEvents toolList As System.Windows.Forms.ToolStrip
    Friend WithEvents btnImport As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmVIN As Xceed.Grid.Column
    Friend WithEvents itmComment As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmZN As Xceed.Grid.Column
    Friend WithEvents itmAGO As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmClient As Xceed.Grid.Column
    Friend WithEvents itmGosNumber As Xceed.Grid.Column
    Friend WithEvents itmPhone As Xceed.Grid.Column
    Friend WithEvents itmNotified As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnActive As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmModel As Xceed.Grid.Column
    Friend WithEvents itmSerial As Xceed.Grid.Column
    Friend WithEvents itmSeller As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column112 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column112 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents rbtNotClosed10 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtClosed As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNotClosed As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNotNotified As System.Windows.Forms.RadioButton
    Friend WithEvents rbtAll As System.Windows.Forms.RadioButton
    Friend WithEvents chkOnlyClients As System.Windows.Forms.CheckBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lnkFiles As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents rbtP0 As System.Windows.Forms.RadioButton
    Friend WithEvents btnUnActive As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuNotify As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnViaSMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnViaCall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmStatus As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column113 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column113 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents itmCloseComment As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column114 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column114 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnUnfound As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnFixedAnother As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkOpen As System.Windows.Forms.CheckBox
    Friend WithEvents btnNotPost As System.Windows.Forms.ToolStripMenuItem
End Class
