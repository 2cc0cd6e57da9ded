<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDevision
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDevision))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.tabPrimary = New System.Windows.Forms.TabControl()
        Me.tapPrimary = New System.Windows.Forms.TabPage()
        Me.lnkFirm = New System.Windows.Forms.LinkLabel()
        Me.lnkClientService = New System.Windows.Forms.LinkLabel()
        Me.lnkSelectInvent = New System.Windows.Forms.LinkLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lnkBranding = New System.Windows.Forms.LinkLabel()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.lnkInvent = New System.Windows.Forms.LinkLabel()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lnkTerminal = New System.Windows.Forms.LinkLabel()
        Me.lnkEq = New System.Windows.Forms.LinkLabel()
        Me.lblDirector = New System.Windows.Forms.LinkLabel()
        Me.lnkMainWorker = New System.Windows.Forms.LinkLabel()
        Me.txtSubdevision = New System.Windows.Forms.TextBox()
        Me.txtPrefix = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lnkSaleContract = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.grdRS = New Xceed.Grid.GridControl()
        Me.rsCheck = New Xceed.Grid.Column()
        Me.rsOrg = New Xceed.Grid.Column()
        Me.rsName = New Xceed.Grid.Column()
        Me.rsNumber = New Xceed.Grid.Column()
        Me.rsBank = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.Group1 = New Xceed.Grid.Group()
        Me.GroupManagerRow1 = New Xceed.Grid.GroupManagerRow()
        Me.toolPaymentRS = New System.Windows.Forms.ToolStrip()
        Me.btnDefaultRS = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.grdDevices = New Xceed.Grid.GridControl()
        Me.devID = New Xceed.Grid.Column()
        Me.devKKM = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.toolDevices = New System.Windows.Forms.ToolStrip()
        Me.btnAddDevice = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tabOther = New System.Windows.Forms.TabPage()
        Me.cmbWebForm = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tapManagerRoles = New System.Windows.Forms.TabPage()
        Me.CtrlDevisionManagers1 = New soldaro.shop.ctrlDevisionManagers()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.errProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.chkNoGoods = New System.Windows.Forms.CheckBox()
        Me.tabPrimary.SuspendLayout()
        Me.tapPrimary.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.grdRS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolPaymentRS.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.grdDevices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolDevices.SuspendLayout()
        Me.tabOther.SuspendLayout()
        Me.tapManagerRoles.SuspendLayout()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(48, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Наименование:"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(139, 37)
        Me.txtTitle.MaxLength = 50
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(404, 21)
        Me.txtTitle.TabIndex = 0
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Controls.Add(Me.tapPrimary)
        Me.tabPrimary.Controls.Add(Me.TabPage2)
        Me.tabPrimary.Controls.Add(Me.TabPage1)
        Me.tabPrimary.Controls.Add(Me.tabOther)
        Me.tabPrimary.Controls.Add(Me.tapManagerRoles)
        Me.tabPrimary.Location = New System.Drawing.Point(12, 12)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(628, 540)
        Me.tabPrimary.TabIndex = 3
        '
        'tapPrimary
        '
        Me.tapPrimary.Controls.Add(Me.chkNoGoods)
        Me.tapPrimary.Controls.Add(Me.lnkFirm)
        Me.tapPrimary.Controls.Add(Me.lnkClientService)
        Me.tapPrimary.Controls.Add(Me.lnkSelectInvent)
        Me.tapPrimary.Controls.Add(Me.Label9)
        Me.tapPrimary.Controls.Add(Me.lnkBranding)
        Me.tapPrimary.Controls.Add(Me.chkActive)
        Me.tapPrimary.Controls.Add(Me.lnkInvent)
        Me.tapPrimary.Controls.Add(Me.cmbType)
        Me.tapPrimary.Controls.Add(Me.Label5)
        Me.tapPrimary.Controls.Add(Me.lnkTerminal)
        Me.tapPrimary.Controls.Add(Me.lnkEq)
        Me.tapPrimary.Controls.Add(Me.lblDirector)
        Me.tapPrimary.Controls.Add(Me.lnkMainWorker)
        Me.tapPrimary.Controls.Add(Me.txtSubdevision)
        Me.tapPrimary.Controls.Add(Me.txtPrefix)
        Me.tapPrimary.Controls.Add(Me.Label14)
        Me.tapPrimary.Controls.Add(Me.Label6)
        Me.tapPrimary.Controls.Add(Me.Label12)
        Me.tapPrimary.Controls.Add(Me.txtTitle)
        Me.tapPrimary.Controls.Add(Me.Label4)
        Me.tapPrimary.Controls.Add(Me.Label10)
        Me.tapPrimary.Controls.Add(Me.Label15)
        Me.tapPrimary.Controls.Add(Me.Label11)
        Me.tapPrimary.Controls.Add(Me.Label3)
        Me.tapPrimary.Controls.Add(Me.lnkSaleContract)
        Me.tapPrimary.Controls.Add(Me.Label8)
        Me.tapPrimary.Controls.Add(Me.Label7)
        Me.tapPrimary.Controls.Add(Me.Label2)
        Me.tapPrimary.Controls.Add(Me.Label1)
        Me.tapPrimary.Location = New System.Drawing.Point(4, 22)
        Me.tapPrimary.Name = "tapPrimary"
        Me.tapPrimary.Padding = New System.Windows.Forms.Padding(3)
        Me.tapPrimary.Size = New System.Drawing.Size(620, 514)
        Me.tapPrimary.TabIndex = 0
        Me.tapPrimary.Text = "Общие сведения"
        Me.tapPrimary.UseVisualStyleBackColor = True
        '
        'lnkFirm
        '
        Me.lnkFirm.AutoSize = True
        Me.lnkFirm.Location = New System.Drawing.Point(136, 67)
        Me.lnkFirm.Name = "lnkFirm"
        Me.lnkFirm.Size = New System.Drawing.Size(64, 13)
        Me.lnkFirm.TabIndex = 23
        Me.lnkFirm.TabStop = True
        Me.lnkFirm.Text = "Не указано"
        '
        'lnkClientService
        '
        Me.lnkClientService.AutoSize = True
        Me.lnkClientService.Location = New System.Drawing.Point(136, 430)
        Me.lnkClientService.Name = "lnkClientService"
        Me.lnkClientService.Size = New System.Drawing.Size(63, 13)
        Me.lnkClientService.TabIndex = 1
        Me.lnkClientService.TabStop = True
        Me.lnkClientService.Text = "не указано"
        '
        'lnkSelectInvent
        '
        Me.lnkSelectInvent.AutoSize = True
        Me.lnkSelectInvent.Location = New System.Drawing.Point(34, 358)
        Me.lnkSelectInvent.Name = "lnkSelectInvent"
        Me.lnkSelectInvent.Size = New System.Drawing.Size(95, 13)
        Me.lnkSelectInvent.TabIndex = 22
        Me.lnkSelectInvent.TabStop = True
        Me.lnkSelectInvent.Text = "Инвентаризация:"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 418)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(126, 28)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Сотрудник клиентской службы:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkBranding
        '
        Me.lnkBranding.AutoSize = True
        Me.lnkBranding.Location = New System.Drawing.Point(136, 88)
        Me.lnkBranding.Name = "lnkBranding"
        Me.lnkBranding.Size = New System.Drawing.Size(61, 13)
        Me.lnkBranding.TabIndex = 1
        Me.lnkBranding.TabStop = True
        Me.lnkBranding.Text = "Не выбран"
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Location = New System.Drawing.Point(139, 204)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(77, 17)
        Me.chkActive.TabIndex = 5
        Me.chkActive.Text = "Активный"
        Me.chkActive.UseVisualStyleBackColor = True
        '
        'lnkInvent
        '
        Me.lnkInvent.AutoSize = True
        Me.lnkInvent.Location = New System.Drawing.Point(135, 358)
        Me.lnkInvent.Name = "lnkInvent"
        Me.lnkInvent.Size = New System.Drawing.Size(130, 13)
        Me.lnkInvent.TabIndex = 10
        Me.lnkInvent.TabStop = True
        Me.lnkInvent.Text = "Создать новый договор"
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Location = New System.Drawing.Point(139, 170)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(198, 21)
        Me.cmbType.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(102, 173)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Вид:"
        '
        'lnkTerminal
        '
        Me.lnkTerminal.AutoSize = True
        Me.lnkTerminal.Location = New System.Drawing.Point(136, 328)
        Me.lnkTerminal.Name = "lnkTerminal"
        Me.lnkTerminal.Size = New System.Drawing.Size(61, 13)
        Me.lnkTerminal.TabIndex = 8
        Me.lnkTerminal.TabStop = True
        Me.lnkTerminal.Text = "Не выбран"
        '
        'lnkEq
        '
        Me.lnkEq.AutoSize = True
        Me.lnkEq.Location = New System.Drawing.Point(136, 302)
        Me.lnkEq.Name = "lnkEq"
        Me.lnkEq.Size = New System.Drawing.Size(61, 13)
        Me.lnkEq.TabIndex = 7
        Me.lnkEq.TabStop = True
        Me.lnkEq.Text = "Не выбран"
        '
        'lblDirector
        '
        Me.lblDirector.AutoSize = True
        Me.lblDirector.Location = New System.Drawing.Point(135, 455)
        Me.lblDirector.Name = "lblDirector"
        Me.lblDirector.Size = New System.Drawing.Size(64, 13)
        Me.lblDirector.TabIndex = 9
        Me.lblDirector.TabStop = True
        Me.lblDirector.Text = "Не указано"
        '
        'lnkMainWorker
        '
        Me.lnkMainWorker.AutoSize = True
        Me.lnkMainWorker.Location = New System.Drawing.Point(136, 395)
        Me.lnkMainWorker.Name = "lnkMainWorker"
        Me.lnkMainWorker.Size = New System.Drawing.Size(64, 13)
        Me.lnkMainWorker.TabIndex = 9
        Me.lnkMainWorker.TabStop = True
        Me.lnkMainWorker.Text = "Не указано"
        '
        'txtSubdevision
        '
        Me.txtSubdevision.Location = New System.Drawing.Point(139, 138)
        Me.txtSubdevision.MaxLength = 3
        Me.txtSubdevision.Name = "txtSubdevision"
        Me.txtSubdevision.Size = New System.Drawing.Size(58, 21)
        Me.txtSubdevision.TabIndex = 3
        '
        'txtPrefix
        '
        Me.txtPrefix.Location = New System.Drawing.Point(139, 112)
        Me.txtPrefix.MaxLength = 3
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.Size = New System.Drawing.Size(58, 21)
        Me.txtPrefix.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(72, 328)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Терминал:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(17, 302)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(115, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Договор эквайринга:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(46, 455)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 13)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Руководитель:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 395)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Ответственное лицо:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(41, 141)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(91, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Подразделение:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(52, 67)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 13)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "Предприятие:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(72, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 13)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Брендинг:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(48, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Аббревиатура:"
        '
        'lnkSaleContract
        '
        Me.lnkSaleContract.AutoSize = True
        Me.lnkSaleContract.Location = New System.Drawing.Point(136, 276)
        Me.lnkSaleContract.Name = "lnkSaleContract"
        Me.lnkSaleContract.Size = New System.Drawing.Size(61, 13)
        Me.lnkSaleContract.TabIndex = 6
        Me.lnkSaleContract.TabStop = True
        Me.lnkSaleContract.Text = "Не выбран"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(136, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Код:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(100, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Код:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(18, 262)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 29)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Контракт розничных продаж:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.grdRS)
        Me.TabPage2.Controls.Add(Me.toolPaymentRS)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(620, 482)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Платежные реквизиты"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'grdRS
        '
        Me.grdRS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdRS.Columns.Add(Me.rsCheck)
        Me.grdRS.Columns.Add(Me.rsOrg)
        Me.grdRS.Columns.Add(Me.rsName)
        Me.grdRS.Columns.Add(Me.rsNumber)
        Me.grdRS.Columns.Add(Me.rsBank)
        Me.grdRS.DataRowTemplate = Me.dataRowTemplate1
        Me.grdRS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdRS.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdRS.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdRS.GridLineColor = System.Drawing.Color.LightGray
        Me.grdRS.GroupTemplates.Add(Me.Group1)
        Me.grdRS.Location = New System.Drawing.Point(3, 28)
        Me.grdRS.Name = "grdRS"
        Me.grdRS.ReadOnly = True
        Me.grdRS.RowSelectorPane.Visible = False
        Me.grdRS.Size = New System.Drawing.Size(614, 451)
        Me.grdRS.TabIndex = 0
        '
        'rsCheck
        '
        Me.rsCheck.SortDirection = Xceed.Grid.SortDirection.None
        Me.rsCheck.Title = ""
        Me.rsCheck.VisibleIndex = 0
        Me.rsCheck.Width = 19
        Me.rsCheck.Initialize("rsCheck", GetType(Boolean))
        '
        'rsOrg
        '
        Me.rsOrg.Title = "Организация"
        Me.rsOrg.Visible = False
        Me.rsOrg.VisibleIndex = 1
        Me.rsOrg.Width = 24
        Me.rsOrg.Initialize("rsOrg", GetType(String))
        '
        'rsName
        '
        Me.rsName.Title = "Наименование"
        Me.rsName.VisibleIndex = 2
        Me.rsName.Width = 149
        Me.rsName.Initialize("rsName", GetType(String))
        '
        'rsNumber
        '
        Me.rsNumber.Title = "р/с"
        Me.rsNumber.VisibleIndex = 3
        Me.rsNumber.Width = 156
        Me.rsNumber.Initialize("rsNumber", GetType(String))
        '
        'rsBank
        '
        Me.rsBank.Title = "Банк"
        Me.rsBank.VisibleIndex = 4
        Me.rsBank.Width = 226
        Me.rsBank.Initialize("rsBank", GetType(String))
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
        Me.celldataRowTemplate1Column1.Initialize("rsCheck")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("rsOrg")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("rsName")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("rsNumber")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("rsBank")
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
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("rsCheck")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("rsOrg")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("rsName")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("rsNumber")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("rsBank")
        '
        'Group1
        '
        Me.Group1.GroupBy = "rsOrg"
        Me.Group1.HeaderRows.Add(Me.GroupManagerRow1)
        '
        'GroupManagerRow1
        '
        Me.GroupManagerRow1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupManagerRow1.Height = 21
        Me.GroupManagerRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'toolPaymentRS
        '
        Me.toolPaymentRS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDefaultRS, Me.ToolStripSeparator2})
        Me.toolPaymentRS.Location = New System.Drawing.Point(3, 3)
        Me.toolPaymentRS.Name = "toolPaymentRS"
        Me.toolPaymentRS.Size = New System.Drawing.Size(614, 25)
        Me.toolPaymentRS.TabIndex = 1
        Me.toolPaymentRS.Text = "ToolStrip1"
        '
        'btnDefaultRS
        '
        Me.btnDefaultRS.Image = CType(resources.GetObject("btnDefaultRS.Image"), System.Drawing.Image)
        Me.btnDefaultRS.Name = "btnDefaultRS"
        Me.btnDefaultRS.Size = New System.Drawing.Size(112, 22)
        Me.btnDefaultRS.Text = "По умолчанию"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.grdDevices)
        Me.TabPage1.Controls.Add(Me.toolDevices)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(620, 482)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Text = "Рабочие места"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'grdDevices
        '
        Me.grdDevices.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdDevices.Columns.Add(Me.devID)
        Me.grdDevices.Columns.Add(Me.devKKM)
        Me.grdDevices.DataRowTemplate = Me.dataRowTemplate2
        Me.grdDevices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDevices.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdDevices.GridLineColor = System.Drawing.Color.LightGray
        Me.grdDevices.Location = New System.Drawing.Point(3, 28)
        Me.grdDevices.Name = "grdDevices"
        Me.grdDevices.ReadOnly = True
        Me.grdDevices.RowSelectorPane.Visible = False
        Me.grdDevices.Size = New System.Drawing.Size(614, 451)
        Me.grdDevices.TabIndex = 1
        '
        'devID
        '
        Me.devID.Title = "Компьютер"
        Me.devID.VisibleIndex = 0
        Me.devID.Width = 106
        Me.devID.Initialize("devID", GetType(String))
        '
        'devKKM
        '
        Me.devKKM.Title = "ККМ"
        Me.devKKM.VisibleIndex = 1
        Me.devKKM.Width = 278
        Me.devKKM.Initialize("devKKM", GetType(String))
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
        Me.celldataRowTemplate2Column1.Initialize("devID")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("devKKM")
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("devID")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("devKKM")
        '
        'toolDevices
        '
        Me.toolDevices.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddDevice, Me.ToolStripSeparator1})
        Me.toolDevices.Location = New System.Drawing.Point(3, 3)
        Me.toolDevices.Name = "toolDevices"
        Me.toolDevices.Size = New System.Drawing.Size(614, 25)
        Me.toolDevices.TabIndex = 0
        Me.toolDevices.Text = "ToolStrip2"
        '
        'btnAddDevice
        '
        Me.btnAddDevice.Image = CType(resources.GetObject("btnAddDevice.Image"), System.Drawing.Image)
        Me.btnAddDevice.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAddDevice.Name = "btnAddDevice"
        Me.btnAddDevice.Size = New System.Drawing.Size(79, 22)
        Me.btnAddDevice.Text = "Добавить"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tabOther
        '
        Me.tabOther.Controls.Add(Me.cmbWebForm)
        Me.tabOther.Controls.Add(Me.Label16)
        Me.tabOther.Controls.Add(Me.txtIP)
        Me.tabOther.Controls.Add(Me.Label13)
        Me.tabOther.Location = New System.Drawing.Point(4, 22)
        Me.tabOther.Name = "tabOther"
        Me.tabOther.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOther.Size = New System.Drawing.Size(620, 482)
        Me.tabOther.TabIndex = 4
        Me.tabOther.Text = "Прочее"
        Me.tabOther.UseVisualStyleBackColor = True
        '
        'cmbWebForm
        '
        Me.cmbWebForm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWebForm.FormattingEnabled = True
        Me.cmbWebForm.Items.AddRange(New Object() {"Нет"})
        Me.cmbWebForm.Location = New System.Drawing.Point(159, 45)
        Me.cmbWebForm.Name = "cmbWebForm"
        Me.cmbWebForm.Size = New System.Drawing.Size(440, 21)
        Me.cmbWebForm.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(19, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(134, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Анкета новых клиентов:"
        '
        'txtIP
        '
        Me.txtIP.Location = New System.Drawing.Point(159, 18)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(100, 21)
        Me.txtIP.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(88, 21)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(68, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Префикс IP:"
        '
        'tapManagerRoles
        '
        Me.tapManagerRoles.Controls.Add(Me.CtrlDevisionManagers1)
        Me.tapManagerRoles.Location = New System.Drawing.Point(4, 22)
        Me.tapManagerRoles.Name = "tapManagerRoles"
        Me.tapManagerRoles.Padding = New System.Windows.Forms.Padding(3)
        Me.tapManagerRoles.Size = New System.Drawing.Size(620, 482)
        Me.tapManagerRoles.TabIndex = 5
        Me.tapManagerRoles.Text = "Распределение ролей"
        Me.tapManagerRoles.UseVisualStyleBackColor = True
        '
        'CtrlDevisionManagers1
        '
        Me.CtrlDevisionManagers1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlDevisionManagers1.Location = New System.Drawing.Point(3, 3)
        Me.CtrlDevisionManagers1.Name = "CtrlDevisionManagers1"
        Me.CtrlDevisionManagers1.Size = New System.Drawing.Size(614, 476)
        Me.CtrlDevisionManagers1.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(565, 558)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(484, 558)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Закрыть"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'errProv
        '
        Me.errProv.ContainerControl = Me
        '
        'chkNoGoods
        '
        Me.chkNoGoods.AutoSize = True
        Me.chkNoGoods.Location = New System.Drawing.Point(139, 229)
        Me.chkNoGoods.Name = "chkNoGoods"
        Me.chkNoGoods.Size = New System.Drawing.Size(121, 17)
        Me.chkNoGoods.TabIndex = 24
        Me.chkNoGoods.Text = "Запретить товары"
        Me.chkNoGoods.UseVisualStyleBackColor = True
        '
        'frmDevision
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(652, 593)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.tabPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDevision"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Подразделение (отдел)"
        Me.tabPrimary.ResumeLayout(False)
        Me.tapPrimary.ResumeLayout(False)
        Me.tapPrimary.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.grdRS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolPaymentRS.ResumeLayout(False)
        Me.toolPaymentRS.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.grdDevices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolDevices.ResumeLayout(False)
        Me.toolDevices.PerformLayout()
        Me.tabOther.ResumeLayout(False)
        Me.tabOther.PerformLayout()
        Me.tapManagerRoles.ResumeLayout(False)
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents tabPrimary As System.Windows.Forms.TabControl
    Friend WithEvents tapPrimary As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grdRS As Xceed.Grid.GridControl
    Friend WithEvents rsCheck As Xceed.Grid.Column
    Friend WithEvents rsOrg As Xceed.Grid.Column
    Friend WithEvents rsName As Xceed.Grid.Column
    Friend WithEvents rsNumber As Xceed.Grid.Column
    Friend WithEvents rsBank As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Group1 As Xceed.Grid.Group
    Friend WithEvents GroupManagerRow1 As Xceed.Grid.GroupManagerRow
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents txtPrefix As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lnkMainWorker As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents toolPaymentRS As System.Windows.Forms.ToolStrip
    Friend WithEvents btnDefaultRS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lnkSaleContract As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents toolDevices As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAddDevice As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdDevices As Xceed.Grid.GridControl
    Friend WithEvents devID As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents lnkEq As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tabOther As System.Windows.Forms.TabPage
    Friend WithEvents devKKM As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lnkInvent As System.Windows.Forms.LinkLabel
    Friend WithEvents txtSubdevision As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents lnkTerminal As System.Windows.Forms.LinkLabel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lnkBranding As System.Windows.Forms.LinkLabel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lnkSelectInvent As System.Windows.Forms.LinkLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lnkClientService As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDirector As System.Windows.Forms.LinkLabel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tapManagerRoles As System.Windows.Forms.TabPage
    Friend WithEvents CtrlDevisionManagers1 As shop.ctrlDevisionManagers
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lnkFirm As System.Windows.Forms.LinkLabel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbWebForm As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkNoGoods As System.Windows.Forms.CheckBox
End Class
