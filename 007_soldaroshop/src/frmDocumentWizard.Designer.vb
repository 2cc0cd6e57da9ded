<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentWizard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocumentWizard))
        Me.wizPrimary = New DevExpress.XtraWizard.WizardControl()
        Me.wipClients = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.grdClients = New Xceed.Grid.GridControl()
        Me.clName = New Xceed.Grid.Column()
        Me.clINN = New Xceed.Grid.Column()
        Me.clKPP = New Xceed.Grid.Column()
        Me.clType = New Xceed.Grid.Column()
        Me.clPhone = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.toolClients = New System.Windows.Forms.ToolStrip()
        Me.txtClientSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSearch = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.wipContracts = New DevExpress.XtraWizard.WizardPage()
        Me.grdContracts = New Xceed.Grid.GridControl()
        Me.contID = New Xceed.Grid.Column()
        Me.contDate = New Xceed.Grid.Column()
        Me.contTitle = New Xceed.Grid.Column()
        Me.contType = New Xceed.Grid.Column()
        Me.contOrg = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column14 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.wipReady = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.chkAutoAccpet = New System.Windows.Forms.CheckBox()
        Me.wipRealisations = New DevExpress.XtraWizard.WizardPage()
        Me.lnkInverse = New System.Windows.Forms.LinkLabel()
        Me.chkNonCompleted = New System.Windows.Forms.CheckBox()
        Me.chkNotAccepted = New System.Windows.Forms.CheckBox()
        Me.grdRealisations = New Xceed.Grid.GridControl()
        Me.ordID = New Xceed.Grid.Column()
        Me.ordDate = New Xceed.Grid.Column()
        Me.ordCompleted = New Xceed.Grid.Column()
        Me.ordSumm = New Xceed.Grid.Column()
        Me.ordCheck = New Xceed.Grid.Column()
        Me.ordShop = New Xceed.Grid.Column()
        Me.ordDevision = New Xceed.Grid.Column()
        Me.ordComment = New Xceed.Grid.Column()
        Me.itmAuto = New Xceed.Grid.Column()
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
        Me.ValueRow1 = New Xceed.Grid.ValueRow()
        Me.cellValueRow1ordID = New Xceed.Grid.ValueCell()
        Me.cellValueRow1ordDate = New Xceed.Grid.ValueCell()
        Me.cellValueRow1ordCompleted = New Xceed.Grid.ValueCell()
        Me.cellCheckSumm = New Xceed.Grid.ValueCell()
        Me.cellValueRow1ordCheck = New Xceed.Grid.ValueCell()
        Me.cellValueRow1ordShop = New Xceed.Grid.ValueCell()
        Me.cellValueRow1ordDevision = New Xceed.Grid.ValueCell()
        Me.cellValueRow1Column1 = New Xceed.Grid.ValueCell()
        Me.cellValueRow1Column11 = New Xceed.Grid.ValueCell()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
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
        Me.wipTypes = New DevExpress.XtraWizard.WizardPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstTypes = New System.Windows.Forms.ListView()
        Me.chkIncluded = New System.Windows.Forms.CheckBox()
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizPrimary.SuspendLayout()
        Me.wipClients.SuspendLayout()
        CType(Me.grdClients, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolClients.SuspendLayout()
        Me.wipContracts.SuspendLayout()
        CType(Me.grdContracts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wipReady.SuspendLayout()
        Me.wipRealisations.SuspendLayout()
        CType(Me.grdRealisations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValueRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wipTypes.SuspendLayout()
        Me.SuspendLayout()
        '
        'wizPrimary
        '
        Me.wizPrimary.Controls.Add(Me.wipClients)
        Me.wizPrimary.Controls.Add(Me.wipContracts)
        Me.wizPrimary.Controls.Add(Me.wipReady)
        Me.wizPrimary.Controls.Add(Me.wipRealisations)
        Me.wizPrimary.Controls.Add(Me.wipTypes)
        Me.wizPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizPrimary.Location = New System.Drawing.Point(0, 0)
        Me.wizPrimary.Name = "wizPrimary"
        Me.wizPrimary.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipClients, Me.wipContracts, Me.wipTypes, Me.wipRealisations, Me.wipReady})
        Me.wizPrimary.Size = New System.Drawing.Size(912, 601)
        Me.wizPrimary.Text = "Формирование пакета документов"
        Me.wizPrimary.UseAcceptButton = False
        Me.wizPrimary.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipClients
        '
        Me.wipClients.Controls.Add(Me.grdClients)
        Me.wipClients.Controls.Add(Me.toolClients)
        Me.wipClients.Name = "wipClients"
        Me.wipClients.Size = New System.Drawing.Size(852, 434)
        Me.wipClients.Text = "Укажите клиента"
        '
        'grdClients
        '
        Me.grdClients.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdClients.Columns.Add(Me.clName)
        Me.grdClients.Columns.Add(Me.clINN)
        Me.grdClients.Columns.Add(Me.clKPP)
        Me.grdClients.Columns.Add(Me.clType)
        Me.grdClients.Columns.Add(Me.clPhone)
        Me.grdClients.DataRowTemplate = Me.dataRowTemplate1
        Me.grdClients.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdClients.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdClients.GridLineColor = System.Drawing.Color.LightGray
        Me.grdClients.Location = New System.Drawing.Point(0, 25)
        Me.grdClients.Name = "grdClients"
        Me.grdClients.ReadOnly = True
        Me.grdClients.RowSelectorPane.Visible = False
        Me.grdClients.Size = New System.Drawing.Size(852, 409)
        Me.grdClients.TabIndex = 0
        Me.grdClients.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'clName
        '
        Me.clName.Title = "Наименование"
        Me.clName.VisibleIndex = 0
        Me.clName.Width = 360
        Me.clName.Initialize("clName", GetType(String))
        '
        'clINN
        '
        Me.clINN.Title = "ИНН"
        Me.clINN.VisibleIndex = 3
        Me.clINN.Width = 104
        Me.clINN.Initialize("clINN", GetType(String))
        '
        'clKPP
        '
        Me.clKPP.Title = "КПП"
        Me.clKPP.VisibleIndex = 4
        Me.clKPP.Initialize("clKPP", GetType(String))
        '
        'clType
        '
        Me.clType.Title = "Тип"
        Me.clType.VisibleIndex = 1
        Me.clType.Width = 106
        Me.clType.Initialize("clType", GetType(String))
        '
        'clPhone
        '
        Me.clPhone.Title = "Телефон"
        Me.clPhone.VisibleIndex = 2
        Me.clPhone.Initialize("clPhone", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("clName")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("clINN")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("clKPP")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("clType")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("clPhone")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("clName")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("clINN")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("clKPP")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("clType")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("clPhone")
        '
        'toolClients
        '
        Me.toolClients.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtClientSearch, Me.btnSearch, Me.ToolStripSeparator2})
        Me.toolClients.Location = New System.Drawing.Point(0, 0)
        Me.toolClients.Name = "toolClients"
        Me.toolClients.Size = New System.Drawing.Size(852, 25)
        Me.toolClients.TabIndex = 1
        Me.toolClients.Text = "ToolStrip1"
        '
        'txtClientSearch
        '
        Me.txtClientSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtClientSearch.Name = "txtClientSearch"
        Me.txtClientSearch.Size = New System.Drawing.Size(200, 25)
        '
        'btnSearch
        '
        Me.btnSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(23, 22)
        Me.btnSearch.Text = "Поиск"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'wipContracts
        '
        Me.wipContracts.Controls.Add(Me.grdContracts)
        Me.wipContracts.Name = "wipContracts"
        Me.wipContracts.Size = New System.Drawing.Size(852, 434)
        Me.wipContracts.Text = "Укажите договор с клиентом"
        '
        'grdContracts
        '
        Me.grdContracts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdContracts.Columns.Add(Me.contID)
        Me.grdContracts.Columns.Add(Me.contDate)
        Me.grdContracts.Columns.Add(Me.contTitle)
        Me.grdContracts.Columns.Add(Me.contType)
        Me.grdContracts.Columns.Add(Me.contOrg)
        Me.grdContracts.DataRowTemplate = Me.dataRowTemplate2
        Me.grdContracts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdContracts.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdContracts.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdContracts.GridLineColor = System.Drawing.Color.LightGray
        Me.grdContracts.Location = New System.Drawing.Point(0, 0)
        Me.grdContracts.Name = "grdContracts"
        Me.grdContracts.ReadOnly = True
        Me.grdContracts.RowSelectorPane.Visible = False
        Me.grdContracts.Size = New System.Drawing.Size(852, 434)
        Me.grdContracts.TabIndex = 0
        '
        'contID
        '
        Me.contID.Title = "Номер"
        Me.contID.VisibleIndex = 0
        Me.contID.Width = 61
        Me.contID.Initialize("contID", GetType(Integer))
        '
        'contDate
        '
        Me.contDate.Title = "Дата"
        Me.contDate.VisibleIndex = 1
        Me.contDate.Width = 100
        Me.contDate.Initialize("contDate", GetType(Date))
        '
        'contTitle
        '
        Me.contTitle.Title = "Наименование"
        Me.contTitle.VisibleIndex = 2
        Me.contTitle.Width = 138
        Me.contTitle.Initialize("contTitle", GetType(String))
        '
        'contType
        '
        Me.contType.Title = "Тип"
        Me.contType.VisibleIndex = 3
        Me.contType.Width = 149
        Me.contType.Initialize("contType", GetType(String))
        '
        'contOrg
        '
        Me.contOrg.Title = "Организация"
        Me.contOrg.VisibleIndex = 4
        Me.contOrg.Width = 252
        Me.contOrg.Initialize("contOrg", GetType(String))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column13)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column14)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("contID")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("contDate")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("contTitle")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("contType")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Initialize("contOrg")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column12)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column13)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column14)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("contID")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("contDate")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("contTitle")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("contType")
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("contOrg")
        '
        'wipReady
        '
        Me.wipReady.Controls.Add(Me.chkAutoAccpet)
        Me.wipReady.Name = "wipReady"
        Me.wipReady.Size = New System.Drawing.Size(852, 434)
        Me.wipReady.Text = "Все готово к созданию документов"
        '
        'chkAutoAccpet
        '
        Me.chkAutoAccpet.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkAutoAccpet.AutoSize = True
        Me.chkAutoAccpet.Enabled = False
        Me.chkAutoAccpet.Location = New System.Drawing.Point(288, 200)
        Me.chkAutoAccpet.Name = "chkAutoAccpet"
        Me.chkAutoAccpet.Size = New System.Drawing.Size(291, 17)
        Me.chkAutoAccpet.TabIndex = 1
        Me.chkAutoAccpet.Text = "Установить отметку о выдаче документов клиенту"
        Me.chkAutoAccpet.UseVisualStyleBackColor = True
        '
        'wipRealisations
        '
        Me.wipRealisations.Controls.Add(Me.chkIncluded)
        Me.wipRealisations.Controls.Add(Me.lnkInverse)
        Me.wipRealisations.Controls.Add(Me.chkNonCompleted)
        Me.wipRealisations.Controls.Add(Me.chkNotAccepted)
        Me.wipRealisations.Controls.Add(Me.grdRealisations)
        Me.wipRealisations.Name = "wipRealisations"
        Me.wipRealisations.Size = New System.Drawing.Size(852, 434)
        Me.wipRealisations.Text = "Реализации, которые необходимо включить в пакет"
        '
        'lnkInverse
        '
        Me.lnkInverse.AutoSize = True
        Me.lnkInverse.Location = New System.Drawing.Point(721, 408)
        Me.lnkInverse.Name = "lnkInverse"
        Me.lnkInverse.Size = New System.Drawing.Size(115, 13)
        Me.lnkInverse.TabIndex = 3
        Me.lnkInverse.TabStop = True
        Me.lnkInverse.Text = "Пометить выбранное"
        '
        'chkNonCompleted
        '
        Me.chkNonCompleted.AutoSize = True
        Me.chkNonCompleted.Location = New System.Drawing.Point(168, 407)
        Me.chkNonCompleted.Name = "chkNonCompleted"
        Me.chkNonCompleted.Size = New System.Drawing.Size(161, 17)
        Me.chkNonCompleted.TabIndex = 2
        Me.chkNonCompleted.Text = "Показать не проведенные"
        Me.chkNonCompleted.UseVisualStyleBackColor = True
        '
        'chkNotAccepted
        '
        Me.chkNotAccepted.AutoSize = True
        Me.chkNotAccepted.Location = New System.Drawing.Point(14, 407)
        Me.chkNotAccepted.Name = "chkNotAccepted"
        Me.chkNotAccepted.Size = New System.Drawing.Size(138, 17)
        Me.chkNotAccepted.TabIndex = 1
        Me.chkNotAccepted.Text = "Показать отписанные"
        Me.chkNotAccepted.UseVisualStyleBackColor = True
        '
        'grdRealisations
        '
        Me.grdRealisations.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdRealisations.Columns.Add(Me.ordID)
        Me.grdRealisations.Columns.Add(Me.ordDate)
        Me.grdRealisations.Columns.Add(Me.ordCompleted)
        Me.grdRealisations.Columns.Add(Me.ordSumm)
        Me.grdRealisations.Columns.Add(Me.ordCheck)
        Me.grdRealisations.Columns.Add(Me.ordShop)
        Me.grdRealisations.Columns.Add(Me.ordDevision)
        Me.grdRealisations.Columns.Add(Me.ordComment)
        Me.grdRealisations.Columns.Add(Me.itmAuto)
        Me.grdRealisations.DataRowTemplate = Me.dataRowTemplate3
        Me.grdRealisations.FixedFooterRows.Add(Me.ValueRow1)
        Me.grdRealisations.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.grdRealisations.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.grdRealisations.GridLineColor = System.Drawing.Color.LightGray
        Me.grdRealisations.Location = New System.Drawing.Point(0, 0)
        Me.grdRealisations.Name = "grdRealisations"
        Me.grdRealisations.ReadOnly = True
        Me.grdRealisations.RowSelectorPane.Visible = False
        Me.grdRealisations.Size = New System.Drawing.Size(849, 388)
        Me.grdRealisations.TabIndex = 0
        Me.grdRealisations.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'ordID
        '
        Me.ordID.Title = "Номер"
        Me.ordID.VisibleIndex = 1
        Me.ordID.Width = 70
        Me.ordID.Initialize("ordID", GetType(Integer))
        '
        'ordDate
        '
        Me.ordDate.Title = "Дата"
        Me.ordDate.VisibleIndex = 2
        Me.ordDate.Width = 81
        Me.ordDate.Initialize("ordDate", GetType(Date))
        '
        'ordCompleted
        '
        Me.ordCompleted.NullText = "Нет"
        Me.ordCompleted.Title = "Проведен"
        Me.ordCompleted.VisibleIndex = 3
        Me.ordCompleted.Width = 76
        Me.ordCompleted.Initialize("ordCompleted", GetType(Date))
        '
        'ordSumm
        '
        Me.ordSumm.FormatSpecifier = "n"
        Me.ordSumm.Title = "Сумма"
        Me.ordSumm.VisibleIndex = 5
        Me.ordSumm.Initialize("ordSumm", GetType(Double))
        '
        'ordCheck
        '
        Me.ordCheck.Title = ""
        Me.ordCheck.VisibleIndex = 0
        Me.ordCheck.Width = 25
        Me.ordCheck.Initialize("ordCheck", GetType(Boolean))
        '
        'ordShop
        '
        Me.ordShop.Title = "Точка"
        Me.ordShop.VisibleIndex = 6
        Me.ordShop.Width = 92
        Me.ordShop.Initialize("ordShop", GetType(String))
        '
        'ordDevision
        '
        Me.ordDevision.Title = "Отдел"
        Me.ordDevision.VisibleIndex = 7
        Me.ordDevision.Width = 100
        Me.ordDevision.Initialize("ordDevision", GetType(String))
        '
        'ordComment
        '
        Me.ordComment.Title = "Комментарий"
        Me.ordComment.VisibleIndex = 8
        Me.ordComment.Width = 161
        Me.ordComment.Initialize("ordComment", GetType(String))
        '
        'itmAuto
        '
        Me.itmAuto.Title = "Автомобиль"
        Me.itmAuto.VisibleIndex = 4
        Me.itmAuto.Initialize("itmAuto", GetType(String))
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
        Me.dataRowTemplate3.MinHeight = 21
        Me.dataRowTemplate3.ReadOnly = True
        Me.dataRowTemplate3.RowSelector.Visible = False
        Me.dataRowTemplate3.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate3Column1
        '
        Me.celldataRowTemplate3Column1.Initialize("ordID")
        '
        'celldataRowTemplate3Column11
        '
        Me.celldataRowTemplate3Column11.Initialize("ordDate")
        '
        'celldataRowTemplate3Column12
        '
        Me.celldataRowTemplate3Column12.Initialize("ordCompleted")
        '
        'celldataRowTemplate3Column13
        '
        Me.celldataRowTemplate3Column13.Initialize("ordSumm")
        '
        'celldataRowTemplate3Column14
        '
        Me.celldataRowTemplate3Column14.Initialize("ordCheck")
        '
        'celldataRowTemplate3Column15
        '
        Me.celldataRowTemplate3Column15.Initialize("ordShop")
        '
        'celldataRowTemplate3Column16
        '
        Me.celldataRowTemplate3Column16.Initialize("ordDevision")
        '
        'celldataRowTemplate3Column17
        '
        Me.celldataRowTemplate3Column17.Initialize("ordComment")
        '
        'celldataRowTemplate3Column18
        '
        Me.celldataRowTemplate3Column18.Initialize("itmAuto")
        '
        'ValueRow1
        '
        Me.ValueRow1.CanBeCurrent = False
        Me.ValueRow1.Cells.Add(Me.cellValueRow1ordID)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1ordDate)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1ordCompleted)
        Me.ValueRow1.Cells.Add(Me.cellCheckSumm)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1ordCheck)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1ordShop)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1ordDevision)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1Column1)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1Column11)
        Me.ValueRow1.MinHeight = 21
        Me.ValueRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellValueRow1ordID
        '
        Me.cellValueRow1ordID.Initialize("ordID")
        '
        'cellValueRow1ordDate
        '
        Me.cellValueRow1ordDate.Initialize("ordDate")
        '
        'cellValueRow1ordCompleted
        '
        Me.cellValueRow1ordCompleted.Initialize("ordCompleted")
        '
        'cellCheckSumm
        '
        Me.cellCheckSumm.Initialize("ordSumm")
        '
        'cellValueRow1ordCheck
        '
        Me.cellValueRow1ordCheck.Initialize("ordCheck")
        '
        'cellValueRow1ordShop
        '
        Me.cellValueRow1ordShop.Initialize("ordShop")
        '
        'cellValueRow1ordDevision
        '
        Me.cellValueRow1ordDevision.Initialize("ordDevision")
        '
        'cellValueRow1Column1
        '
        Me.cellValueRow1Column1.Initialize("ordComment")
        '
        'cellValueRow1Column11
        '
        Me.cellValueRow1Column11.Initialize("itmAuto")
        '
        'GroupByRow2
        '
        Me.GroupByRow2.NoGroupText = "Перетащите заголовок для группировки по этому полю"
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
        '
        'cellColumnManagerRow3Column1
        '
        Me.cellColumnManagerRow3Column1.Initialize("ordID")
        '
        'cellColumnManagerRow3Column11
        '
        Me.cellColumnManagerRow3Column11.Initialize("ordDate")
        '
        'cellColumnManagerRow3Column12
        '
        Me.cellColumnManagerRow3Column12.Initialize("ordCompleted")
        '
        'cellColumnManagerRow3Column13
        '
        Me.cellColumnManagerRow3Column13.Initialize("ordSumm")
        '
        'cellColumnManagerRow3Column14
        '
        Me.cellColumnManagerRow3Column14.Initialize("ordCheck")
        '
        'cellColumnManagerRow3Column15
        '
        Me.cellColumnManagerRow3Column15.Initialize("ordShop")
        '
        'cellColumnManagerRow3Column16
        '
        Me.cellColumnManagerRow3Column16.Initialize("ordDevision")
        '
        'cellColumnManagerRow3Column17
        '
        Me.cellColumnManagerRow3Column17.Initialize("ordComment")
        '
        'cellColumnManagerRow3Column18
        '
        Me.cellColumnManagerRow3Column18.Initialize("itmAuto")
        '
        'wipTypes
        '
        Me.wipTypes.Controls.Add(Me.Label2)
        Me.wipTypes.Controls.Add(Me.Label1)
        Me.wipTypes.Controls.Add(Me.lstTypes)
        Me.wipTypes.Name = "wipTypes"
        Me.wipTypes.Size = New System.Drawing.Size(852, 434)
        Me.wipTypes.Text = "Типы документов"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(144, 348)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(503, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "У вас нет действующей доверенности для формирования документов по выбранному дого" & _
            "вору."
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.Location = New System.Drawing.Point(167, 368)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(496, 48)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'lstTypes
        '
        Me.lstTypes.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lstTypes.CheckBoxes = True
        Me.lstTypes.HideSelection = False
        Me.lstTypes.Location = New System.Drawing.Point(162, 51)
        Me.lstTypes.Name = "lstTypes"
        Me.lstTypes.Size = New System.Drawing.Size(501, 288)
        Me.lstTypes.TabIndex = 0
        Me.lstTypes.UseCompatibleStateImageBehavior = False
        Me.lstTypes.View = System.Windows.Forms.View.List
        '
        'chkIncluded
        '
        Me.chkIncluded.AutoSize = True
        Me.chkIncluded.Location = New System.Drawing.Point(349, 407)
        Me.chkIncluded.Name = "chkIncluded"
        Me.chkIncluded.Size = New System.Drawing.Size(135, 17)
        Me.chkIncluded.TabIndex = 4
        Me.chkIncluded.Text = "Показать вложенные"
        Me.chkIncluded.UseVisualStyleBackColor = True
        '
        'frmDocumentWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(912, 601)
        Me.ControlBox = False
        Me.Controls.Add(Me.wizPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDocumentWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Пакет документов"
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizPrimary.ResumeLayout(False)
        Me.wipClients.ResumeLayout(False)
        Me.wipClients.PerformLayout()
        CType(Me.grdClients, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolClients.ResumeLayout(False)
        Me.toolClients.PerformLayout()
        Me.wipContracts.ResumeLayout(False)
        CType(Me.grdContracts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wipReady.ResumeLayout(False)
        Me.wipReady.PerformLayout()
        Me.wipRealisations.ResumeLayout(False)
        Me.wipRealisations.PerformLayout()
        CType(Me.grdRealisations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValueRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wipTypes.ResumeLayout(False)
        Me.wipTypes.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wizPrimary As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipClients As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents wipContracts As DevExpress.XtraWizard.WizardPage
    Friend WithEvents wipReady As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents grdClients As Xceed.Grid.GridControl
    Friend WithEvents clName As Xceed.Grid.Column
    Friend WithEvents clINN As Xceed.Grid.Column
    Friend WithEvents clKPP As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents toolClients As System.Windows.Forms.ToolStrip
    Friend WithEvents txtClientSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdContracts As Xceed.Grid.GridControl
    Friend WithEvents contID As Xceed.Grid.Column
    Friend WithEvents contDate As Xceed.Grid.Column
    Friend WithEvents contTitle As Xceed.Grid.Column
    Friend WithEvents contType As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column13 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents contOrg As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents wipRealisations As DevExpress.XtraWizard.WizardPage
    Friend WithEvents grdRealisations As Xceed.Grid.GridControl
    Friend WithEvents ordID As Xceed.Grid.Column
    Friend WithEvents ordDate As Xceed.Grid.Column
    Friend WithEvents ordCompleted As Xceed.Grid.Column
    Friend WithEvents ordSumm As Xceed.Grid.Column
    Friend WithEvents ordCheck As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate3 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate3Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column14 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow3Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ordShop As Xceed.Grid.Column
    Friend WithEvents ordDevision As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate3Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow3Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ValueRow1 As Xceed.Grid.ValueRow
    Friend WithEvents cellValueRow1ordID As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1ordDate As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1ordCompleted As Xceed.Grid.ValueCell
    Friend WithEvents cellCheckSumm As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1ordCheck As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1ordShop As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1ordDevision As Xceed.Grid.ValueCell
    Friend WithEvents chkAutoAccpet As System.Windows.Forms.CheckBox
    Friend WithEvents wipTypes As DevExpress.XtraWizard.WizardPage
    Friend WithEvents lstTypes As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ordComment As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate3Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellValueRow1Column1 As Xceed.Grid.ValueCell
    Friend WithEvents cellColumnManagerRow3Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents chkNonCompleted As System.Windows.Forms.CheckBox
    Friend WithEvents chkNotAccepted As System.Windows.Forms.CheckBox
    Friend WithEvents lnkInverse As System.Windows.Forms.LinkLabel
    Friend WithEvents clType As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents clPhone As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents itmAuto As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate3Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellValueRow1Column11 As Xceed.Grid.ValueCell
    Friend WithEvents cellColumnManagerRow3Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents chkIncluded As System.Windows.Forms.CheckBox
End Class
