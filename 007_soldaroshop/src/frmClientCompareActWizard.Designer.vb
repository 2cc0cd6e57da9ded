<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientCompareActWizard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientCompareActWizard))
        Me.wizPrimary = New DevExpress.XtraWizard.WizardControl()
        Me.wipClient = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmINN = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
        Me.itmKPP = New Xceed.Grid.Column()
        Me.itmPhone = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.toolClientSearch = New System.Windows.Forms.ToolStrip()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSearch = New System.Windows.Forms.ToolStripButton()
        Me.wipContract = New DevExpress.XtraWizard.WizardPage()
        Me.grdContracts = New Xceed.Grid.GridControl()
        Me.contID = New Xceed.Grid.Column()
        Me.contType = New Xceed.Grid.Column()
        Me.contTitle = New Xceed.Grid.Column()
        Me.conGet = New Xceed.Grid.Column()
        Me.contInNumber = New Xceed.Grid.Column()
        Me.contLastComp = New Xceed.Grid.Column()
        Me.contCheck = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column19 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column14 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column19 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.CompletionWizardPage1 = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.wipFirm = New DevExpress.XtraWizard.WizardPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbFirm = New System.Windows.Forms.ComboBox()
        Me.wipPeriod = New DevExpress.XtraWizard.WizardPage()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.chkExternal = New System.Windows.Forms.CheckBox()
        Me.txtInNumber = New System.Windows.Forms.TextBox()
        Me.calDate = New System.Windows.Forms.DateTimePicker()
        Me.calEnd = New System.Windows.Forms.DateTimePicker()
        Me.lblBegin = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizPrimary.SuspendLayout()
        Me.wipClient.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolClientSearch.SuspendLayout()
        Me.wipContract.SuspendLayout()
        CType(Me.grdContracts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wipFirm.SuspendLayout()
        Me.wipPeriod.SuspendLayout()
        Me.SuspendLayout()
        '
        'wizPrimary
        '
        Me.wizPrimary.Controls.Add(Me.wipClient)
        Me.wizPrimary.Controls.Add(Me.wipContract)
        Me.wizPrimary.Controls.Add(Me.CompletionWizardPage1)
        Me.wizPrimary.Controls.Add(Me.wipFirm)
        Me.wizPrimary.Controls.Add(Me.wipPeriod)
        Me.wizPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizPrimary.Location = New System.Drawing.Point(0, 0)
        Me.wizPrimary.Name = "wizPrimary"
        Me.wizPrimary.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipClient, Me.wipFirm, Me.wipContract, Me.wipPeriod, Me.CompletionWizardPage1})
        Me.wizPrimary.PreviousButtonCausesValidation = True
        Me.wizPrimary.Size = New System.Drawing.Size(912, 619)
        Me.wizPrimary.Text = "Формирование акта сверки"
        Me.wizPrimary.UseAcceptButton = False
        Me.wizPrimary.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipClient
        '
        Me.wipClient.Controls.Add(Me.grdItems)
        Me.wipClient.Controls.Add(Me.toolClientSearch)
        Me.wipClient.Name = "wipClient"
        Me.wipClient.Size = New System.Drawing.Size(852, 451)
        Me.wipClient.Text = "Контрагент"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmINN)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmKPP)
        Me.grdItems.Columns.Add(Me.itmPhone)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(0, 25)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.grdItems.Size = New System.Drawing.Size(852, 426)
        Me.grdItems.TabIndex = 3
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmName
        '
        Me.itmName.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 0
        Me.itmName.Width = 367
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmINN
        '
        Me.itmINN.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmINN.Title = "ИНН"
        Me.itmINN.VisibleIndex = 2
        Me.itmINN.Width = 99
        Me.itmINN.Initialize("itmINN", GetType(String))
        '
        'itmType
        '
        Me.itmType.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmType.Title = "Тип"
        Me.itmType.VisibleIndex = 4
        Me.itmType.Width = 124
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmKPP
        '
        Me.itmKPP.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmKPP.Title = "КПП"
        Me.itmKPP.VisibleIndex = 3
        Me.itmKPP.Initialize("itmKPP", GetType(String))
        '
        'itmPhone
        '
        Me.itmPhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmPhone.Title = "Телефон"
        Me.itmPhone.VisibleIndex = 1
        Me.itmPhone.Width = 127
        Me.itmPhone.Initialize("itmPhone", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.AutoHeightMode = Xceed.Grid.AutoHeightMode.VisibleCells
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmName")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmINN")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.WordWrap = False
        Me.celldataRowTemplate1Column12.Initialize("itmType")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmKPP")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmPhone")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column17)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmName")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmINN")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmType")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmKPP")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmPhone")
        '
        'toolClientSearch
        '
        Me.toolClientSearch.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtSearch, Me.btnSearch})
        Me.toolClientSearch.Location = New System.Drawing.Point(0, 0)
        Me.toolClientSearch.Name = "toolClientSearch"
        Me.toolClientSearch.Size = New System.Drawing.Size(852, 25)
        Me.toolClientSearch.TabIndex = 2
        Me.toolClientSearch.Text = "ToolStrip1"
        '
        'txtSearch
        '
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(200, 25)
        '
        'btnSearch
        '
        Me.btnSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(23, 22)
        Me.btnSearch.Text = "Поиск"
        '
        'wipContract
        '
        Me.wipContract.Controls.Add(Me.grdContracts)
        Me.wipContract.Name = "wipContract"
        Me.wipContract.Size = New System.Drawing.Size(852, 451)
        Me.wipContract.Text = "Укажите договор"
        '
        'grdContracts
        '
        Me.grdContracts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdContracts.Columns.Add(Me.contID)
        Me.grdContracts.Columns.Add(Me.contType)
        Me.grdContracts.Columns.Add(Me.contTitle)
        Me.grdContracts.Columns.Add(Me.conGet)
        Me.grdContracts.Columns.Add(Me.contInNumber)
        Me.grdContracts.Columns.Add(Me.contLastComp)
        Me.grdContracts.Columns.Add(Me.contCheck)
        Me.grdContracts.DataRowTemplate = Me.dataRowTemplate2
        Me.grdContracts.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdContracts.GridLineColor = System.Drawing.Color.LightGray
        Me.grdContracts.HideSelection = True
        Me.grdContracts.Location = New System.Drawing.Point(16, 18)
        Me.grdContracts.Name = "grdContracts"
        Me.grdContracts.ReadOnly = True
        Me.grdContracts.RowSelectorPane.Visible = False
        Me.grdContracts.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.grdContracts.Size = New System.Drawing.Size(821, 424)
        Me.grdContracts.TabIndex = 2
        Me.grdContracts.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'contID
        '
        Me.contID.Title = "Номер"
        Me.contID.VisibleIndex = 1
        Me.contID.Width = 59
        Me.contID.Initialize("contID", GetType(Integer))
        '
        'contType
        '
        Me.contType.Title = "Вид договора"
        Me.contType.VisibleIndex = 3
        Me.contType.Width = 103
        Me.contType.Initialize("contType", GetType(String))
        '
        'contTitle
        '
        Me.contTitle.Title = "Наименование"
        Me.contTitle.VisibleIndex = 6
        Me.contTitle.Width = 190
        Me.contTitle.Initialize("contTitle", GetType(String))
        '
        'conGet
        '
        Me.conGet.Title = "Грузополучатель/заказчик"
        Me.conGet.VisibleIndex = 4
        Me.conGet.Width = 205
        Me.conGet.Initialize("conGet", GetType(String))
        '
        'contInNumber
        '
        Me.contInNumber.Title = "Вх. номер"
        Me.contInNumber.VisibleIndex = 2
        Me.contInNumber.Initialize("contInNumber", GetType(String))
        '
        'contLastComp
        '
        Me.contLastComp.Title = "Посл. сверка"
        Me.contLastComp.VisibleIndex = 5
        Me.contLastComp.Width = 81
        Me.contLastComp.Initialize("contLastComp", GetType(System.DateTime))
        '
        'contCheck
        '
        Me.contCheck.Title = "Выбор"
        Me.contCheck.VisibleIndex = 0
        Me.contCheck.Width = 45
        Me.contCheck.Initialize("contCheck", GetType(Boolean))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column13)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column17)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column19)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column14)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("contID")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("contType")
        '
        'celldataRowTemplate2Column17
        '
        Me.celldataRowTemplate2Column17.Initialize("contTitle")
        '
        'celldataRowTemplate2Column19
        '
        Me.celldataRowTemplate2Column19.Initialize("conGet")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("contInNumber")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("contLastComp")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Initialize("contCheck")
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column13)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column17)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column19)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column12)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column14)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("contID")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("contType")
        '
        'cellColumnManagerRow2Column17
        '
        Me.cellColumnManagerRow2Column17.Initialize("contTitle")
        '
        'cellColumnManagerRow2Column19
        '
        Me.cellColumnManagerRow2Column19.Initialize("conGet")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("contInNumber")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("contLastComp")
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("contCheck")
        '
        'CompletionWizardPage1
        '
        Me.CompletionWizardPage1.Name = "CompletionWizardPage1"
        Me.CompletionWizardPage1.Size = New System.Drawing.Size(852, 451)
        '
        'wipFirm
        '
        Me.wipFirm.Controls.Add(Me.Label1)
        Me.wipFirm.Controls.Add(Me.cmbFirm)
        Me.wipFirm.Name = "wipFirm"
        Me.wipFirm.Size = New System.Drawing.Size(852, 451)
        Me.wipFirm.Text = "Укажите предприятие"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(217, 196)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Предприятие:"
        '
        'cmbFirm
        '
        Me.cmbFirm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFirm.FormattingEnabled = True
        Me.cmbFirm.Location = New System.Drawing.Point(302, 193)
        Me.cmbFirm.Name = "cmbFirm"
        Me.cmbFirm.Size = New System.Drawing.Size(269, 21)
        Me.cmbFirm.TabIndex = 0
        '
        'wipPeriod
        '
        Me.wipPeriod.Controls.Add(Me.txtComment)
        Me.wipPeriod.Controls.Add(Me.chkExternal)
        Me.wipPeriod.Controls.Add(Me.txtInNumber)
        Me.wipPeriod.Controls.Add(Me.calDate)
        Me.wipPeriod.Controls.Add(Me.calEnd)
        Me.wipPeriod.Controls.Add(Me.lblBegin)
        Me.wipPeriod.Controls.Add(Me.Label5)
        Me.wipPeriod.Controls.Add(Me.Label6)
        Me.wipPeriod.Controls.Add(Me.Label3)
        Me.wipPeriod.Controls.Add(Me.Label4)
        Me.wipPeriod.Controls.Add(Me.Label2)
        Me.wipPeriod.Name = "wipPeriod"
        Me.wipPeriod.Size = New System.Drawing.Size(852, 451)
        Me.wipPeriod.Text = "Период сверки"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(334, 305)
        Me.txtComment.MaxLength = 100
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(281, 21)
        Me.txtComment.TabIndex = 5
        '
        'chkExternal
        '
        Me.chkExternal.AutoSize = True
        Me.chkExternal.Location = New System.Drawing.Point(334, 145)
        Me.chkExternal.Name = "chkExternal"
        Me.chkExternal.Size = New System.Drawing.Size(137, 17)
        Me.chkExternal.TabIndex = 4
        Me.chkExternal.Text = "Входящий акт сверки"
        Me.chkExternal.UseVisualStyleBackColor = True
        '
        'txtInNumber
        '
        Me.txtInNumber.Enabled = False
        Me.txtInNumber.Location = New System.Drawing.Point(334, 196)
        Me.txtInNumber.MaxLength = 30
        Me.txtInNumber.Name = "txtInNumber"
        Me.txtInNumber.Size = New System.Drawing.Size(105, 21)
        Me.txtInNumber.TabIndex = 3
        '
        'calDate
        '
        Me.calDate.Enabled = False
        Me.calDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calDate.Location = New System.Drawing.Point(334, 170)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New System.Drawing.Size(105, 21)
        Me.calDate.TabIndex = 2
        '
        'calEnd
        '
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(334, 268)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.Size = New System.Drawing.Size(105, 21)
        Me.calEnd.TabIndex = 2
        '
        'lblBegin
        '
        Me.lblBegin.AutoSize = True
        Me.lblBegin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblBegin.Location = New System.Drawing.Point(333, 245)
        Me.lblBegin.Name = "lblBegin"
        Me.lblBegin.Size = New System.Drawing.Size(44, 13)
        Me.lblBegin.TabIndex = 1
        Me.lblBegin.Text = "Label3"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(232, 199)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Входящий номер:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(250, 308)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Комментарий:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(234, 271)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Дата окончания:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(291, 173)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Дата:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(214, 245)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Дата начала сверки:"
        '
        'frmClientCompareActWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(912, 619)
        Me.ControlBox = False
        Me.Controls.Add(Me.wizPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClientCompareActWizard"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Формирование акта сверки"
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizPrimary.ResumeLayout(False)
        Me.wipClient.ResumeLayout(False)
        Me.wipClient.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolClientSearch.ResumeLayout(False)
        Me.toolClientSearch.PerformLayout()
        Me.wipContract.ResumeLayout(False)
        CType(Me.grdContracts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wipFirm.ResumeLayout(False)
        Me.wipFirm.PerformLayout()
        Me.wipPeriod.ResumeLayout(False)
        Me.wipPeriod.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents wizPrimary As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipClient As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents wipContract As DevExpress.XtraWizard.WizardPage
    Friend WithEvents CompletionWizardPage1 As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmINN As Xceed.Grid.Column
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents itmKPP As Xceed.Grid.Column
    Friend WithEvents itmPhone As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents toolClientSearch As System.Windows.Forms.ToolStrip
    Friend WithEvents txtSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdContracts As Xceed.Grid.GridControl
    Friend WithEvents contID As Xceed.Grid.Column
    Friend WithEvents contType As Xceed.Grid.Column
    Friend WithEvents contTitle As Xceed.Grid.Column
    Friend WithEvents conGet As Xceed.Grid.Column
    Friend WithEvents contInNumber As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column17 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column19 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents wipFirm As DevExpress.XtraWizard.WizardPage
    Friend WithEvents contLastComp As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbFirm As System.Windows.Forms.ComboBox
    Friend WithEvents wipPeriod As DevExpress.XtraWizard.WizardPage
    Friend WithEvents contCheck As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblBegin As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkExternal As System.Windows.Forms.CheckBox
    Friend WithEvents txtInNumber As System.Windows.Forms.TextBox
    Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
