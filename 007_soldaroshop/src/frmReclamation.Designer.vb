<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReclamation
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReclamation))
        Me.lnkClientChange = New System.Windows.Forms.LinkLabel
        Me.chkSTO = New System.Windows.Forms.CheckBox
        Me.cmbInstall = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblSalePrice = New System.Windows.Forms.Label
        Me.lnkRealisation = New System.Windows.Forms.LinkLabel
        Me.lnkClient = New System.Windows.Forms.LinkLabel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.calDate = New System.Windows.Forms.DateTimePicker
        Me.txtComment = New System.Windows.Forms.TextBox
        Me.txtGoodState = New System.Windows.Forms.TextBox
        Me.txtComplect = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.numCount = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblPhone = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.txtArt = New System.Windows.Forms.TextBox
        Me.grdItems = New Xceed.Grid.GridControl
        Me.itmVendor = New Xceed.Grid.Column
        Me.itmDocument = New Xceed.Grid.Column
        Me.itmName = New Xceed.Grid.Column
        Me.itmCount = New Xceed.Grid.Column
        Me.itmPrice = New Xceed.Grid.Column
        Me.itmCode = New Xceed.Grid.Column
        Me.itmCont = New Xceed.Grid.Column
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnDoLink = New System.Windows.Forms.ToolStripButton
        Me.btnDeleteLinks = New System.Windows.Forms.ToolStripButton
        Me.toolPrimary = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.mnuPrint = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnPrintSopr = New System.Windows.Forms.ToolStripMenuItem
        Me.btnAct = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnInWork = New System.Windows.Forms.ToolStripButton
        Me.btnReturn = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnCloseIt = New System.Windows.Forms.ToolStripButton
        Me.errProv = New System.Windows.Forms.ErrorProvider
        Me.tabPrimary = New DevExpress.XtraTab.XtraTabControl
        Me.tapMain = New DevExpress.XtraTab.XtraTabPage
        Me.txtLicense = New System.Windows.Forms.TextBox
        Me.txtCasis = New System.Windows.Forms.TextBox
        Me.txtVIN = New System.Windows.Forms.TextBox
        Me.txtEngineNum = New System.Windows.Forms.TextBox
        Me.txtEngine = New System.Windows.Forms.TextBox
        Me.numGoodRun = New System.Windows.Forms.NumericUpDown
        Me.numCarRun = New System.Windows.Forms.NumericUpDown
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtRes = New System.Windows.Forms.TextBox
        Me.tapVendor = New DevExpress.XtraTab.XtraTabPage
        Me.tapResults = New DevExpress.XtraTab.XtraTabPage
        Me.lblResult = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.tapDocs = New DevExpress.XtraTab.XtraTabPage
        Me.StoreContainerControl1 = New soldaro.store.StoreContainerControl
        CType(Me.numCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.toolPrimary.SuspendLayout()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapMain.SuspendLayout()
        CType(Me.numGoodRun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCarRun, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tapVendor.SuspendLayout()
        Me.tapResults.SuspendLayout()
        Me.tapDocs.SuspendLayout()
        Me.SuspendLayout()
        '
        'lnkClientChange
        '
        Me.lnkClientChange.AutoSize = True
        Me.lnkClientChange.Location = New System.Drawing.Point(52, 135)
        Me.lnkClientChange.Name = "lnkClientChange"
        Me.lnkClientChange.Size = New System.Drawing.Size(54, 13)
        Me.lnkClientChange.TabIndex = 15
        Me.lnkClientChange.TabStop = True
        Me.lnkClientChange.Text = "Контакт:"
        '
        'chkSTO
        '
        Me.chkSTO.AutoSize = True
        Me.chkSTO.Enabled = False
        Me.chkSTO.Location = New System.Drawing.Point(114, 262)
        Me.chkSTO.Name = "chkSTO"
        Me.chkSTO.Size = New System.Drawing.Size(333, 17)
        Me.chkSTO.TabIndex = 14
        Me.chkSTO.Text = "Установка на серифицированной СТО / официальный дилер"
        Me.chkSTO.UseVisualStyleBackColor = True
        '
        'cmbInstall
        '
        Me.cmbInstall.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbInstall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInstall.FormattingEnabled = True
        Me.cmbInstall.Items.AddRange(New Object() {"Не устанавливался", "Устанавливался, но не эксплуатировался", "Устанавливался и эксплуатировался"})
        Me.cmbInstall.Location = New System.Drawing.Point(114, 235)
        Me.cmbInstall.Name = "cmbInstall"
        Me.cmbInstall.Size = New System.Drawing.Size(610, 21)
        Me.cmbInstall.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(43, 238)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Установка:"
        '
        'lblSalePrice
        '
        Me.lblSalePrice.AutoSize = True
        Me.lblSalePrice.Location = New System.Drawing.Point(114, 210)
        Me.lblSalePrice.Name = "lblSalePrice"
        Me.lblSalePrice.Size = New System.Drawing.Size(38, 13)
        Me.lblSalePrice.TabIndex = 11
        Me.lblSalePrice.Text = "Label8"
        '
        'lnkRealisation
        '
        Me.lnkRealisation.AutoSize = True
        Me.lnkRealisation.Location = New System.Drawing.Point(111, 112)
        Me.lnkRealisation.Name = "lnkRealisation"
        Me.lnkRealisation.Size = New System.Drawing.Size(69, 13)
        Me.lnkRealisation.TabIndex = 9
        Me.lnkRealisation.TabStop = True
        Me.lnkRealisation.Text = "не указан..."
        '
        'lnkClient
        '
        Me.lnkClient.AutoSize = True
        Me.lnkClient.Location = New System.Drawing.Point(111, 135)
        Me.lnkClient.Name = "lnkClient"
        Me.lnkClient.Size = New System.Drawing.Size(69, 13)
        Me.lnkClient.TabIndex = 10
        Me.lnkClient.TabStop = True
        Me.lnkClient.Text = "не указан..."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(23, 209)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Цена продажи:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(37, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Реализация:"
        '
        'calDate
        '
        Me.calDate.Enabled = False
        Me.calDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calDate.Location = New System.Drawing.Point(113, 15)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New System.Drawing.Size(95, 21)
        Me.calDate.TabIndex = 4
        '
        'txtComment
        '
        Me.txtComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComment.Location = New System.Drawing.Point(113, 718)
        Me.txtComment.MaxLength = 500
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(610, 21)
        Me.txtComment.TabIndex = 3
        '
        'txtGoodState
        '
        Me.txtGoodState.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGoodState.Location = New System.Drawing.Point(114, 412)
        Me.txtGoodState.MaxLength = 500
        Me.txtGoodState.Name = "txtGoodState"
        Me.txtGoodState.Size = New System.Drawing.Size(610, 21)
        Me.txtGoodState.TabIndex = 3
        '
        'txtComplect
        '
        Me.txtComplect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComplect.Location = New System.Drawing.Point(114, 385)
        Me.txtComplect.MaxLength = 500
        Me.txtComplect.Name = "txtComplect"
        Me.txtComplect.Size = New System.Drawing.Size(610, 21)
        Me.txtComplect.TabIndex = 3
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(114, 292)
        Me.txtDescription.MaxLength = 500
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(610, 86)
        Me.txtDescription.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(12, 720)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(98, 15)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Комментарий:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(13, 413)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(98, 15)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Состояние:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numCount
        '
        Me.numCount.DecimalPlaces = 2
        Me.numCount.Location = New System.Drawing.Point(114, 178)
        Me.numCount.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numCount.Name = "numCount"
        Me.numCount.Size = New System.Drawing.Size(69, 21)
        Me.numCount.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(13, 386)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 15)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Комплектность:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(23, 286)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 30)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Описание проблемы:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(78, 154)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Тел:"
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.ForeColor = System.Drawing.Color.DimGray
        Me.lblPhone.Location = New System.Drawing.Point(112, 154)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(104, 13)
        Me.lblPhone.TabIndex = 1
        Me.lblPhone.Text = "не указан телефон"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(62, 181)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Кол-во:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Наименование:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(70, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Дата:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(53, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Артикул:"
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(113, 80)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(610, 21)
        Me.txtName.TabIndex = 0
        '
        'txtArt
        '
        Me.txtArt.Location = New System.Drawing.Point(113, 53)
        Me.txtArt.Name = "txtArt"
        Me.txtArt.ReadOnly = True
        Me.txtArt.Size = New System.Drawing.Size(272, 21)
        Me.txtArt.TabIndex = 0
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmVendor)
        Me.grdItems.Columns.Add(Me.itmDocument)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.Columns.Add(Me.itmPrice)
        Me.grdItems.Columns.Add(Me.itmCode)
        Me.grdItems.Columns.Add(Me.itmCont)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(0, 25)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(745, 733)
        Me.grdItems.TabIndex = 0
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmVendor
        '
        Me.itmVendor.Title = "Поставщик"
        Me.itmVendor.VisibleIndex = 0
        Me.itmVendor.Initialize("itmVendor", GetType(String))
        '
        'itmDocument
        '
        Me.itmDocument.Title = "Документ"
        Me.itmDocument.VisibleIndex = 2
        Me.itmDocument.Initialize("itmDocument", GetType(String))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 4
        Me.itmName.Width = 225
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmCount
        '
        Me.itmCount.FormatSpecifier = "n"
        Me.itmCount.Title = "Кол-во"
        Me.itmCount.VisibleIndex = 5
        Me.itmCount.Width = 52
        Me.itmCount.Initialize("itmCount", GetType(Double))
        '
        'itmPrice
        '
        Me.itmPrice.FormatSpecifier = "n"
        Me.itmPrice.Title = "Цена"
        Me.itmPrice.VisibleIndex = 6
        Me.itmPrice.Width = 82
        Me.itmPrice.Initialize("itmPrice", GetType(Double))
        '
        'itmCode
        '
        Me.itmCode.Title = "Код"
        Me.itmCode.VisibleIndex = 3
        Me.itmCode.Width = 94
        Me.itmCode.Initialize("itmCode", GetType(String))
        '
        'itmCont
        '
        Me.itmCont.Title = "Договор"
        Me.itmCont.VisibleIndex = 1
        Me.itmCont.Width = 44
        Me.itmCont.Initialize("itmCont", GetType(Integer))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.AutoHeightMode = Xceed.Grid.AutoHeightMode.BestFit
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmVendor")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmDocument")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmName")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmCount")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmPrice")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmCode")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmCont")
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
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmVendor")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmDocument")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmName")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmCount")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmPrice")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmCode")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmCont")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDoLink, Me.btnDeleteLinks})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(745, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnDoLink
        '
        Me.btnDoLink.Image = CType(resources.GetObject("btnDoLink.Image"), System.Drawing.Image)
        Me.btnDoLink.Name = "btnDoLink"
        Me.btnDoLink.Size = New System.Drawing.Size(138, 22)
        Me.btnDoLink.Text = "Связать с поставкой"
        '
        'btnDeleteLinks
        '
        Me.btnDeleteLinks.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDeleteLinks.Image = CType(resources.GetObject("btnDeleteLinks.Image"), System.Drawing.Image)
        Me.btnDeleteLinks.Name = "btnDeleteLinks"
        Me.btnDeleteLinks.Size = New System.Drawing.Size(23, 22)
        Me.btnDeleteLinks.Text = "Удалить все ссылки"
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSave, Me.mnuPrint, Me.ToolStripSeparator2, Me.btnInWork, Me.btnReturn, Me.ToolStripSeparator3, Me.btnCloseIt})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(747, 25)
        Me.toolPrimary.TabIndex = 1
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
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(23, 22)
        Me.btnSave.Text = "Сохранить и закрыть"
        '
        'mnuPrint
        '
        Me.mnuPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPrintSopr, Me.btnAct})
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(75, 22)
        Me.mnuPrint.Text = "Печать"
        '
        'btnPrintSopr
        '
        Me.btnPrintSopr.Name = "btnPrintSopr"
        Me.btnPrintSopr.Size = New System.Drawing.Size(211, 22)
        Me.btnPrintSopr.Text = "Сопроводительный лист"
        '
        'btnAct
        '
        Me.btnAct.Name = "btnAct"
        Me.btnAct.Size = New System.Drawing.Size(211, 22)
        Me.btnAct.Text = "Рекламационный акт"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnInWork
        '
        Me.btnInWork.Image = CType(resources.GetObject("btnInWork.Image"), System.Drawing.Image)
        Me.btnInWork.Name = "btnInWork"
        Me.btnInWork.Size = New System.Drawing.Size(75, 22)
        Me.btnInWork.Text = "В работу"
        '
        'btnReturn
        '
        Me.btnReturn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnReturn.Image = CType(resources.GetObject("btnReturn.Image"), System.Drawing.Image)
        Me.btnReturn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(23, 22)
        Me.btnReturn.Text = "Отменить обработку"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnCloseIt
        '
        Me.btnCloseIt.Image = CType(resources.GetObject("btnCloseIt.Image"), System.Drawing.Image)
        Me.btnCloseIt.Name = "btnCloseIt"
        Me.btnCloseIt.Size = New System.Drawing.Size(147, 22)
        Me.btnCloseIt.Text = "Закрыть рекламацию"
        '
        'errProv
        '
        Me.errProv.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errProv.ContainerControl = Me
        '
        'tabPrimary
        '
        Me.tabPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPrimary.Location = New System.Drawing.Point(3, 28)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedTabPage = Me.tapMain
        Me.tabPrimary.Size = New System.Drawing.Size(747, 783)
        Me.tabPrimary.TabIndex = 2
        Me.tabPrimary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapMain, Me.tapDocs, Me.tapVendor, Me.tapResults})
        '
        'tapMain
        '
        Me.tapMain.Controls.Add(Me.txtLicense)
        Me.tapMain.Controls.Add(Me.txtCasis)
        Me.tapMain.Controls.Add(Me.txtVIN)
        Me.tapMain.Controls.Add(Me.txtEngineNum)
        Me.tapMain.Controls.Add(Me.txtEngine)
        Me.tapMain.Controls.Add(Me.numGoodRun)
        Me.tapMain.Controls.Add(Me.numCarRun)
        Me.tapMain.Controls.Add(Me.lnkClientChange)
        Me.tapMain.Controls.Add(Me.calDate)
        Me.tapMain.Controls.Add(Me.chkSTO)
        Me.tapMain.Controls.Add(Me.txtArt)
        Me.tapMain.Controls.Add(Me.cmbInstall)
        Me.tapMain.Controls.Add(Me.txtName)
        Me.tapMain.Controls.Add(Me.Label8)
        Me.tapMain.Controls.Add(Me.Label1)
        Me.tapMain.Controls.Add(Me.lblSalePrice)
        Me.tapMain.Controls.Add(Me.Label9)
        Me.tapMain.Controls.Add(Me.lnkRealisation)
        Me.tapMain.Controls.Add(Me.Label2)
        Me.tapMain.Controls.Add(Me.lnkClient)
        Me.tapMain.Controls.Add(Me.Label3)
        Me.tapMain.Controls.Add(Me.Label7)
        Me.tapMain.Controls.Add(Me.lblPhone)
        Me.tapMain.Controls.Add(Me.Label6)
        Me.tapMain.Controls.Add(Me.Label5)
        Me.tapMain.Controls.Add(Me.Label4)
        Me.tapMain.Controls.Add(Me.txtComment)
        Me.tapMain.Controls.Add(Me.Label21)
        Me.tapMain.Controls.Add(Me.Label20)
        Me.tapMain.Controls.Add(Me.Label10)
        Me.tapMain.Controls.Add(Me.Label19)
        Me.tapMain.Controls.Add(Me.txtGoodState)
        Me.tapMain.Controls.Add(Me.Label18)
        Me.tapMain.Controls.Add(Me.numCount)
        Me.tapMain.Controls.Add(Me.Label17)
        Me.tapMain.Controls.Add(Me.txtComplect)
        Me.tapMain.Controls.Add(Me.Label16)
        Me.tapMain.Controls.Add(Me.Label15)
        Me.tapMain.Controls.Add(Me.Label14)
        Me.tapMain.Controls.Add(Me.Label11)
        Me.tapMain.Controls.Add(Me.txtRes)
        Me.tapMain.Controls.Add(Me.txtDescription)
        Me.tapMain.Controls.Add(Me.Label12)
        Me.tapMain.Name = "tapMain"
        Me.tapMain.Size = New System.Drawing.Size(745, 758)
        Me.tapMain.Text = "Описание"
        '
        'txtLicense
        '
        Me.txtLicense.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLicense.Location = New System.Drawing.Point(113, 613)
        Me.txtLicense.MaxLength = 17
        Me.txtLicense.Name = "txtLicense"
        Me.txtLicense.Size = New System.Drawing.Size(610, 21)
        Me.txtLicense.TabIndex = 17
        '
        'txtCasis
        '
        Me.txtCasis.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCasis.Location = New System.Drawing.Point(113, 586)
        Me.txtCasis.MaxLength = 17
        Me.txtCasis.Name = "txtCasis"
        Me.txtCasis.Size = New System.Drawing.Size(313, 21)
        Me.txtCasis.TabIndex = 17
        '
        'txtVIN
        '
        Me.txtVIN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVIN.Location = New System.Drawing.Point(113, 559)
        Me.txtVIN.MaxLength = 17
        Me.txtVIN.Name = "txtVIN"
        Me.txtVIN.Size = New System.Drawing.Size(313, 21)
        Me.txtVIN.TabIndex = 17
        '
        'txtEngineNum
        '
        Me.txtEngineNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEngineNum.Location = New System.Drawing.Point(113, 532)
        Me.txtEngineNum.MaxLength = 50
        Me.txtEngineNum.Name = "txtEngineNum"
        Me.txtEngineNum.Size = New System.Drawing.Size(313, 21)
        Me.txtEngineNum.TabIndex = 17
        '
        'txtEngine
        '
        Me.txtEngine.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEngine.Location = New System.Drawing.Point(113, 505)
        Me.txtEngine.MaxLength = 30
        Me.txtEngine.Name = "txtEngine"
        Me.txtEngine.Size = New System.Drawing.Size(313, 21)
        Me.txtEngine.TabIndex = 17
        '
        'numGoodRun
        '
        Me.numGoodRun.Location = New System.Drawing.Point(113, 473)
        Me.numGoodRun.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.numGoodRun.Name = "numGoodRun"
        Me.numGoodRun.Size = New System.Drawing.Size(120, 21)
        Me.numGoodRun.TabIndex = 16
        '
        'numCarRun
        '
        Me.numCarRun.Location = New System.Drawing.Point(113, 446)
        Me.numCarRun.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.numCarRun.Name = "numCarRun"
        Me.numCarRun.Size = New System.Drawing.Size(120, 21)
        Me.numCarRun.TabIndex = 16
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(-1, 640)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(109, 38)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Заключение комиссии:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(-2, 615)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(109, 15)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Лицензия:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(-2, 588)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(109, 15)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Шасси:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(-2, 561)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(109, 15)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "VIN:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(-2, 534)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(109, 15)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Номер двигателя:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(-2, 507)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(109, 15)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Двигатель:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(-1, 473)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(109, 15)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Пробег детали:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(9, 447)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(99, 15)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Пробег а/м:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRes
        '
        Me.txtRes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRes.Location = New System.Drawing.Point(113, 640)
        Me.txtRes.MaxLength = 500
        Me.txtRes.Multiline = True
        Me.txtRes.Name = "txtRes"
        Me.txtRes.Size = New System.Drawing.Size(610, 72)
        Me.txtRes.TabIndex = 3
        '
        'tapVendor
        '
        Me.tapVendor.Controls.Add(Me.grdItems)
        Me.tapVendor.Controls.Add(Me.ToolStrip1)
        Me.tapVendor.Name = "tapVendor"
        Me.tapVendor.Size = New System.Drawing.Size(745, 758)
        Me.tapVendor.Text = "Поставщик"
        '
        'tapResults
        '
        Me.tapResults.Controls.Add(Me.lblResult)
        Me.tapResults.Controls.Add(Me.Label13)
        Me.tapResults.Name = "tapResults"
        Me.tapResults.Size = New System.Drawing.Size(745, 758)
        Me.tapResults.Text = "Результаты"
        '
        'lblResult
        '
        Me.lblResult.AutoSize = True
        Me.lblResult.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblResult.Location = New System.Drawing.Point(98, 22)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(29, 13)
        Me.lblResult.TabIndex = 1
        Me.lblResult.Text = "н/д"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(28, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Результат:"
        '
        'tapDocs
        '
        Me.tapDocs.Controls.Add(Me.StoreContainerControl1)
        Me.tapDocs.Name = "tapDocs"
        Me.tapDocs.Size = New System.Drawing.Size(745, 758)
        Me.tapDocs.Text = "Документы"
        '
        'StoreContainerControl1
        '
        Me.StoreContainerControl1.AllowDrop = True
        Me.StoreContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StoreContainerControl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.StoreContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.StoreContainerControl1.Name = "StoreContainerControl1"
        Me.StoreContainerControl1.ReadOnly = False
        Me.StoreContainerControl1.Size = New System.Drawing.Size(745, 758)
        Me.StoreContainerControl1.TabIndex = 0
        '
        'frmReclamation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(753, 814)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReclamation"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Рекламация"
        CType(Me.numCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapMain.ResumeLayout(False)
        Me.tapMain.PerformLayout()
        CType(Me.numGoodRun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCarRun, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tapVendor.ResumeLayout(False)
        Me.tapVendor.PerformLayout()
        Me.tapResults.ResumeLayout(False)
        Me.tapResults.PerformLayout()
        Me.tapDocs.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtArt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents numCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkSTO As System.Windows.Forms.CheckBox
    Friend WithEvents cmbInstall As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblSalePrice As System.Windows.Forms.Label
    Friend WithEvents lnkRealisation As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkClient As System.Windows.Forms.LinkLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnPrintSopr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmVendor As Xceed.Grid.Column
    Friend WithEvents itmDocument As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnDoLink As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmCount As Xceed.Grid.Column
    Friend WithEvents itmPrice As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmCode As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnDeleteLinks As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtComplect As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnInWork As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAct As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCloseIt As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtGoodState As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lnkClientChange As System.Windows.Forms.LinkLabel
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnReturn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents itmCont As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents tabPrimary As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapMain As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapVendor As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapResults As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents numGoodRun As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCarRun As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtLicense As System.Windows.Forms.TextBox
    Friend WithEvents txtCasis As System.Windows.Forms.TextBox
    Friend WithEvents txtVIN As System.Windows.Forms.TextBox
    Friend WithEvents txtEngineNum As System.Windows.Forms.TextBox
    Friend WithEvents txtEngine As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtRes As System.Windows.Forms.TextBox
    Friend WithEvents tapDocs As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents StoreContainerControl1 As soldaro.store.StoreContainerControl
End Class
