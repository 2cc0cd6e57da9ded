<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManager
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManager))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLogin = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lnkDev = New System.Windows.Forms.LinkLabel()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.chkCanWork = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.calBirth = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPasp = New System.Windows.Forms.TextBox()
        Me.calPasp = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtGetter = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbDolgn = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tabPrimary = New System.Windows.Forms.TabControl()
        Me.tapPrimary = New System.Windows.Forms.TabPage()
        Me.lnkAddress = New System.Windows.Forms.LinkLabel()
        Me.txtINN = New System.Windows.Forms.TextBox()
        Me.lnkCreate = New System.Windows.Forms.LinkLabel()
        Me.txtMail = New System.Windows.Forms.TextBox()
        Me.txtJabber = New System.Windows.Forms.TextBox()
        Me.cmbFirm = New System.Windows.Forms.ComboBox()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtInternal = New System.Windows.Forms.TextBox()
        Me.txtWorkPhone = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.calWork = New System.Windows.Forms.DateTimePicker()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtShot = New System.Windows.Forms.TextBox()
        Me.tapAccesss = New System.Windows.Forms.TabPage()
        Me.chkVPN = New System.Windows.Forms.CheckBox()
        Me.chkAccess = New System.Windows.Forms.CheckBox()
        Me.chkDisablePasswordEnter = New System.Windows.Forms.CheckBox()
        Me.grdAccess = New Xceed.Grid.GridControl()
        Me.accWh = New Xceed.Grid.Column()
        Me.accDev = New Xceed.Grid.Column()
        Me.accRole = New Xceed.Grid.Column()
        Me.accTill = New Xceed.Grid.Column()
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
        Me.toolAccess = New System.Windows.Forms.ToolStrip()
        Me.btnAddAccesss = New System.Windows.Forms.ToolStripButton()
        Me.btnRemoveAccess = New System.Windows.Forms.ToolStripButton()
        Me.chkExtAccess = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnPublish = New System.Windows.Forms.Button()
        Me.txtIPScope = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbWebRole = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtWebPass = New System.Windows.Forms.TextBox()
        Me.tapRoles = New System.Windows.Forms.TabPage()
        Me.grdRoles = New Xceed.Grid.GridControl()
        Me.itmWh = New Xceed.Grid.Column()
        Me.itmDev = New Xceed.Grid.Column()
        Me.itmRole = New Xceed.Grid.Column()
        Me.itmBegin = New Xceed.Grid.Column()
        Me.itmEnd = New Xceed.Grid.Column()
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
        Me.toolRoles = New System.Windows.Forms.ToolStrip()
        Me.btnAddRole = New System.Windows.Forms.ToolStripButton()
        Me.btDelRole = New System.Windows.Forms.ToolStripButton()
        Me.tapZP = New System.Windows.Forms.TabPage()
        Me.txtRS = New System.Windows.Forms.TextBox()
        Me.txtJalsaniaPass = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.chkGlobalZP = New System.Windows.Forms.CheckBox()
        Me.txtJalsania = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tapSecurity = New System.Windows.Forms.TabPage()
        Me.ctrlRights = New soldaro.pos.ctrlRights()
        Me.tapMail = New System.Windows.Forms.TabPage()
        Me.lnkCreateEmail = New System.Windows.Forms.LinkLabel()
        Me.ctrlMail = New soldaro.pos.ctrlMailSettings()
        Me.tabTabel = New System.Windows.Forms.TabPage()
        Me.chkWorkWithDinner = New System.Windows.Forms.CheckBox()
        Me.cmbTabelMode = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.tapPhoto = New System.Windows.Forms.TabPage()
        Me.picPhoto = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnReplacePhoto = New System.Windows.Forms.ToolStripButton()
        Me.tapDocuments = New System.Windows.Forms.TabPage()
        Me.storeDocuments = New soldaro.store.StoreContainerControl()
        Me.errProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.wrkWebData = New System.ComponentModel.BackgroundWorker()
        Me.tabPrimary.SuspendLayout()
        Me.tapPrimary.SuspendLayout()
        Me.tapAccesss.SuspendLayout()
        CType(Me.grdAccess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolAccess.SuspendLayout()
        Me.tapRoles.SuspendLayout()
        CType(Me.grdRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolRoles.SuspendLayout()
        Me.tapZP.SuspendLayout()
        Me.tapSecurity.SuspendLayout()
        Me.tapMail.SuspendLayout()
        Me.tabTabel.SuspendLayout()
        Me.tapPhoto.SuspendLayout()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.tapDocuments.SuspendLayout()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(509, 608)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(428, 608)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(62, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Логин:"
        '
        'txtLogin
        '
        Me.txtLogin.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtLogin.Location = New System.Drawing.Point(108, 42)
        Me.txtLogin.MaxLength = 15
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.ReadOnly = True
        Me.txtLogin.Size = New System.Drawing.Size(100, 21)
        Me.txtLogin.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(69, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "ФИО:"
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(108, 69)
        Me.txtName.MaxLength = 200
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(393, 21)
        Me.txtName.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(59, 154)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Отдел:"
        '
        'lnkDev
        '
        Me.lnkDev.AutoSize = True
        Me.lnkDev.Location = New System.Drawing.Point(108, 154)
        Me.lnkDev.Name = "lnkDev"
        Me.lnkDev.Size = New System.Drawing.Size(56, 13)
        Me.lnkDev.TabIndex = 4
        Me.lnkDev.TabStop = True
        Me.lnkDev.Text = "LinkLabel1"
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Location = New System.Drawing.Point(214, 234)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(77, 17)
        Me.chkActive.TabIndex = 8
        Me.chkActive.Text = "Активный"
        Me.chkActive.UseVisualStyleBackColor = True
        '
        'chkCanWork
        '
        Me.chkCanWork.AutoSize = True
        Me.chkCanWork.Location = New System.Drawing.Point(297, 234)
        Me.chkCanWork.Name = "chkCanWork"
        Me.chkCanWork.Size = New System.Drawing.Size(125, 17)
        Me.chkCanWork.TabIndex = 15
        Me.chkCanWork.Text = "Исполнитель работ"
        Me.chkCanWork.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 286)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Дата рождения:"
        '
        'calBirth
        '
        Me.calBirth.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBirth.Location = New System.Drawing.Point(108, 283)
        Me.calBirth.Name = "calBirth"
        Me.calBirth.Size = New System.Drawing.Size(100, 21)
        Me.calBirth.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(50, 316)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Паспорт:"
        '
        'txtPasp
        '
        Me.txtPasp.Location = New System.Drawing.Point(108, 313)
        Me.txtPasp.MaxLength = 20
        Me.txtPasp.Name = "txtPasp"
        Me.txtPasp.Size = New System.Drawing.Size(100, 21)
        Me.txtPasp.TabIndex = 10
        '
        'calPasp
        '
        Me.calPasp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calPasp.Location = New System.Drawing.Point(214, 313)
        Me.calPasp.Name = "calPasp"
        Me.calPasp.Size = New System.Drawing.Size(100, 21)
        Me.calPasp.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(59, 343)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Выдан:"
        '
        'txtGetter
        '
        Me.txtGetter.Location = New System.Drawing.Point(108, 340)
        Me.txtGetter.MaxLength = 100
        Me.txtGetter.Name = "txtGetter"
        Me.txtGetter.Size = New System.Drawing.Size(374, 21)
        Me.txtGetter.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(48, 409)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Телефон:"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(108, 406)
        Me.txtPhone.MaxLength = 50
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(140, 21)
        Me.txtPhone.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(37, 370)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Адрес рег.:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(35, 181)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Должность:"
        '
        'cmbDolgn
        '
        Me.cmbDolgn.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbDolgn.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDolgn.FormattingEnabled = True
        Me.cmbDolgn.Location = New System.Drawing.Point(108, 178)
        Me.cmbDolgn.MaxLength = 100
        Me.cmbDolgn.Name = "cmbDolgn"
        Me.cmbDolgn.Size = New System.Drawing.Size(374, 21)
        Me.cmbDolgn.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(26, 208)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Организация:"
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Controls.Add(Me.tapPrimary)
        Me.tabPrimary.Controls.Add(Me.tapAccesss)
        Me.tabPrimary.Controls.Add(Me.tapRoles)
        Me.tabPrimary.Controls.Add(Me.tapZP)
        Me.tabPrimary.Controls.Add(Me.tapSecurity)
        Me.tabPrimary.Controls.Add(Me.tapMail)
        Me.tabPrimary.Controls.Add(Me.tabTabel)
        Me.tabPrimary.Controls.Add(Me.tapPhoto)
        Me.tabPrimary.Controls.Add(Me.tapDocuments)
        Me.tabPrimary.Location = New System.Drawing.Point(12, 12)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(575, 580)
        Me.tabPrimary.TabIndex = 2
        '
        'tapPrimary
        '
        Me.tapPrimary.Controls.Add(Me.lnkAddress)
        Me.tapPrimary.Controls.Add(Me.txtINN)
        Me.tapPrimary.Controls.Add(Me.lnkCreate)
        Me.tapPrimary.Controls.Add(Me.txtMail)
        Me.tapPrimary.Controls.Add(Me.txtJabber)
        Me.tapPrimary.Controls.Add(Me.cmbFirm)
        Me.tapPrimary.Controls.Add(Me.txtCode)
        Me.tapPrimary.Controls.Add(Me.txtLogin)
        Me.tapPrimary.Controls.Add(Me.cmbDolgn)
        Me.tapPrimary.Controls.Add(Me.Label12)
        Me.tapPrimary.Controls.Add(Me.Label1)
        Me.tapPrimary.Controls.Add(Me.Label28)
        Me.tapPrimary.Controls.Add(Me.Label11)
        Me.tapPrimary.Controls.Add(Me.Label2)
        Me.tapPrimary.Controls.Add(Me.txtInternal)
        Me.tapPrimary.Controls.Add(Me.txtWorkPhone)
        Me.tapPrimary.Controls.Add(Me.txtPhone)
        Me.tapPrimary.Controls.Add(Me.Label3)
        Me.tapPrimary.Controls.Add(Me.txtGetter)
        Me.tapPrimary.Controls.Add(Me.Label9)
        Me.tapPrimary.Controls.Add(Me.txtPasp)
        Me.tapPrimary.Controls.Add(Me.Label10)
        Me.tapPrimary.Controls.Add(Me.calPasp)
        Me.tapPrimary.Controls.Add(Me.Label13)
        Me.tapPrimary.Controls.Add(Me.Label4)
        Me.tapPrimary.Controls.Add(Me.calWork)
        Me.tapPrimary.Controls.Add(Me.Label22)
        Me.tapPrimary.Controls.Add(Me.calBirth)
        Me.tapPrimary.Controls.Add(Me.Label26)
        Me.tapPrimary.Controls.Add(Me.Label25)
        Me.tapPrimary.Controls.Add(Me.Label24)
        Me.tapPrimary.Controls.Add(Me.Label21)
        Me.tapPrimary.Controls.Add(Me.Label7)
        Me.tapPrimary.Controls.Add(Me.chkCanWork)
        Me.tapPrimary.Controls.Add(Me.Label5)
        Me.tapPrimary.Controls.Add(Me.chkActive)
        Me.tapPrimary.Controls.Add(Me.Label8)
        Me.tapPrimary.Controls.Add(Me.lnkDev)
        Me.tapPrimary.Controls.Add(Me.Label6)
        Me.tapPrimary.Controls.Add(Me.txtShot)
        Me.tapPrimary.Controls.Add(Me.txtName)
        Me.tapPrimary.Location = New System.Drawing.Point(4, 22)
        Me.tapPrimary.Name = "tapPrimary"
        Me.tapPrimary.Padding = New System.Windows.Forms.Padding(3)
        Me.tapPrimary.Size = New System.Drawing.Size(567, 554)
        Me.tapPrimary.TabIndex = 0
        Me.tapPrimary.Text = "Общее"
        Me.tapPrimary.UseVisualStyleBackColor = True
        '
        'lnkAddress
        '
        Me.lnkAddress.Location = New System.Drawing.Point(105, 370)
        Me.lnkAddress.Name = "lnkAddress"
        Me.lnkAddress.Size = New System.Drawing.Size(438, 33)
        Me.lnkAddress.TabIndex = 20
        Me.lnkAddress.TabStop = True
        Me.lnkAddress.Text = "LinkLabel1"
        '
        'txtINN
        '
        Me.txtINN.Location = New System.Drawing.Point(108, 126)
        Me.txtINN.MaxLength = 13
        Me.txtINN.Name = "txtINN"
        Me.txtINN.Size = New System.Drawing.Size(118, 21)
        Me.txtINN.TabIndex = 19
        '
        'lnkCreate
        '
        Me.lnkCreate.AutoSize = True
        Me.lnkCreate.Location = New System.Drawing.Point(214, 45)
        Me.lnkCreate.Name = "lnkCreate"
        Me.lnkCreate.Size = New System.Drawing.Size(145, 13)
        Me.lnkCreate.TabIndex = 18
        Me.lnkCreate.TabStop = True
        Me.lnkCreate.Text = "Регистрация пользователя"
        '
        'txtMail
        '
        Me.txtMail.Location = New System.Drawing.Point(108, 518)
        Me.txtMail.MaxLength = 100
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(206, 21)
        Me.txtMail.TabIndex = 16
        '
        'txtJabber
        '
        Me.txtJabber.Location = New System.Drawing.Point(108, 491)
        Me.txtJabber.MaxLength = 50
        Me.txtJabber.Name = "txtJabber"
        Me.txtJabber.Size = New System.Drawing.Size(140, 21)
        Me.txtJabber.TabIndex = 16
        '
        'cmbFirm
        '
        Me.cmbFirm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFirm.FormattingEnabled = True
        Me.cmbFirm.Location = New System.Drawing.Point(108, 205)
        Me.cmbFirm.Name = "cmbFirm"
        Me.cmbFirm.Size = New System.Drawing.Size(206, 21)
        Me.cmbFirm.TabIndex = 6
        '
        'txtCode
        '
        Me.txtCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtCode.Location = New System.Drawing.Point(108, 10)
        Me.txtCode.MaxLength = 15
        Me.txtCode.Name = "txtCode"
        Me.txtCode.ReadOnly = True
        Me.txtCode.Size = New System.Drawing.Size(100, 21)
        Me.txtCode.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Табельный номер:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(71, 129)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(32, 13)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "ИНН:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(55, 103)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Кратко:"
        '
        'txtInternal
        '
        Me.txtInternal.Location = New System.Drawing.Point(108, 461)
        Me.txtInternal.MaxLength = 4
        Me.txtInternal.Name = "txtInternal"
        Me.txtInternal.Size = New System.Drawing.Size(65, 21)
        Me.txtInternal.TabIndex = 14
        '
        'txtWorkPhone
        '
        Me.txtWorkPhone.Location = New System.Drawing.Point(108, 433)
        Me.txtWorkPhone.MaxLength = 30
        Me.txtWorkPhone.Name = "txtWorkPhone"
        Me.txtWorkPhone.Size = New System.Drawing.Size(140, 21)
        Me.txtWorkPhone.TabIndex = 14
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(35, 236)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Работает с:"
        '
        'calWork
        '
        Me.calWork.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calWork.Location = New System.Drawing.Point(108, 232)
        Me.calWork.Name = "calWork"
        Me.calWork.Size = New System.Drawing.Size(100, 21)
        Me.calWork.TabIndex = 7
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(64, 521)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(39, 13)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "E-mail:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(29, 463)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(71, 13)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Внутренний:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Gray
        Me.Label25.Location = New System.Drawing.Point(254, 436)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(255, 13)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "(если нет рабочего, будет использован личный)"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(48, 436)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 13)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Рабочий:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(59, 494)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(44, 13)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Jabber:"
        '
        'txtShot
        '
        Me.txtShot.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtShot.Location = New System.Drawing.Point(108, 100)
        Me.txtShot.MaxLength = 50
        Me.txtShot.Name = "txtShot"
        Me.txtShot.Size = New System.Drawing.Size(226, 21)
        Me.txtShot.TabIndex = 3
        '
        'tapAccesss
        '
        Me.tapAccesss.Controls.Add(Me.chkVPN)
        Me.tapAccesss.Controls.Add(Me.chkAccess)
        Me.tapAccesss.Controls.Add(Me.chkDisablePasswordEnter)
        Me.tapAccesss.Controls.Add(Me.grdAccess)
        Me.tapAccesss.Controls.Add(Me.toolAccess)
        Me.tapAccesss.Controls.Add(Me.chkExtAccess)
        Me.tapAccesss.Controls.Add(Me.Label27)
        Me.tapAccesss.Controls.Add(Me.Label19)
        Me.tapAccesss.Controls.Add(Me.btnPublish)
        Me.tapAccesss.Controls.Add(Me.txtIPScope)
        Me.tapAccesss.Controls.Add(Me.Label17)
        Me.tapAccesss.Controls.Add(Me.cmbWebRole)
        Me.tapAccesss.Controls.Add(Me.Label18)
        Me.tapAccesss.Controls.Add(Me.Label16)
        Me.tapAccesss.Controls.Add(Me.Label15)
        Me.tapAccesss.Controls.Add(Me.txtWebPass)
        Me.tapAccesss.Location = New System.Drawing.Point(4, 22)
        Me.tapAccesss.Name = "tapAccesss"
        Me.tapAccesss.Padding = New System.Windows.Forms.Padding(3)
        Me.tapAccesss.Size = New System.Drawing.Size(567, 554)
        Me.tapAccesss.TabIndex = 2
        Me.tapAccesss.Text = "Реквизиты доступа"
        Me.tapAccesss.UseVisualStyleBackColor = True
        '
        'chkVPN
        '
        Me.chkVPN.AutoSize = True
        Me.chkVPN.Location = New System.Drawing.Point(19, 492)
        Me.chkVPN.Name = "chkVPN"
        Me.chkVPN.Size = New System.Drawing.Size(45, 17)
        Me.chkVPN.TabIndex = 13
        Me.chkVPN.Text = "VPN"
        Me.chkVPN.UseVisualStyleBackColor = True
        '
        'chkAccess
        '
        Me.chkAccess.AutoSize = True
        Me.chkAccess.Location = New System.Drawing.Point(19, 468)
        Me.chkAccess.Name = "chkAccess"
        Me.chkAccess.Size = New System.Drawing.Size(147, 17)
        Me.chkAccess.TabIndex = 12
        Me.chkAccess.Text = "WiFi (Wireless-Employee)"
        Me.chkAccess.UseVisualStyleBackColor = True
        '
        'chkDisablePasswordEnter
        '
        Me.chkDisablePasswordEnter.AutoSize = True
        Me.chkDisablePasswordEnter.Location = New System.Drawing.Point(9, 232)
        Me.chkDisablePasswordEnter.Name = "chkDisablePasswordEnter"
        Me.chkDisablePasswordEnter.Size = New System.Drawing.Size(303, 17)
        Me.chkDisablePasswordEnter.TabIndex = 11
        Me.chkDisablePasswordEnter.Text = "Запретить парольный вход при наличии считывателя"
        Me.chkDisablePasswordEnter.UseVisualStyleBackColor = True
        '
        'grdAccess
        '
        Me.grdAccess.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAccess.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdAccess.Columns.Add(Me.accWh)
        Me.grdAccess.Columns.Add(Me.accDev)
        Me.grdAccess.Columns.Add(Me.accRole)
        Me.grdAccess.Columns.Add(Me.accTill)
        Me.grdAccess.DataRowTemplate = Me.dataRowTemplate1
        Me.grdAccess.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdAccess.GridLineColor = System.Drawing.Color.LightGray
        Me.grdAccess.Location = New System.Drawing.Point(9, 31)
        Me.grdAccess.Name = "grdAccess"
        Me.grdAccess.ReadOnly = True
        Me.grdAccess.RowSelectorPane.Visible = False
        Me.grdAccess.Size = New System.Drawing.Size(552, 195)
        Me.grdAccess.TabIndex = 10
        Me.grdAccess.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'accWh
        '
        Me.accWh.Title = "Подразделение"
        Me.accWh.VisibleIndex = 0
        Me.accWh.Width = 122
        Me.accWh.Initialize("accWh", GetType(String))
        '
        'accDev
        '
        Me.accDev.Title = "Отдел"
        Me.accDev.VisibleIndex = 1
        Me.accDev.Width = 104
        Me.accDev.Initialize("accDev", GetType(String))
        '
        'accRole
        '
        Me.accRole.Title = "Роль"
        Me.accRole.VisibleIndex = 2
        Me.accRole.Width = 171
        Me.accRole.Initialize("accRole", GetType(String))
        '
        'accTill
        '
        Me.accTill.FormatSpecifier = "d"
        Me.accTill.Title = "Срок"
        Me.accTill.VisibleIndex = 3
        Me.accTill.Width = 75
        Me.accTill.Initialize("accTill", GetType(Date))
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
        Me.celldataRowTemplate1Column1.Initialize("accWh")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("accDev")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("accRole")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("accTill")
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
        Me.cellColumnManagerRow1Column1.Initialize("accWh")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("accDev")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("accRole")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("accTill")
        '
        'toolAccess
        '
        Me.toolAccess.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddAccesss, Me.btnRemoveAccess})
        Me.toolAccess.Location = New System.Drawing.Point(3, 3)
        Me.toolAccess.Name = "toolAccess"
        Me.toolAccess.Size = New System.Drawing.Size(561, 25)
        Me.toolAccess.TabIndex = 9
        Me.toolAccess.Text = "ToolStrip1"
        '
        'btnAddAccesss
        '
        Me.btnAddAccesss.Image = CType(resources.GetObject("btnAddAccesss.Image"), System.Drawing.Image)
        Me.btnAddAccesss.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAddAccesss.Name = "btnAddAccesss"
        Me.btnAddAccesss.Size = New System.Drawing.Size(79, 22)
        Me.btnAddAccesss.Text = "Добавить"
        '
        'btnRemoveAccess
        '
        Me.btnRemoveAccess.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRemoveAccess.Image = CType(resources.GetObject("btnRemoveAccess.Image"), System.Drawing.Image)
        Me.btnRemoveAccess.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRemoveAccess.Name = "btnRemoveAccess"
        Me.btnRemoveAccess.Size = New System.Drawing.Size(23, 22)
        Me.btnRemoveAccess.Text = "ToolStripButton1"
        '
        'chkExtAccess
        '
        Me.chkExtAccess.AutoSize = True
        Me.chkExtAccess.Location = New System.Drawing.Point(112, 375)
        Me.chkExtAccess.Name = "chkExtAccess"
        Me.chkExtAccess.Size = New System.Drawing.Size(218, 17)
        Me.chkExtAccess.TabIndex = 8
        Me.chkExtAccess.Text = "Свободный доступ со всех устройств"
        Me.chkExtAccess.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label27.Location = New System.Drawing.Point(14, 448)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(130, 13)
        Me.Label27.TabIndex = 7
        Me.Label27.Text = "Корпоративная сеть:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.Location = New System.Drawing.Point(14, 263)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(128, 13)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "Корпоративный сайт"
        '
        'btnPublish
        '
        Me.btnPublish.Location = New System.Drawing.Point(112, 416)
        Me.btnPublish.Name = "btnPublish"
        Me.btnPublish.Size = New System.Drawing.Size(115, 23)
        Me.btnPublish.TabIndex = 6
        Me.btnPublish.Text = "Синхронизировать"
        Me.btnPublish.UseVisualStyleBackColor = True
        '
        'txtIPScope
        '
        Me.txtIPScope.Location = New System.Drawing.Point(112, 348)
        Me.txtIPScope.Name = "txtIPScope"
        Me.txtIPScope.Size = New System.Drawing.Size(100, 21)
        Me.txtIPScope.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(233, 286)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(206, 13)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "(пустой пароль = отсутствие доступа)"
        '
        'cmbWebRole
        '
        Me.cmbWebRole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWebRole.FormattingEnabled = True
        Me.cmbWebRole.Location = New System.Drawing.Point(112, 310)
        Me.cmbWebRole.Name = "cmbWebRole"
        Me.cmbWebRole.Size = New System.Drawing.Size(387, 21)
        Me.cmbWebRole.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(23, 351)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(82, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Доступ с сети:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(23, 313)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(82, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Роль на сайте:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(23, 286)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Новый пароль:"
        '
        'txtWebPass
        '
        Me.txtWebPass.Location = New System.Drawing.Point(112, 283)
        Me.txtWebPass.Name = "txtWebPass"
        Me.txtWebPass.Size = New System.Drawing.Size(115, 21)
        Me.txtWebPass.TabIndex = 1
        Me.txtWebPass.UseSystemPasswordChar = True
        '
        'tapRoles
        '
        Me.tapRoles.Controls.Add(Me.grdRoles)
        Me.tapRoles.Controls.Add(Me.toolRoles)
        Me.tapRoles.Location = New System.Drawing.Point(4, 22)
        Me.tapRoles.Name = "tapRoles"
        Me.tapRoles.Padding = New System.Windows.Forms.Padding(3)
        Me.tapRoles.Size = New System.Drawing.Size(567, 554)
        Me.tapRoles.TabIndex = 9
        Me.tapRoles.Text = "Роли"
        Me.tapRoles.UseVisualStyleBackColor = True
        '
        'grdRoles
        '
        Me.grdRoles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdRoles.Columns.Add(Me.itmWh)
        Me.grdRoles.Columns.Add(Me.itmDev)
        Me.grdRoles.Columns.Add(Me.itmRole)
        Me.grdRoles.Columns.Add(Me.itmBegin)
        Me.grdRoles.Columns.Add(Me.itmEnd)
        Me.grdRoles.DataRowTemplate = Me.dataRowTemplate2
        Me.grdRoles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdRoles.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdRoles.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdRoles.GridLineColor = System.Drawing.Color.LightGray
        Me.grdRoles.HideSelection = True
        Me.grdRoles.Location = New System.Drawing.Point(3, 28)
        Me.grdRoles.Name = "grdRoles"
        Me.grdRoles.ReadOnly = True
        Me.grdRoles.RowSelectorPane.Visible = False
        Me.grdRoles.Size = New System.Drawing.Size(561, 523)
        Me.grdRoles.TabIndex = 1
        Me.grdRoles.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmWh
        '
        Me.itmWh.Title = "Подразделение"
        Me.itmWh.VisibleIndex = 0
        Me.itmWh.Initialize("itmWh", GetType(String))
        '
        'itmDev
        '
        Me.itmDev.Title = "Отдел"
        Me.itmDev.VisibleIndex = 1
        Me.itmDev.Initialize("itmDev", GetType(String))
        '
        'itmRole
        '
        Me.itmRole.Title = "Роль"
        Me.itmRole.VisibleIndex = 2
        Me.itmRole.Width = 167
        Me.itmRole.Initialize("itmRole", GetType(String))
        '
        'itmBegin
        '
        Me.itmBegin.Title = "Начало"
        Me.itmBegin.VisibleIndex = 3
        Me.itmBegin.Width = 86
        Me.itmBegin.Initialize("itmBegin", GetType(Date))
        '
        'itmEnd
        '
        Me.itmEnd.Title = "Конец"
        Me.itmEnd.VisibleIndex = 4
        Me.itmEnd.Width = 85
        Me.itmEnd.Initialize("itmEnd", GetType(Date))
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
        Me.celldataRowTemplate2Column1.Initialize("itmWh")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("itmDev")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("itmRole")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("itmBegin")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Initialize("itmEnd")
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
        Me.cellColumnManagerRow2Column1.Initialize("itmWh")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("itmDev")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("itmRole")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("itmBegin")
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("itmEnd")
        '
        'toolRoles
        '
        Me.toolRoles.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddRole, Me.btDelRole})
        Me.toolRoles.Location = New System.Drawing.Point(3, 3)
        Me.toolRoles.Name = "toolRoles"
        Me.toolRoles.Size = New System.Drawing.Size(561, 25)
        Me.toolRoles.TabIndex = 0
        Me.toolRoles.Text = "ToolStrip2"
        '
        'btnAddRole
        '
        Me.btnAddRole.Image = CType(resources.GetObject("btnAddRole.Image"), System.Drawing.Image)
        Me.btnAddRole.Name = "btnAddRole"
        Me.btnAddRole.Size = New System.Drawing.Size(109, 22)
        Me.btnAddRole.Text = "Добавить роль"
        '
        'btDelRole
        '
        Me.btDelRole.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btDelRole.Image = CType(resources.GetObject("btDelRole.Image"), System.Drawing.Image)
        Me.btDelRole.Name = "btDelRole"
        Me.btDelRole.Size = New System.Drawing.Size(23, 22)
        Me.btDelRole.Text = "Удалить роль"
        '
        'tapZP
        '
        Me.tapZP.Controls.Add(Me.txtRS)
        Me.tapZP.Controls.Add(Me.txtJalsaniaPass)
        Me.tapZP.Controls.Add(Me.Label20)
        Me.tapZP.Controls.Add(Me.chkGlobalZP)
        Me.tapZP.Controls.Add(Me.txtJalsania)
        Me.tapZP.Controls.Add(Me.Label30)
        Me.tapZP.Controls.Add(Me.Label29)
        Me.tapZP.Controls.Add(Me.Label14)
        Me.tapZP.Location = New System.Drawing.Point(4, 22)
        Me.tapZP.Name = "tapZP"
        Me.tapZP.Padding = New System.Windows.Forms.Padding(3)
        Me.tapZP.Size = New System.Drawing.Size(567, 554)
        Me.tapZP.TabIndex = 1
        Me.tapZP.Text = "Заработная плата"
        Me.tapZP.UseVisualStyleBackColor = True
        '
        'txtRS
        '
        Me.txtRS.Location = New System.Drawing.Point(115, 84)
        Me.txtRS.MaxLength = 20
        Me.txtRS.Name = "txtRS"
        Me.txtRS.Size = New System.Drawing.Size(208, 21)
        Me.txtRS.TabIndex = 5
        '
        'txtJalsaniaPass
        '
        Me.txtJalsaniaPass.Location = New System.Drawing.Point(115, 172)
        Me.txtJalsaniaPass.Name = "txtJalsaniaPass"
        Me.txtJalsaniaPass.Size = New System.Drawing.Size(109, 21)
        Me.txtJalsaniaPass.TabIndex = 4
        Me.txtJalsaniaPass.UseSystemPasswordChar = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Gray
        Me.Label20.Location = New System.Drawing.Point(23, 38)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(347, 13)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Начисление этому сотруднику осуществляет лично руководитель"
        '
        'chkGlobalZP
        '
        Me.chkGlobalZP.AutoSize = True
        Me.chkGlobalZP.Location = New System.Drawing.Point(26, 18)
        Me.chkGlobalZP.Name = "chkGlobalZP"
        Me.chkGlobalZP.Size = New System.Drawing.Size(185, 17)
        Me.chkGlobalZP.TabIndex = 2
        Me.chkGlobalZP.Text = "Административное начисление"
        Me.chkGlobalZP.UseVisualStyleBackColor = True
        '
        'txtJalsania
        '
        Me.txtJalsania.Location = New System.Drawing.Point(115, 145)
        Me.txtJalsania.MaxLength = 20
        Me.txtJalsania.Name = "txtJalsania"
        Me.txtJalsania.Size = New System.Drawing.Size(109, 21)
        Me.txtJalsania.TabIndex = 1
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(43, 87)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(63, 13)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Карт-счет:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(61, 175)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(48, 13)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Пароль:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(27, 148)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(82, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Логин JALSANIA:"
        '
        'tapSecurity
        '
        Me.tapSecurity.Controls.Add(Me.ctrlRights)
        Me.tapSecurity.Location = New System.Drawing.Point(4, 22)
        Me.tapSecurity.Name = "tapSecurity"
        Me.tapSecurity.Padding = New System.Windows.Forms.Padding(3)
        Me.tapSecurity.Size = New System.Drawing.Size(567, 554)
        Me.tapSecurity.TabIndex = 3
        Me.tapSecurity.Text = "Права доступа"
        Me.tapSecurity.UseVisualStyleBackColor = True
        '
        'ctrlRights
        '
        Me.ctrlRights.CanTest = False
        Me.ctrlRights.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlRights.Location = New System.Drawing.Point(3, 3)
        Me.ctrlRights.Name = "ctrlRights"
        Me.ctrlRights.OnlyWithRequests = False
        Me.ctrlRights.Size = New System.Drawing.Size(561, 548)
        Me.ctrlRights.TabIndex = 0
        '
        'tapMail
        '
        Me.tapMail.Controls.Add(Me.lnkCreateEmail)
        Me.tapMail.Controls.Add(Me.ctrlMail)
        Me.tapMail.Location = New System.Drawing.Point(4, 22)
        Me.tapMail.Name = "tapMail"
        Me.tapMail.Padding = New System.Windows.Forms.Padding(3)
        Me.tapMail.Size = New System.Drawing.Size(567, 554)
        Me.tapMail.TabIndex = 4
        Me.tapMail.Text = "Почта"
        Me.tapMail.UseVisualStyleBackColor = True
        '
        'lnkCreateEmail
        '
        Me.lnkCreateEmail.AutoSize = True
        Me.lnkCreateEmail.Location = New System.Drawing.Point(353, 15)
        Me.lnkCreateEmail.Name = "lnkCreateEmail"
        Me.lnkCreateEmail.Size = New System.Drawing.Size(83, 13)
        Me.lnkCreateEmail.TabIndex = 1
        Me.lnkCreateEmail.TabStop = True
        Me.lnkCreateEmail.Text = "Регистрация..."
        '
        'ctrlMail
        '
        Me.ctrlMail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ctrlMail.Location = New System.Drawing.Point(5, 10)
        Me.ctrlMail.Name = "ctrlMail"
        Me.ctrlMail.Size = New System.Drawing.Size(504, 282)
        Me.ctrlMail.TabIndex = 0
        '
        'tabTabel
        '
        Me.tabTabel.Controls.Add(Me.chkWorkWithDinner)
        Me.tabTabel.Controls.Add(Me.cmbTabelMode)
        Me.tabTabel.Controls.Add(Me.Label23)
        Me.tabTabel.Location = New System.Drawing.Point(4, 22)
        Me.tabTabel.Name = "tabTabel"
        Me.tabTabel.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTabel.Size = New System.Drawing.Size(567, 554)
        Me.tabTabel.TabIndex = 5
        Me.tabTabel.Text = "Рабочее время"
        Me.tabTabel.UseVisualStyleBackColor = True
        '
        'chkWorkWithDinner
        '
        Me.chkWorkWithDinner.AutoSize = True
        Me.chkWorkWithDinner.Location = New System.Drawing.Point(118, 45)
        Me.chkWorkWithDinner.Name = "chkWorkWithDinner"
        Me.chkWorkWithDinner.Size = New System.Drawing.Size(164, 17)
        Me.chkWorkWithDinner.TabIndex = 2
        Me.chkWorkWithDinner.Text = "Имеет обеденный перерыв"
        Me.chkWorkWithDinner.UseVisualStyleBackColor = True
        '
        'cmbTabelMode
        '
        Me.cmbTabelMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTabelMode.FormattingEnabled = True
        Me.cmbTabelMode.Items.AddRange(New Object() {"Вручную", "Система учета рабочего времени", "Распределение времени по системе учета рабочего времени"})
        Me.cmbTabelMode.Location = New System.Drawing.Point(118, 18)
        Me.cmbTabelMode.Name = "cmbTabelMode"
        Me.cmbTabelMode.Size = New System.Drawing.Size(376, 21)
        Me.cmbTabelMode.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(19, 21)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(93, 13)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Ведения табеля:"
        '
        'tapPhoto
        '
        Me.tapPhoto.Controls.Add(Me.picPhoto)
        Me.tapPhoto.Controls.Add(Me.ToolStrip1)
        Me.tapPhoto.Location = New System.Drawing.Point(4, 22)
        Me.tapPhoto.Name = "tapPhoto"
        Me.tapPhoto.Padding = New System.Windows.Forms.Padding(3)
        Me.tapPhoto.Size = New System.Drawing.Size(567, 554)
        Me.tapPhoto.TabIndex = 7
        Me.tapPhoto.Text = "Фото"
        Me.tapPhoto.UseVisualStyleBackColor = True
        '
        'picPhoto
        '
        Me.picPhoto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picPhoto.Location = New System.Drawing.Point(3, 28)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(561, 523)
        Me.picPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto.TabIndex = 1
        Me.picPhoto.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnReplacePhoto})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(561, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnReplacePhoto
        '
        Me.btnReplacePhoto.Name = "btnReplacePhoto"
        Me.btnReplacePhoto.Size = New System.Drawing.Size(64, 22)
        Me.btnReplacePhoto.Text = "Заменить"
        '
        'tapDocuments
        '
        Me.tapDocuments.Controls.Add(Me.storeDocuments)
        Me.tapDocuments.Location = New System.Drawing.Point(4, 22)
        Me.tapDocuments.Name = "tapDocuments"
        Me.tapDocuments.Padding = New System.Windows.Forms.Padding(3)
        Me.tapDocuments.Size = New System.Drawing.Size(567, 554)
        Me.tapDocuments.TabIndex = 8
        Me.tapDocuments.Text = "Документы"
        Me.tapDocuments.UseVisualStyleBackColor = True
        '
        'storeDocuments
        '
        Me.storeDocuments.AllowDrop = True
        Me.storeDocuments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.storeDocuments.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.storeDocuments.Location = New System.Drawing.Point(3, 3)
        Me.storeDocuments.Name = "storeDocuments"
        Me.storeDocuments.ReadOnly = False
        Me.storeDocuments.Size = New System.Drawing.Size(561, 548)
        Me.storeDocuments.TabIndex = 0
        '
        'errProv
        '
        Me.errProv.ContainerControl = Me
        '
        'wrkWebData
        '
        '
        'frmManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(596, 643)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManager"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Пользователь"
        Me.tabPrimary.ResumeLayout(False)
        Me.tapPrimary.ResumeLayout(False)
        Me.tapPrimary.PerformLayout()
        Me.tapAccesss.ResumeLayout(False)
        Me.tapAccesss.PerformLayout()
        CType(Me.grdAccess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolAccess.ResumeLayout(False)
        Me.toolAccess.PerformLayout()
        Me.tapRoles.ResumeLayout(False)
        Me.tapRoles.PerformLayout()
        CType(Me.grdRoles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolRoles.ResumeLayout(False)
        Me.toolRoles.PerformLayout()
        Me.tapZP.ResumeLayout(False)
        Me.tapZP.PerformLayout()
        Me.tapSecurity.ResumeLayout(False)
        Me.tapMail.ResumeLayout(False)
        Me.tapMail.PerformLayout()
        Me.tabTabel.ResumeLayout(False)
        Me.tabTabel.PerformLayout()
        Me.tapPhoto.ResumeLayout(False)
        Me.tapPhoto.PerformLayout()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tapDocuments.ResumeLayout(False)
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents txtLogin As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtName As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents lnkDev As LinkLabel
    Friend WithEvents chkActive As CheckBox
    Friend WithEvents chkCanWork As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents calBirth As DateTimePicker
    Friend WithEvents Label5 As Label
    Friend WithEvents txtPasp As TextBox
    Friend WithEvents calPasp As DateTimePicker
    Friend WithEvents Label6 As Label
    Friend WithEvents txtGetter As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtPhone As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents cmbDolgn As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents tabPrimary As TabControl
    Friend WithEvents tapPrimary As TabPage
    Friend WithEvents tapZP As TabPage
    Friend WithEvents cmbFirm As ComboBox
    Private WithEvents btnOK As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents txtShot As TextBox
    Friend WithEvents errProv As ErrorProvider
    Friend WithEvents Label13 As Label
    Friend WithEvents calWork As DateTimePicker
    Friend WithEvents txtJalsania As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents tapAccesss As TabPage
    Friend WithEvents Label17 As Label
    Friend WithEvents cmbWebRole As ComboBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents txtWebPass As TextBox
    Friend WithEvents wrkWebData As System.ComponentModel.BackgroundWorker
    Friend WithEvents txtIPScope As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents btnPublish As Button
    Friend WithEvents Label19 As Label
    Friend WithEvents chkExtAccess As CheckBox
    Friend WithEvents tapSecurity As TabPage
    Friend WithEvents Label20 As Label
    Friend WithEvents chkGlobalZP As CheckBox
    Friend WithEvents txtJabber As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents txtMail As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents tapMail As TabPage
    Friend WithEvents ctrlMail As ctrlMailSettings
    Friend WithEvents lnkCreate As LinkLabel
    Friend WithEvents lnkCreateEmail As LinkLabel
    Friend WithEvents tabTabel As TabPage
    Friend WithEvents cmbTabelMode As ComboBox
    Friend WithEvents Label23 As Label
    Friend WithEvents txtWorkPhone As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents grdAccess As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents toolAccess As ToolStrip
    Friend WithEvents btnAddAccesss As ToolStripButton
    Friend WithEvents btnRemoveAccess As ToolStripButton
    Friend WithEvents accWh As Xceed.Grid.Column
    Friend WithEvents accDev As Xceed.Grid.Column
    Friend WithEvents accRole As Xceed.Grid.Column
    Friend WithEvents accTill As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents txtCode As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents chkWorkWithDinner As CheckBox
    Friend WithEvents chkDisablePasswordEnter As CheckBox
    Friend WithEvents ctrlRights As ctrlRights
    Friend WithEvents tapPhoto As TabPage
    Friend WithEvents picPhoto As PictureBox
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btnReplacePhoto As ToolStripButton
    Friend WithEvents tapDocuments As TabPage
    Friend WithEvents storeDocuments As store.StoreContainerControl
    Friend WithEvents txtInternal As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents chkAccess As CheckBox
    Friend WithEvents tapRoles As TabPage
    Friend WithEvents toolRoles As ToolStrip
    Friend WithEvents btnAddRole As ToolStripButton
    Friend WithEvents btDelRole As ToolStripButton
    Friend WithEvents grdRoles As Xceed.Grid.GridControl
    Friend WithEvents itmWh As Xceed.Grid.Column
    Friend WithEvents itmDev As Xceed.Grid.Column
    Friend WithEvents itmRole As Xceed.Grid.Column
    Friend WithEvents itmBegin As Xceed.Grid.Column
    Friend WithEvents itmEnd As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column14 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents txtINN As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents chkVPN As CheckBox
    Friend WithEvents txtJalsaniaPass As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents txtRS As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents lnkAddress As LinkLabel
End Class
