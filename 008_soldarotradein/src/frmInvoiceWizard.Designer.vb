<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvoiceWizard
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
        Me.wizPrimary = New DevExpress.XtraWizard.WizardControl()
        Me.wipVIN = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.txtVIN = New System.Windows.Forms.TextBox()
        Me.lblVINCheck = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.wipModel = New DevExpress.XtraWizard.WizardPage()
        Me.txtEngine = New System.Windows.Forms.TextBox()
        Me.chkNoNum = New System.Windows.Forms.CheckBox()
        Me.txtGosNumber = New DevExpress.XtraEditors.TextEdit()
        Me.lblNumberValidate = New System.Windows.Forms.Label()
        Me.numRun = New System.Windows.Forms.NumericUpDown()
        Me.calPTSDate = New System.Windows.Forms.DateTimePicker()
        Me.txtPTS = New System.Windows.Forms.TextBox()
        Me.txtColor = New System.Windows.Forms.TextBox()
        Me.txtDocName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.numYear = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ctrlModel = New soldaro.pos.ModelSelect()
        Me.wipComplete = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.grdContracts = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmGetter = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.wipSeller = New DevExpress.XtraWizard.WizardPage()
        Me.CtrlClientSelect1 = New soldaro.autoservice.ctrlClientSelect()
        Me.wipPays = New DevExpress.XtraWizard.WizardPage()
        Me.chkNoPay = New System.Windows.Forms.CheckBox()
        Me.numLost = New System.Windows.Forms.NumericUpDown()
        Me.numSalePrice = New System.Windows.Forms.NumericUpDown()
        Me.cmbManager = New System.Windows.Forms.ComboBox()
        Me.lblDiff = New System.Windows.Forms.Label()
        Me.numDoplata = New System.Windows.Forms.NumericUpDown()
        Me.numZalog = New System.Windows.Forms.NumericUpDown()
        Me.chkZalog = New System.Windows.Forms.CheckBox()
        Me.rbtM3 = New System.Windows.Forms.RadioButton()
        Me.rbtM4 = New System.Windows.Forms.RadioButton()
        Me.rbtM2 = New System.Windows.Forms.RadioButton()
        Me.rbtM1 = New System.Windows.Forms.RadioButton()
        Me.numSum = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.calBuy = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.components = New System.ComponentModel.Container()
        Me.tips = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizPrimary.SuspendLayout()
        Me.wipVIN.SuspendLayout()
        Me.wipModel.SuspendLayout()
        CType(Me.txtGosNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wipComplete.SuspendLayout()
        CType(Me.grdContracts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wipSeller.SuspendLayout()
        Me.wipPays.SuspendLayout()
        CType(Me.numLost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSalePrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDoplata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numZalog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'wizPrimary
        '
        Me.wizPrimary.Controls.Add(Me.wipVIN)
        Me.wizPrimary.Controls.Add(Me.wipModel)
        Me.wizPrimary.Controls.Add(Me.wipComplete)
        Me.wizPrimary.Controls.Add(Me.wipSeller)
        Me.wizPrimary.Controls.Add(Me.wipPays)
        Me.wizPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizPrimary.Location = New System.Drawing.Point(0, 0)
        Me.wizPrimary.Name = "wizPrimary"
        Me.wizPrimary.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipVIN, Me.wipModel, Me.wipSeller, Me.wipPays, Me.wipComplete})
        Me.wizPrimary.Size = New System.Drawing.Size(713, 544)
        Me.wizPrimary.Text = "Приемка автомобиля"
        Me.wizPrimary.UseAcceptButton = False
        Me.wizPrimary.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipVIN
        '
        Me.wipVIN.Controls.Add(Me.txtVIN)
        Me.wipVIN.Controls.Add(Me.lblVINCheck)
        Me.wipVIN.Controls.Add(Me.Label4)
        Me.wipVIN.Name = "wipVIN"
        Me.wipVIN.Size = New System.Drawing.Size(653, 377)
        Me.wipVIN.Text = "Укажите VIN принимаемого автомобиля"
        '
        'txtVIN
        '
        Me.txtVIN.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtVIN.Font = New System.Drawing.Font("Consolas", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtVIN.Location = New System.Drawing.Point(220, 166)
        Me.txtVIN.MaxLength = 17
        Me.txtVIN.Name = "txtVIN"
        Me.txtVIN.Size = New System.Drawing.Size(180, 30)
        Me.txtVIN.TabIndex = 8
        '
        'lblVINCheck
        '
        Me.lblVINCheck.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblVINCheck.AutoSize = True
        Me.lblVINCheck.ForeColor = System.Drawing.Color.Gray
        Me.lblVINCheck.Location = New System.Drawing.Point(414, 174)
        Me.lblVINCheck.Name = "lblVINCheck"
        Me.lblVINCheck.Size = New System.Drawing.Size(13, 13)
        Me.lblVINCheck.TabIndex = 10
        Me.lblVINCheck.Text = "0"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(148, 172)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "VIN/FRAME:"
        '
        'wipModel
        '
        Me.wipModel.Controls.Add(Me.txtEngine)
        Me.wipModel.Controls.Add(Me.chkNoNum)
        Me.wipModel.Controls.Add(Me.txtGosNumber)
        Me.wipModel.Controls.Add(Me.lblNumberValidate)
        Me.wipModel.Controls.Add(Me.numRun)
        Me.wipModel.Controls.Add(Me.calPTSDate)
        Me.wipModel.Controls.Add(Me.txtPTS)
        Me.wipModel.Controls.Add(Me.txtColor)
        Me.wipModel.Controls.Add(Me.txtDocName)
        Me.wipModel.Controls.Add(Me.numYear)
        Me.wipModel.Controls.Add(Me.Label17)
        Me.wipModel.Controls.Add(Me.Label18)
        Me.wipModel.Controls.Add(Me.Label16)
        Me.wipModel.Controls.Add(Me.Label19)
        Me.wipModel.Controls.Add(Me.Label9)
        Me.wipModel.Controls.Add(Me.Label5)
        Me.wipModel.Controls.Add(Me.Label10)
        Me.wipModel.Controls.Add(Me.Label12)
        Me.wipModel.Controls.Add(Me.Label11)
        Me.wipModel.Controls.Add(Me.Label3)
        Me.wipModel.Controls.Add(Me.ctrlModel)
        Me.wipModel.Name = "wipModel"
        Me.wipModel.Size = New System.Drawing.Size(653, 377)
        Me.wipModel.Text = "Основные сведения"
        '
        'txtEngine
        '
        Me.txtEngine.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEngine.Location = New System.Drawing.Point(111, 234)
        Me.txtEngine.MaxLength = 20
        Me.txtEngine.Name = "txtEngine"
        Me.txtEngine.Size = New System.Drawing.Size(120, 21)
        Me.txtEngine.TabIndex = 24
        '
        'chkNoNum
        '
        Me.chkNoNum.AutoSize = True
        Me.chkNoNum.Location = New System.Drawing.Point(111, 318)
        Me.chkNoNum.Name = "chkNoNum"
        Me.chkNoNum.Size = New System.Drawing.Size(145, 17)
        Me.chkNoNum.TabIndex = 23
        Me.chkNoNum.Text = "Отсутствует гос.номер"
        Me.chkNoNum.UseVisualStyleBackColor = True
        '
        'txtGosNumber
        '
        Me.txtGosNumber.Location = New System.Drawing.Point(111, 292)
        Me.txtGosNumber.Name = "txtGosNumber"
        Me.txtGosNumber.Size = New System.Drawing.Size(120, 20)
        Me.txtGosNumber.TabIndex = 21
        '
        'lblNumberValidate
        '
        Me.lblNumberValidate.AutoSize = True
        Me.lblNumberValidate.Location = New System.Drawing.Point(237, 295)
        Me.lblNumberValidate.Name = "lblNumberValidate"
        Me.lblNumberValidate.Size = New System.Drawing.Size(19, 13)
        Me.lblNumberValidate.TabIndex = 22
        Me.lblNumberValidate.Text = "..."
        '
        'numRun
        '
        Me.numRun.Location = New System.Drawing.Point(111, 262)
        Me.numRun.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.numRun.Name = "numRun"
        Me.numRun.Size = New System.Drawing.Size(120, 21)
        Me.numRun.TabIndex = 20
        '
        'calPTSDate
        '
        Me.calPTSDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calPTSDate.Location = New System.Drawing.Point(287, 104)
        Me.calPTSDate.Name = "calPTSDate"
        Me.calPTSDate.Size = New System.Drawing.Size(101, 21)
        Me.calPTSDate.TabIndex = 19
        '
        'txtPTS
        '
        Me.txtPTS.Location = New System.Drawing.Point(111, 104)
        Me.txtPTS.MaxLength = 50
        Me.txtPTS.Name = "txtPTS"
        Me.txtPTS.Size = New System.Drawing.Size(145, 21)
        Me.txtPTS.TabIndex = 18
        '
        'txtColor
        '
        Me.txtColor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtColor.Location = New System.Drawing.Point(111, 207)
        Me.txtColor.MaxLength = 100
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(486, 21)
        Me.txtColor.TabIndex = 17
        '
        'txtDocName
        '
        Me.txtDocName.Location = New System.Drawing.Point(111, 131)
        Me.txtDocName.Name = "txtDocName"
        Me.txtDocName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.txtDocName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDocName.Properties.MaxLength = 150
        Me.txtDocName.Size = New System.Drawing.Size(486, 20)
        Me.txtDocName.TabIndex = 8
        '
        'numYear
        '
        Me.numYear.Location = New System.Drawing.Point(111, 180)
        Me.numYear.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.numYear.Name = "numYear"
        Me.numYear.Size = New System.Drawing.Size(64, 21)
        Me.numYear.TabIndex = 9
        Me.numYear.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(233, 264)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(23, 13)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "км."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(40, 295)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(65, 13)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "Гос. номер:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(58, 264)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 13)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "Пробег:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(7, 237)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(99, 13)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "Номер двигателя:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(68, 210)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Цвет:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(30, 182)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Год выпуска:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(108, 155)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(174, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "По данным ПТС или техпаспорта"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(262, 107)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(19, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "от"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(74, 107)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 13)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "ПТС:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "По документам:"
        '
        'ctrlModel
        '
        Me.ctrlModel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ctrlModel.Location = New System.Drawing.Point(16, 13)
        Me.ctrlModel.Name = "ctrlModel"
        Me.ctrlModel.Size = New System.Drawing.Size(583, 85)
        Me.ctrlModel.TabIndex = 1
        '
        'wipComplete
        '
        Me.wipComplete.Controls.Add(Me.grdContracts)
        Me.wipComplete.Name = "wipComplete"
        Me.wipComplete.Size = New System.Drawing.Size(653, 377)
        Me.wipComplete.Text = "Договор для зачета стоимости"
        '
        'grdContracts
        '
        Me.grdContracts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdContracts.Columns.Add(Me.itmID)
        Me.grdContracts.Columns.Add(Me.itmDate)
        Me.grdContracts.Columns.Add(Me.itmGetter)
        Me.grdContracts.Columns.Add(Me.itmName)
        Me.grdContracts.DataRowTemplate = Me.dataRowTemplate1
        Me.grdContracts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdContracts.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdContracts.GridLineColor = System.Drawing.Color.LightGray
        Me.grdContracts.Location = New System.Drawing.Point(0, 0)
        Me.grdContracts.Name = "grdContracts"
        Me.grdContracts.ReadOnly = True
        Me.grdContracts.RowSelectorPane.Visible = False
        Me.grdContracts.Size = New System.Drawing.Size(653, 377)
        Me.grdContracts.TabIndex = 0
        Me.grdContracts.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.Title = "Рег. №"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 50
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "d"
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 1
        Me.itmDate.Width = 84
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmGetter
        '
        Me.itmGetter.Title = "Покупатель"
        Me.itmGetter.VisibleIndex = 3
        Me.itmGetter.Width = 205
        Me.itmGetter.Initialize("itmGetter", GetType(String))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 2
        Me.itmName.Width = 211
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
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
        Me.celldataRowTemplate1Column12.Initialize("itmGetter")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmName")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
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
        Me.cellColumnManagerRow1Column12.Initialize("itmGetter")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmName")
        '
        'wipSeller
        '
        Me.wipSeller.Controls.Add(Me.CtrlClientSelect1)
        Me.wipSeller.Name = "wipSeller"
        Me.wipSeller.Size = New System.Drawing.Size(653, 377)
        Me.wipSeller.Text = "Продавец"
        '
        'CtrlClientSelect1
        '
        Me.CtrlClientSelect1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlClientSelect1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlClientSelect1.Name = "CtrlClientSelect1"
        Me.CtrlClientSelect1.Size = New System.Drawing.Size(653, 377)
        Me.CtrlClientSelect1.TabIndex = 0
        '
        'wipPays
        '
        Me.wipPays.Controls.Add(Me.chkNoPay)
        Me.wipPays.Controls.Add(Me.numLost)
        Me.wipPays.Controls.Add(Me.numSalePrice)
        Me.wipPays.Controls.Add(Me.cmbManager)
        Me.wipPays.Controls.Add(Me.lblDiff)
        Me.wipPays.Controls.Add(Me.numDoplata)
        Me.wipPays.Controls.Add(Me.numZalog)
        Me.wipPays.Controls.Add(Me.chkZalog)
        Me.wipPays.Controls.Add(Me.rbtM3)
        Me.wipPays.Controls.Add(Me.rbtM4)
        Me.wipPays.Controls.Add(Me.rbtM2)
        Me.wipPays.Controls.Add(Me.rbtM1)
        Me.wipPays.Controls.Add(Me.numSum)
        Me.wipPays.Controls.Add(Me.Label1)
        Me.wipPays.Controls.Add(Me.calBuy)
        Me.wipPays.Controls.Add(Me.Label13)
        Me.wipPays.Controls.Add(Me.Label2)
        Me.wipPays.Controls.Add(Me.Label8)
        Me.wipPays.Controls.Add(Me.Label15)
        Me.wipPays.Controls.Add(Me.Label14)
        Me.wipPays.Controls.Add(Me.Label7)
        Me.wipPays.Controls.Add(Me.Label6)
        Me.wipPays.Name = "wipPays"
        Me.wipPays.Size = New System.Drawing.Size(653, 377)
        Me.wipPays.Text = "Параметры сделки"
        '
        'chkNoPay
        '
        Me.chkNoPay.AutoSize = True
        Me.chkNoPay.Location = New System.Drawing.Point(273, 62)
        Me.chkNoPay.Name = "chkNoPay"
        Me.chkNoPay.Size = New System.Drawing.Size(268, 17)
        Me.chkNoPay.TabIndex = 16
        Me.chkNoPay.Text = "Без оплаты клиенту (сумма только в договоре)"
        Me.chkNoPay.UseVisualStyleBackColor = True
        '
        'numLost
        '
        Me.numLost.DecimalPlaces = 2
        Me.numLost.Location = New System.Drawing.Point(160, 305)
        Me.numLost.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.numLost.Name = "numLost"
        Me.numLost.Size = New System.Drawing.Size(104, 21)
        Me.numLost.TabIndex = 15
        Me.numLost.ThousandsSeparator = True
        Me.tips.SetToolTip(Me.numLost, "Прямые убытки связанные с выкупом автомобиля клиента. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Например, акция " &
        "автопроизводителя")
        '
        'numSalePrice
        '
        Me.numSalePrice.DecimalPlaces = 2
        Me.numSalePrice.Location = New System.Drawing.Point(160, 332)
        Me.numSalePrice.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.numSalePrice.Name = "numSalePrice"
        Me.numSalePrice.Size = New System.Drawing.Size(104, 21)
        Me.numSalePrice.TabIndex = 15
        Me.numSalePrice.ThousandsSeparator = True
        '
        'cmbManager
        '
        Me.cmbManager.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbManager.FormattingEnabled = True
        Me.cmbManager.Location = New System.Drawing.Point(160, 90)
        Me.cmbManager.Name = "cmbManager"
        Me.cmbManager.Size = New System.Drawing.Size(409, 21)
        Me.cmbManager.TabIndex = 14
        '
        'lblDiff
        '
        Me.lblDiff.AutoSize = True
        Me.lblDiff.Location = New System.Drawing.Point(270, 35)
        Me.lblDiff.Name = "lblDiff"
        Me.lblDiff.Size = New System.Drawing.Size(24, 13)
        Me.lblDiff.TabIndex = 13
        Me.lblDiff.Text = "н/д"
        '
        'numDoplata
        '
        Me.numDoplata.DecimalPlaces = 2
        Me.numDoplata.Enabled = False
        Me.numDoplata.Location = New System.Drawing.Point(294, 201)
        Me.numDoplata.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.numDoplata.Name = "numDoplata"
        Me.numDoplata.Size = New System.Drawing.Size(104, 21)
        Me.numDoplata.TabIndex = 12
        Me.numDoplata.ThousandsSeparator = True
        '
        'numZalog
        '
        Me.numZalog.DecimalPlaces = 2
        Me.numZalog.Enabled = False
        Me.numZalog.Location = New System.Drawing.Point(160, 278)
        Me.numZalog.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.numZalog.Name = "numZalog"
        Me.numZalog.Size = New System.Drawing.Size(104, 21)
        Me.numZalog.TabIndex = 12
        Me.numZalog.ThousandsSeparator = True
        '
        'chkZalog
        '
        Me.chkZalog.AutoSize = True
        Me.chkZalog.Location = New System.Drawing.Point(160, 257)
        Me.chkZalog.Name = "chkZalog"
        Me.chkZalog.Size = New System.Drawing.Size(144, 17)
        Me.chkZalog.TabIndex = 11
        Me.chkZalog.Text = "Залоговый автомобиль"
        Me.chkZalog.UseVisualStyleBackColor = True
        '
        'rbtM3
        '
        Me.rbtM3.AutoSize = True
        Me.rbtM3.Location = New System.Drawing.Point(160, 179)
        Me.rbtM3.Name = "rbtM3"
        Me.rbtM3.Size = New System.Drawing.Size(303, 17)
        Me.rbtM3.TabIndex = 10
        Me.rbtM3.TabStop = True
        Me.rbtM3.Text = "Зачет в счет стоимости автомобиля с нашей доплатой"
        Me.rbtM3.UseVisualStyleBackColor = True
        '
        'rbtM4
        '
        Me.rbtM4.AutoSize = True
        Me.rbtM4.Location = New System.Drawing.Point(160, 225)
        Me.rbtM4.Name = "rbtM4"
        Me.rbtM4.Size = New System.Drawing.Size(120, 17)
        Me.rbtM4.TabIndex = 9
        Me.rbtM4.TabStop = True
        Me.rbtM4.Text = "Выкуп автомобиля"
        Me.rbtM4.UseVisualStyleBackColor = True
        '
        'rbtM2
        '
        Me.rbtM2.AutoSize = True
        Me.rbtM2.Location = New System.Drawing.Point(160, 155)
        Me.rbtM2.Name = "rbtM2"
        Me.rbtM2.Size = New System.Drawing.Size(358, 17)
        Me.rbtM2.TabIndex = 8
        Me.rbtM2.TabStop = True
        Me.rbtM2.Text = "Зачет в счет стоимости нового автомобиля с доплатой кредитом"
        Me.rbtM2.UseVisualStyleBackColor = True
        '
        'rbtM1
        '
        Me.rbtM1.AutoSize = True
        Me.rbtM1.Location = New System.Drawing.Point(160, 133)
        Me.rbtM1.Name = "rbtM1"
        Me.rbtM1.Size = New System.Drawing.Size(409, 17)
        Me.rbtM1.TabIndex = 8
        Me.rbtM1.TabStop = True
        Me.rbtM1.Text = "Зачет в счет стоимости нового автомобиля с доплатой наличным расчетом"
        Me.rbtM1.UseVisualStyleBackColor = True
        '
        'numSum
        '
        Me.numSum.DecimalPlaces = 2
        Me.numSum.Location = New System.Drawing.Point(160, 60)
        Me.numSum.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.numSum.Name = "numSum"
        Me.numSum.Size = New System.Drawing.Size(104, 21)
        Me.numSum.TabIndex = 7
        Me.numSum.ThousandsSeparator = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(34, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 29)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Дата начала покупки текущим владельцем:"
        '
        'calBuy
        '
        Me.calBuy.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBuy.Location = New System.Drawing.Point(160, 31)
        Me.calBuy.Name = "calBuy"
        Me.calBuy.Size = New System.Drawing.Size(104, 21)
        Me.calBuy.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(105, 93)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Оценил:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(71, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Сумма выкупа:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(198, 204)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Сумма доплаты:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(24, 308)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(130, 13)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Прямые убытки сделки:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(63, 334)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(91, 13)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Розничная цена:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(39, 280)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(115, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Сумма обязательств:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(62, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Вариант сделки:"
        '
        'frmInvoiceWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(713, 544)
        Me.ControlBox = False
        Me.Controls.Add(Me.wizPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInvoiceWizard"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Приемка автомобиля Trade-In"
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizPrimary.ResumeLayout(False)
        Me.wipVIN.ResumeLayout(False)
        Me.wipVIN.PerformLayout()
        Me.wipModel.ResumeLayout(False)
        Me.wipModel.PerformLayout()
        CType(Me.txtGosNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wipComplete.ResumeLayout(False)
        CType(Me.grdContracts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wipSeller.ResumeLayout(False)
        Me.wipPays.ResumeLayout(False)
        Me.wipPays.PerformLayout()
        CType(Me.numLost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSalePrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDoplata, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numZalog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wizPrimary As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipVIN As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents wipModel As DevExpress.XtraWizard.WizardPage
    Friend WithEvents wipComplete As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents txtVIN As System.Windows.Forms.TextBox
    Friend WithEvents lblVINCheck As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents wipSeller As DevExpress.XtraWizard.WizardPage
    Friend WithEvents txtDocName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents numYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ctrlModel As soldaro.pos.ModelSelect
    Friend WithEvents CtrlClientSelect1 As soldaro.autoservice.ctrlClientSelect
    Friend WithEvents wipPays As DevExpress.XtraWizard.WizardPage
    Friend WithEvents numDoplata As System.Windows.Forms.NumericUpDown
    Friend WithEvents numZalog As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkZalog As System.Windows.Forms.CheckBox
    Friend WithEvents rbtM3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtM4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtM1 As System.Windows.Forms.RadioButton
    Friend WithEvents numSum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents calBuy As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rbtM2 As System.Windows.Forms.RadioButton
    Friend WithEvents lblDiff As System.Windows.Forms.Label
    Friend WithEvents txtColor As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents calPTSDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtPTS As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbManager As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents grdContracts As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents itmGetter As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents numSalePrice As NumericUpDown
    Friend WithEvents Label14 As Label
    Friend WithEvents numLost As NumericUpDown
    Friend WithEvents Label15 As Label
    Friend WithEvents tips As ToolTip
    Friend WithEvents numRun As NumericUpDown
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents txtGosNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNumberValidate As Label
    Friend WithEvents chkNoNum As CheckBox
    Friend WithEvents txtEngine As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents chkNoPay As CheckBox
End Class
