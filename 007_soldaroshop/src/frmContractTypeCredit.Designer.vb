<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContractTypeCredit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContractTypeCredit))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.tabPrimary = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.CtrlContractAttachments1 = New soldaro.shop.ctrlContractAttachments()
        Me.lnkScanCopy = New System.Windows.Forms.LinkLabel()
        Me.cmbDocsMode = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.numPayOffset = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.calEnd = New System.Windows.Forms.DateTimePicker()
        Me.lnkBank = New System.Windows.Forms.LinkLabel()
        Me.lnkRS = New System.Windows.Forms.LinkLabel()
        Me.calDate = New System.Windows.Forms.DateTimePicker()
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.txtInNumber = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.grdPrograms = New Xceed.Grid.GridControl()
        Me.itmTitle = New Xceed.Grid.Column()
        Me.itmComission = New Xceed.Grid.Column()
        Me.itmMinPV = New Xceed.Grid.Column()
        Me.itmMaxSumm = New Xceed.Grid.Column()
        Me.itmbegin = New Xceed.Grid.Column()
        Me.itmEnd = New Xceed.Grid.Column()
        Me.itmPoint = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.toolPrograms = New System.Windows.Forms.ToolStrip()
        Me.btnAdd = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tapDiscounts = New System.Windows.Forms.TabPage()
        Me.disPrimary = New soldaro.shop.ctrlContractDiscounts()
        Me.errprov = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tapDocs = New System.Windows.Forms.TabPage()
        Me.CtrlDocumentsMode1 = New soldaro.shop.ctrlDocumentsMode()
        Me.tabPrimary.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.numPayOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.grdPrograms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolPrograms.SuspendLayout()
        Me.tapDiscounts.SuspendLayout()
        CType(Me.errprov, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tapDocs.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(664, 368)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "ОК"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(583, 368)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Controls.Add(Me.TabPage1)
        Me.tabPrimary.Controls.Add(Me.TabPage2)
        Me.tabPrimary.Controls.Add(Me.tapDiscounts)
        Me.tabPrimary.Controls.Add(Me.tapDocs)
        Me.tabPrimary.Location = New System.Drawing.Point(6, 6)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(732, 345)
        Me.tabPrimary.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CtrlContractAttachments1)
        Me.TabPage1.Controls.Add(Me.lnkScanCopy)
        Me.TabPage1.Controls.Add(Me.cmbDocsMode)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.numPayOffset)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.calEnd)
        Me.TabPage1.Controls.Add(Me.lnkBank)
        Me.TabPage1.Controls.Add(Me.lnkRS)
        Me.TabPage1.Controls.Add(Me.calDate)
        Me.TabPage1.Controls.Add(Me.txtNumber)
        Me.TabPage1.Controls.Add(Me.txtInNumber)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.lblNumber)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(724, 319)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Основной договор"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'CtrlContractAttachments1
        '
        Me.CtrlContractAttachments1.AutoSize = True
        Me.CtrlContractAttachments1.Location = New System.Drawing.Point(57, 241)
        Me.CtrlContractAttachments1.Name = "CtrlContractAttachments1"
        Me.CtrlContractAttachments1.Size = New System.Drawing.Size(143, 19)
        Me.CtrlContractAttachments1.TabIndex = 26
        '
        'lnkScanCopy
        '
        Me.lnkScanCopy.AutoSize = True
        Me.lnkScanCopy.Location = New System.Drawing.Point(386, 61)
        Me.lnkScanCopy.Name = "lnkScanCopy"
        Me.lnkScanCopy.Size = New System.Drawing.Size(230, 13)
        Me.lnkScanCopy.TabIndex = 25
        Me.lnkScanCopy.TabStop = True
        Me.lnkScanCopy.Text = "Не загружена подписанная копия договора"
        '
        'cmbDocsMode
        '
        Me.cmbDocsMode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDocsMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocsMode.FormattingEnabled = True
        Me.cmbDocsMode.Items.AddRange(New Object() {"Счет-фактура, накладная ТОРГ-12", "Универсальный передаточный документ"})
        Me.cmbDocsMode.Location = New System.Drawing.Point(127, 208)
        Me.cmbDocsMode.Name = "cmbDocsMode"
        Me.cmbDocsMode.Size = New System.Drawing.Size(361, 21)
        Me.cmbDocsMode.TabIndex = 16
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(52, 211)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 13)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Документы:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Firebrick
        Me.Label12.Location = New System.Drawing.Point(124, 289)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(306, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Часть параметров заблокировано из-за наличия проводок"
        Me.Label12.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(205, 167)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "раб. дней"
        '
        'numPayOffset
        '
        Me.numPayOffset.Location = New System.Drawing.Point(127, 165)
        Me.numPayOffset.Name = "numPayOffset"
        Me.numPayOffset.Size = New System.Drawing.Size(72, 21)
        Me.numPayOffset.TabIndex = 22
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(47, 167)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Срок оплаты:"
        '
        'calEnd
        '
        Me.calEnd.Checked = False
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(127, 86)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.ShowCheckBox = True
        Me.calEnd.Size = New System.Drawing.Size(116, 21)
        Me.calEnd.TabIndex = 20
        '
        'lnkBank
        '
        Me.lnkBank.AutoSize = True
        Me.lnkBank.Location = New System.Drawing.Point(124, 120)
        Me.lnkBank.Name = "lnkBank"
        Me.lnkBank.Size = New System.Drawing.Size(57, 13)
        Me.lnkBank.TabIndex = 18
        Me.lnkBank.TabStop = True
        Me.lnkBank.Text = "не указан"
        '
        'lnkRS
        '
        Me.lnkRS.AutoSize = True
        Me.lnkRS.Location = New System.Drawing.Point(124, 143)
        Me.lnkRS.Name = "lnkRS"
        Me.lnkRS.Size = New System.Drawing.Size(57, 13)
        Me.lnkRS.TabIndex = 19
        Me.lnkRS.TabStop = True
        Me.lnkRS.Text = "не указан"
        '
        'calDate
        '
        Me.calDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calDate.Location = New System.Drawing.Point(274, 57)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New System.Drawing.Size(106, 21)
        Me.calDate.TabIndex = 17
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(127, 31)
        Me.txtNumber.MaxLength = 50
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(354, 21)
        Me.txtNumber.TabIndex = 16
        '
        'txtInNumber
        '
        Me.txtInNumber.Location = New System.Drawing.Point(127, 58)
        Me.txtInNumber.MaxLength = 50
        Me.txtInNumber.Name = "txtInNumber"
        Me.txtInNumber.Size = New System.Drawing.Size(116, 21)
        Me.txtInNumber.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(36, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Банк-кредитор:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(249, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "от"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(27, 143)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Счет зачисления:"
        '
        'lblNumber
        '
        Me.lblNumber.AutoSize = True
        Me.lblNumber.Location = New System.Drawing.Point(124, 9)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(63, 13)
        Me.lblNumber.TabIndex = 12
        Me.lblNumber.Text = "без номера"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Внутренний номер:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(40, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Наименование:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(37, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Срок действия:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(82, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Номер:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.grdPrograms)
        Me.TabPage2.Controls.Add(Me.toolPrograms)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(724, 319)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Кредитные программы"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'grdPrograms
        '
        Me.grdPrograms.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdPrograms.Columns.Add(Me.itmTitle)
        Me.grdPrograms.Columns.Add(Me.itmComission)
        Me.grdPrograms.Columns.Add(Me.itmMinPV)
        Me.grdPrograms.Columns.Add(Me.itmMaxSumm)
        Me.grdPrograms.Columns.Add(Me.itmbegin)
        Me.grdPrograms.Columns.Add(Me.itmEnd)
        Me.grdPrograms.Columns.Add(Me.itmPoint)
        Me.grdPrograms.DataRowTemplate = Me.dataRowTemplate1
        Me.grdPrograms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPrograms.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdPrograms.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdPrograms.GridLineColor = System.Drawing.Color.LightGray
        Me.grdPrograms.Location = New System.Drawing.Point(3, 28)
        Me.grdPrograms.Name = "grdPrograms"
        Me.grdPrograms.ReadOnly = True
        Me.grdPrograms.RowSelectorPane.Visible = False
        Me.grdPrograms.Size = New System.Drawing.Size(718, 288)
        Me.grdPrograms.TabIndex = 1
        Me.grdPrograms.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmTitle
        '
        Me.itmTitle.Title = "Наименование программы"
        Me.itmTitle.VisibleIndex = 0
        Me.itmTitle.Width = 198
        Me.itmTitle.Initialize("itmTitle", GetType(String))
        '
        'itmComission
        '
        Me.itmComission.FormatSpecifier = "n"
        Me.itmComission.Title = "Комиссия"
        Me.itmComission.VisibleIndex = 1
        Me.itmComission.Width = 55
        Me.itmComission.Initialize("itmComission", GetType(Double))
        '
        'itmMinPV
        '
        Me.itmMinPV.FormatSpecifier = "n"
        Me.itmMinPV.Title = "Минимальный П/В"
        Me.itmMinPV.VisibleIndex = 2
        Me.itmMinPV.Width = 48
        Me.itmMinPV.Initialize("itmMinPV", GetType(Double))
        '
        'itmMaxSumm
        '
        Me.itmMaxSumm.FormatSpecifier = "n"
        Me.itmMaxSumm.Title = "Макс. сумма"
        Me.itmMaxSumm.VisibleIndex = 3
        Me.itmMaxSumm.Width = 80
        Me.itmMaxSumm.Initialize("itmMaxSumm", GetType(Double))
        '
        'itmbegin
        '
        Me.itmbegin.FormatSpecifier = "d"
        Me.itmbegin.Title = "Начало"
        Me.itmbegin.VisibleIndex = 4
        Me.itmbegin.Width = 90
        Me.itmbegin.Initialize("itmbegin", GetType(Date))
        '
        'itmEnd
        '
        Me.itmEnd.FormatSpecifier = "d"
        Me.itmEnd.Title = "Окончание"
        Me.itmEnd.VisibleIndex = 5
        Me.itmEnd.Width = 92
        Me.itmEnd.Initialize("itmEnd", GetType(Date))
        '
        'itmPoint
        '
        Me.itmPoint.Title = "Применение"
        Me.itmPoint.VisibleIndex = 6
        Me.itmPoint.Initialize("itmPoint", GetType(String))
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
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmTitle")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmComission")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmMinPV")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmMaxSumm")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmbegin")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmEnd")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmPoint")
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
        Me.cellColumnManagerRow1Column1.Initialize("itmTitle")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmComission")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmMinPV")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmMaxSumm")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmbegin")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmEnd")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmPoint")
        '
        'toolPrograms
        '
        Me.toolPrograms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAdd, Me.btnDelete, Me.ToolStripSeparator1})
        Me.toolPrograms.Location = New System.Drawing.Point(3, 3)
        Me.toolPrograms.Name = "toolPrograms"
        Me.toolPrograms.Size = New System.Drawing.Size(718, 25)
        Me.toolPrograms.TabIndex = 0
        Me.toolPrograms.Text = "ToolStrip1"
        '
        'btnAdd
        '
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(79, 22)
        Me.btnAdd.Text = "Добавить"
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "Удалить программу"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tapDiscounts
        '
        Me.tapDiscounts.Controls.Add(Me.disPrimary)
        Me.tapDiscounts.Location = New System.Drawing.Point(4, 22)
        Me.tapDiscounts.Name = "tapDiscounts"
        Me.tapDiscounts.Padding = New System.Windows.Forms.Padding(6)
        Me.tapDiscounts.Size = New System.Drawing.Size(724, 319)
        Me.tapDiscounts.TabIndex = 2
        Me.tapDiscounts.Text = "Скидки"
        Me.tapDiscounts.UseVisualStyleBackColor = True
        '
        'disPrimary
        '
        Me.disPrimary.Contract = Nothing
        Me.disPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.disPrimary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.disPrimary.Location = New System.Drawing.Point(6, 6)
        Me.disPrimary.Name = "disPrimary"
        Me.disPrimary.Size = New System.Drawing.Size(712, 307)
        Me.disPrimary.TabIndex = 0
        '
        'errprov
        '
        Me.errprov.ContainerControl = Me
        '
        'tapDocs
        '
        Me.tapDocs.Controls.Add(Me.CtrlDocumentsMode1)
        Me.tapDocs.Location = New System.Drawing.Point(4, 22)
        Me.tapDocs.Name = "tapDocs"
        Me.tapDocs.Padding = New System.Windows.Forms.Padding(3)
        Me.tapDocs.Size = New System.Drawing.Size(724, 319)
        Me.tapDocs.TabIndex = 3
        Me.tapDocs.Text = "Документы"
        Me.tapDocs.UseVisualStyleBackColor = True
        '
        'CtrlDocumentsMode1
        '
        Me.CtrlDocumentsMode1.Location = New System.Drawing.Point(16, 17)
        Me.CtrlDocumentsMode1.Name = "CtrlDocumentsMode1"
        Me.CtrlDocumentsMode1.Size = New System.Drawing.Size(318, 128)
        Me.CtrlDocumentsMode1.TabIndex = 0
        '
        'frmContractTypeCredit
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(745, 397)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContractTypeCredit"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Договор с банком-кредитором"
        Me.tabPrimary.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.numPayOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.grdPrograms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolPrograms.ResumeLayout(False)
        Me.toolPrograms.PerformLayout()
        Me.tapDiscounts.ResumeLayout(False)
        CType(Me.errprov, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tapDocs.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tabPrimary As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents lnkBank As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkRS As System.Windows.Forms.LinkLabel
    Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtInNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents toolPrograms As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents errprov As System.Windows.Forms.ErrorProvider
    Friend WithEvents grdPrograms As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmTitle As Xceed.Grid.Column
    Friend WithEvents itmComission As Xceed.Grid.Column
    Friend WithEvents itmMinPV As Xceed.Grid.Column
    Friend WithEvents itmMaxSumm As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numPayOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents itmbegin As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmEnd As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tapDiscounts As System.Windows.Forms.TabPage
    Friend WithEvents disPrimary As soldaro.shop.ctrlContractDiscounts
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents itmPoint As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cmbDocsMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lnkScanCopy As System.Windows.Forms.LinkLabel
    Friend WithEvents CtrlContractAttachments1 As soldaro.shop.ctrlContractAttachments
    Friend WithEvents tapDocs As System.Windows.Forms.TabPage
    Friend WithEvents CtrlDocumentsMode1 As soldaro.shop.ctrlDocumentsMode
End Class
