<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmDocumentTypePersonalEnterWork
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocumentTypePersonalEnterWork))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPrint = New System.Windows.Forms.ToolStripButton()
        Me.btnStart = New System.Windows.Forms.ToolStripButton()
        Me.tabPrimary = New DevExpress.XtraTab.XtraTabControl()
        Me.tapMain = New DevExpress.XtraTab.XtraTabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtINN = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.txtPaspGetter = New System.Windows.Forms.TextBox()
        Me.txtPaspNumber = New System.Windows.Forms.TextBox()
        Me.txtPaspSerial = New System.Windows.Forms.TextBox()
        Me.calPaspGet = New System.Windows.Forms.DateTimePicker()
        Me.calBirth = New System.Windows.Forms.DateTimePicker()
        Me.txtSecond = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFirst = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLast = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tapWork = New DevExpress.XtraTab.XtraTabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chkAnsw = New System.Windows.Forms.CheckBox()
        Me.calTill = New System.Windows.Forms.DateTimePicker()
        Me.chkIsp = New System.Windows.Forms.CheckBox()
        Me.calBegin = New System.Windows.Forms.DateTimePicker()
        Me.txtDolgn = New System.Windows.Forms.TextBox()
        Me.lnkDevision = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tapDocs = New DevExpress.XtraTab.XtraTabPage()
        Me.tapChain = New DevExpress.XtraTab.XtraTabPage()
        Me.SignFlowControl1 = New soldaro.documents.ext.SignFlowControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CtrlDocumentAttachments1 = New soldaro.documents.ext.ctrlDocumentAttachments()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.lblFirm = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.errprov = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lnlPassport = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.HyperlinkLabelControl1 = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.HyperlinkLabelControl2 = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.HyperlinkLabelControl3 = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.HyperlinkLabelControl4 = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapMain.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tapWork.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.tapDocs.SuspendLayout()
        Me.tapChain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.errprov, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSave, Me.sep1, Me.btnPrint, Me.btnStart})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(700, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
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
        Me.btnSave.Text = "Сохранить"
        '
        'sep1
        '
        Me.sep1.Name = "sep1"
        Me.sep1.Size = New System.Drawing.Size(6, 25)
        '
        'btnPrint
        '
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(66, 22)
        Me.btnPrint.Text = "Печать"
        '
        'btnStart
        '
        Me.btnStart.Image = CType(resources.GetObject("btnStart.Image"), System.Drawing.Image)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(86, 22)
        Me.btnStart.Text = "Подписать"
        '
        'tabPrimary
        '
        Me.tabPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPrimary.Location = New System.Drawing.Point(3, 111)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedTabPage = Me.tapMain
        Me.tabPrimary.Size = New System.Drawing.Size(700, 342)
        Me.tabPrimary.TabIndex = 2
        Me.tabPrimary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapMain, Me.tapWork, Me.tapDocs, Me.tapChain})
        '
        'tapMain
        '
        Me.tapMain.Controls.Add(Me.Panel2)
        Me.tapMain.Name = "tapMain"
        Me.tapMain.Size = New System.Drawing.Size(698, 317)
        Me.tapMain.Text = "Основные сведения"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtINN)
        Me.Panel2.Controls.Add(Me.txtPhone)
        Me.Panel2.Controls.Add(Me.txtAddress)
        Me.Panel2.Controls.Add(Me.txtPaspGetter)
        Me.Panel2.Controls.Add(Me.txtPaspNumber)
        Me.Panel2.Controls.Add(Me.txtPaspSerial)
        Me.Panel2.Controls.Add(Me.calPaspGet)
        Me.Panel2.Controls.Add(Me.calBirth)
        Me.Panel2.Controls.Add(Me.txtSecond)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.txtFirst)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtLast)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(8, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(660, 297)
        Me.Panel2.TabIndex = 19
        '
        'txtINN
        '
        Me.txtINN.Location = New System.Drawing.Point(116, 93)
        Me.txtINN.MaxLength = 13
        Me.txtINN.Name = "txtINN"
        Me.txtINN.Size = New System.Drawing.Size(143, 21)
        Me.txtINN.TabIndex = 19
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(116, 251)
        Me.txtPhone.MaxLength = 10
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(140, 21)
        Me.txtPhone.TabIndex = 9
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(116, 208)
        Me.txtAddress.MaxLength = 250
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(517, 21)
        Me.txtAddress.TabIndex = 8
        '
        'txtPaspGetter
        '
        Me.txtPaspGetter.Location = New System.Drawing.Point(224, 181)
        Me.txtPaspGetter.MaxLength = 250
        Me.txtPaspGetter.Name = "txtPaspGetter"
        Me.txtPaspGetter.Size = New System.Drawing.Size(409, 21)
        Me.txtPaspGetter.TabIndex = 7
        '
        'txtPaspNumber
        '
        Me.txtPaspNumber.Location = New System.Drawing.Point(176, 154)
        Me.txtPaspNumber.MaxLength = 6
        Me.txtPaspNumber.Name = "txtPaspNumber"
        Me.txtPaspNumber.Size = New System.Drawing.Size(83, 21)
        Me.txtPaspNumber.TabIndex = 5
        '
        'txtPaspSerial
        '
        Me.txtPaspSerial.Location = New System.Drawing.Point(116, 154)
        Me.txtPaspSerial.MaxLength = 4
        Me.txtPaspSerial.Name = "txtPaspSerial"
        Me.txtPaspSerial.Size = New System.Drawing.Size(54, 21)
        Me.txtPaspSerial.TabIndex = 4
        '
        'calPaspGet
        '
        Me.calPaspGet.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calPaspGet.Location = New System.Drawing.Point(116, 181)
        Me.calPaspGet.Name = "calPaspGet"
        Me.calPaspGet.Size = New System.Drawing.Size(94, 21)
        Me.calPaspGet.TabIndex = 6
        '
        'calBirth
        '
        Me.calBirth.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBirth.Location = New System.Drawing.Point(116, 125)
        Me.calBirth.Name = "calBirth"
        Me.calBirth.Size = New System.Drawing.Size(93, 21)
        Me.calBirth.TabIndex = 3
        '
        'txtSecond
        '
        Me.txtSecond.Location = New System.Drawing.Point(116, 62)
        Me.txtSecond.MaxLength = 50
        Me.txtSecond.Name = "txtSecond"
        Me.txtSecond.Size = New System.Drawing.Size(215, 21)
        Me.txtSecond.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(70, 184)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "выдан"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Location = New System.Drawing.Point(262, 254)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(257, 13)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "без +7, 8 и любых других символов, 9171234567"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(52, 254)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 13)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "Телефон:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 211)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Зарегистрирован:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(53, 157)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Паспорт:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(70, 97)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 13)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "ИНН:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Дата рождения:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(46, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Отчество:"
        '
        'txtFirst
        '
        Me.txtFirst.Location = New System.Drawing.Point(116, 35)
        Me.txtFirst.MaxLength = 50
        Me.txtFirst.Name = "txtFirst"
        Me.txtFirst.Size = New System.Drawing.Size(215, 21)
        Me.txtFirst.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(76, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Имя:"
        '
        'txtLast
        '
        Me.txtLast.Location = New System.Drawing.Point(116, 8)
        Me.txtLast.MaxLength = 50
        Me.txtLast.Name = "txtLast"
        Me.txtLast.Size = New System.Drawing.Size(215, 21)
        Me.txtLast.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(51, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Фамилия:"
        '
        'tapWork
        '
        Me.tapWork.Controls.Add(Me.Panel3)
        Me.tapWork.Name = "tapWork"
        Me.tapWork.Size = New System.Drawing.Size(698, 317)
        Me.tapWork.Text = "Должность"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chkAnsw)
        Me.Panel3.Controls.Add(Me.calTill)
        Me.Panel3.Controls.Add(Me.chkIsp)
        Me.Panel3.Controls.Add(Me.calBegin)
        Me.Panel3.Controls.Add(Me.txtDolgn)
        Me.Panel3.Controls.Add(Me.lnkDevision)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Location = New System.Drawing.Point(12, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(672, 282)
        Me.Panel3.TabIndex = 9
        '
        'chkAnsw
        '
        Me.chkAnsw.AutoSize = True
        Me.chkAnsw.Location = New System.Drawing.Point(102, 64)
        Me.chkAnsw.Name = "chkAnsw"
        Me.chkAnsw.Size = New System.Drawing.Size(196, 17)
        Me.chkAnsw.TabIndex = 2
        Me.chkAnsw.Text = "Может быть исполнителем работ"
        Me.chkAnsw.UseVisualStyleBackColor = True
        '
        'calTill
        '
        Me.calTill.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calTill.Location = New System.Drawing.Point(374, 105)
        Me.calTill.Name = "calTill"
        Me.calTill.Size = New System.Drawing.Size(102, 21)
        Me.calTill.TabIndex = 5
        '
        'chkIsp
        '
        Me.chkIsp.AutoSize = True
        Me.chkIsp.Location = New System.Drawing.Point(223, 108)
        Me.chkIsp.Name = "chkIsp"
        Me.chkIsp.Size = New System.Drawing.Size(148, 17)
        Me.chkIsp.TabIndex = 4
        Me.chkIsp.Text = "Испытателный срок до:"
        Me.chkIsp.UseVisualStyleBackColor = True
        '
        'calBegin
        '
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBegin.Location = New System.Drawing.Point(103, 105)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.Size = New System.Drawing.Size(102, 21)
        Me.calBegin.TabIndex = 3
        '
        'txtDolgn
        '
        Me.txtDolgn.Location = New System.Drawing.Point(103, 33)
        Me.txtDolgn.MaxLength = 250
        Me.txtDolgn.Name = "txtDolgn"
        Me.txtDolgn.Size = New System.Drawing.Size(373, 21)
        Me.txtDolgn.TabIndex = 1
        '
        'lnkDevision
        '
        Me.lnkDevision.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkDevision.Location = New System.Drawing.Point(103, 9)
        Me.lnkDevision.Name = "lnkDevision"
        Me.lnkDevision.Size = New System.Drawing.Size(59, 13)
        Me.lnkDevision.TabIndex = 0
        Me.lnkDevision.Text = "не выбрано"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(21, 109)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 13)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Дата начала:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(29, 36)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 13)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Должность:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Подразделение:"
        '
        'tapDocs
        '
        Me.tapDocs.Controls.Add(Me.Label20)
        Me.tapDocs.Controls.Add(Me.Label17)
        Me.tapDocs.Controls.Add(Me.HyperlinkLabelControl2)
        Me.tapDocs.Controls.Add(Me.HyperlinkLabelControl1)
        Me.tapDocs.Controls.Add(Me.HyperlinkLabelControl4)
        Me.tapDocs.Controls.Add(Me.HyperlinkLabelControl3)
        Me.tapDocs.Controls.Add(Me.lnlPassport)
        Me.tapDocs.Controls.Add(Me.Label19)
        Me.tapDocs.Controls.Add(Me.Label18)
        Me.tapDocs.Controls.Add(Me.Label22)
        Me.tapDocs.Controls.Add(Me.Label21)
        Me.tapDocs.Controls.Add(Me.Label16)
        Me.tapDocs.Name = "tapDocs"
        Me.tapDocs.Size = New System.Drawing.Size(698, 317)
        Me.tapDocs.Text = "Документы"
        '
        'tapChain
        '
        Me.tapChain.AutoScroll = True
        Me.tapChain.Controls.Add(Me.SignFlowControl1)
        Me.tapChain.Name = "tapChain"
        Me.tapChain.Size = New System.Drawing.Size(698, 317)
        Me.tapChain.Text = "Цепочка согласования"
        '
        'SignFlowControl1
        '
        Me.SignFlowControl1.AutoSize = True
        Me.SignFlowControl1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SignFlowControl1.Location = New System.Drawing.Point(9, 10)
        Me.SignFlowControl1.Name = "SignFlowControl1"
        Me.SignFlowControl1.Size = New System.Drawing.Size(0, 0)
        Me.SignFlowControl1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CtrlDocumentAttachments1)
        Me.Panel1.Controls.Add(Me.lblNumber)
        Me.Panel1.Controls.Add(Me.lblFirm)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(700, 83)
        Me.Panel1.TabIndex = 1
        '
        'CtrlDocumentAttachments1
        '
        Me.CtrlDocumentAttachments1.AutoSize = True
        Me.CtrlDocumentAttachments1.Location = New System.Drawing.Point(60, 58)
        Me.CtrlDocumentAttachments1.Name = "CtrlDocumentAttachments1"
        Me.CtrlDocumentAttachments1.Size = New System.Drawing.Size(143, 19)
        Me.CtrlDocumentAttachments1.TabIndex = 4
        '
        'lblNumber
        '
        Me.lblNumber.AutoSize = True
        Me.lblNumber.Location = New System.Drawing.Point(128, 17)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(13, 13)
        Me.lblNumber.TabIndex = 1
        Me.lblNumber.Text = "0"
        '
        'lblFirm
        '
        Me.lblFirm.AutoSize = True
        Me.lblFirm.Location = New System.Drawing.Point(128, 38)
        Me.lblFirm.Name = "lblFirm"
        Me.lblFirm.Size = New System.Drawing.Size(79, 13)
        Me.lblFirm.TabIndex = 3
        Me.lblFirm.Text = "Предприятие:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(45, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(79, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Предприятие:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(24, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Номер документа:"
        '
        'errprov
        '
        Me.errprov.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errprov.ContainerControl = Me
        Me.errprov.Icon = CType(resources.GetObject("errprov.Icon"), System.Drawing.Icon)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(30, 44)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Основной разворот:"
        '
        'lnlPassport
        '
        Me.lnlPassport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnlPassport.Location = New System.Drawing.Point(146, 44)
        Me.lnlPassport.Name = "lnlPassport"
        Me.lnlPassport.Size = New System.Drawing.Size(64, 13)
        Me.lnlPassport.TabIndex = 1
        Me.lnlPassport.Text = "отсутствует"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.Location = New System.Drawing.Point(84, 19)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Паспорт"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(81, 69)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Прописка:"
        '
        'HyperlinkLabelControl1
        '
        Me.HyperlinkLabelControl1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HyperlinkLabelControl1.Location = New System.Drawing.Point(146, 69)
        Me.HyperlinkLabelControl1.Name = "HyperlinkLabelControl1"
        Me.HyperlinkLabelControl1.Size = New System.Drawing.Size(64, 13)
        Me.HyperlinkLabelControl1.TabIndex = 1
        Me.HyperlinkLabelControl1.Text = "отсутствует"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(21, 94)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(119, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Семейное положение:"
        '
        'HyperlinkLabelControl2
        '
        Me.HyperlinkLabelControl2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HyperlinkLabelControl2.Location = New System.Drawing.Point(146, 94)
        Me.HyperlinkLabelControl2.Name = "HyperlinkLabelControl2"
        Me.HyperlinkLabelControl2.Size = New System.Drawing.Size(64, 13)
        Me.HyperlinkLabelControl2.TabIndex = 1
        Me.HyperlinkLabelControl2.Text = "отсутствует"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.Location = New System.Drawing.Point(90, 145)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Другие"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(108, 170)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "ИНН:"
        '
        'HyperlinkLabelControl3
        '
        Me.HyperlinkLabelControl3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HyperlinkLabelControl3.Location = New System.Drawing.Point(146, 168)
        Me.HyperlinkLabelControl3.Name = "HyperlinkLabelControl3"
        Me.HyperlinkLabelControl3.Size = New System.Drawing.Size(64, 13)
        Me.HyperlinkLabelControl3.TabIndex = 1
        Me.HyperlinkLabelControl3.Text = "отсутствует"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(94, 194)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 13)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "СНИЛС:"
        '
        'HyperlinkLabelControl4
        '
        Me.HyperlinkLabelControl4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HyperlinkLabelControl4.Location = New System.Drawing.Point(146, 192)
        Me.HyperlinkLabelControl4.Name = "HyperlinkLabelControl4"
        Me.HyperlinkLabelControl4.Size = New System.Drawing.Size(64, 13)
        Me.HyperlinkLabelControl4.TabIndex = 1
        Me.HyperlinkLabelControl4.Text = "отсутствует"
        '
        'frmDocumentTypePersonalEnterWork
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(706, 456)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDocumentTypePersonalEnterWork"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Заявление о приеме на работу"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapMain.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.tapWork.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.tapDocs.ResumeLayout(False)
        Me.tapDocs.PerformLayout()
        Me.tapChain.ResumeLayout(False)
        Me.tapChain.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.errprov, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btnClose As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tabPrimary As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapMain As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents txtSecond As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtFirst As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtLast As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents calBirth As DateTimePicker
    Friend WithEvents Label4 As Label
    Friend WithEvents txtPaspGetter As TextBox
    Friend WithEvents txtPaspNumber As TextBox
    Friend WithEvents txtPaspSerial As TextBox
    Friend WithEvents calPaspGet As DateTimePicker
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtAddress As TextBox
    Friend WithEvents tapWork As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblNumber As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txtDolgn As TextBox
    Friend WithEvents lnkDevision As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents calTill As DateTimePicker
    Friend WithEvents chkIsp As CheckBox
    Friend WithEvents calBegin As DateTimePicker
    Friend WithEvents btnPrint As ToolStripButton
    Friend WithEvents chkAnsw As CheckBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtPhone As TextBox
    Friend WithEvents btnSave As ToolStripButton
    Friend WithEvents btnStart As ToolStripButton
    Friend WithEvents lblFirm As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents sep1 As ToolStripSeparator
    Friend WithEvents Label14 As Label
    Friend WithEvents tapChain As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SignFlowControl1 As soldaro.documents.ext.SignFlowControl
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents CtrlDocumentAttachments1 As soldaro.documents.ext.ctrlDocumentAttachments
    Friend WithEvents txtINN As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents errprov As ErrorProvider
    Friend WithEvents tapDocs As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label20 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents HyperlinkLabelControl2 As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents HyperlinkLabelControl1 As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents HyperlinkLabelControl4 As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents HyperlinkLabelControl3 As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lnlPassport As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label16 As Label
End Class
