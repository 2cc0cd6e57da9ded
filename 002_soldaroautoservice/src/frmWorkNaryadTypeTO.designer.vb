<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkNaryadTypeTO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWorkNaryadTypeTO))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BonusCardControl1 = New soldaro.pos.BonusCardControl()
        Me.CtrlPrevToInfo1 = New soldaro.autoservice.ctrlPrevToInfo()
        Me.lnkShedule = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lnkBalance = New DevExpress.XtraEditors.LabelControl()
        Me.lblDuration = New DevExpress.XtraEditors.LabelControl()
        Me.lblTO = New System.Windows.Forms.Label()
        Me.lnkChangeWorkAt = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.chkBackReplaced = New System.Windows.Forms.CheckBox()
        Me.cmbChangesFix = New System.Windows.Forms.ComboBox()
        Me.chkClientWait = New System.Windows.Forms.CheckBox()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblWorkAt = New DevExpress.XtraEditors.LabelControl()
        Me.lnkPayer = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lnkZak = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lnkCar = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lnkChangeCont = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lnkContract = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lnkChangePayer = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lnkChangeGetter = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lnkChangeCar = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.tabPrimary = New DevExpress.XtraTab.XtraTabControl()
        Me.tapEntry = New DevExpress.XtraTab.XtraTabPage()
        Me.ctrlWorks = New soldaro.autoservice.ctrlNaryadEntry()
        Me.tapRequest = New DevExpress.XtraTab.XtraTabPage()
        Me.ctrlRequests = New soldaro.autoservice.ctrlNaryadRequest()
        Me.tapIn = New DevExpress.XtraTab.XtraTabPage()
        Me.ctrlInvoice = New soldaro.autoservice.ctrlNaryadInvoice()
        Me.tapRecomends = New DevExpress.XtraTab.XtraTabPage()
        Me.ctrlRecomends = New soldaro.autoservice.ctrlCarRecomends()
        Me.tapCallbacs = New DevExpress.XtraTab.XtraTabPage()
        Me.CtrlCallbacks1 = New soldaro.autoservice.ctrlCallbacks()
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDocuments = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepInvoice = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRequestList = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRepInputAct = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnWorkPlan = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnWareList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnInWork = New System.Windows.Forms.ToolStripButton()
        Me.btnCloseNaryad = New System.Windows.Forms.ToolStripButton()
        Me.btnOpenNaryad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRealAccept = New System.Windows.Forms.ToolStripButton()
        Me.btnRealUnAccept = New System.Windows.Forms.ToolStripButton()
        Me.ctxDuration = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnDuration10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDuration15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDuration20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDuration30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDuration60 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDuration2h = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxCar = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnCarHsitory = New System.Windows.Forms.ToolStripMenuItem()
        Me.tapMaterials = New DevExpress.XtraTab.XtraTabPage()
        Me.tapHistory = New DevExpress.XtraTab.XtraTabPage()
        Me.CtrlNaryadMaterials1 = New soldaro.autoservice.ctrlNaryadMaterials()
        Me.CtrlHistory1 = New soldaro.pos.ctrlHistory()
        Me.Panel1.SuspendLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapEntry.SuspendLayout()
        Me.tapRequest.SuspendLayout()
        Me.tapIn.SuspendLayout()
        Me.tapRecomends.SuspendLayout()
        Me.tapCallbacs.SuspendLayout()
        Me.toolPrimary.SuspendLayout()
        Me.ctxDuration.SuspendLayout()
        Me.ctxCar.SuspendLayout()
        Me.tapMaterials.SuspendLayout()
        Me.tapHistory.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BonusCardControl1)
        Me.Panel1.Controls.Add(Me.CtrlPrevToInfo1)
        Me.Panel1.Controls.Add(Me.lnkShedule)
        Me.Panel1.Controls.Add(Me.lnkBalance)
        Me.Panel1.Controls.Add(Me.lblDuration)
        Me.Panel1.Controls.Add(Me.lblTO)
        Me.Panel1.Controls.Add(Me.lnkChangeWorkAt)
        Me.Panel1.Controls.Add(Me.chkBackReplaced)
        Me.Panel1.Controls.Add(Me.cmbChangesFix)
        Me.Panel1.Controls.Add(Me.chkClientWait)
        Me.Panel1.Controls.Add(Me.txtComment)
        Me.Panel1.Controls.Add(Me.LabelControl2)
        Me.Panel1.Controls.Add(Me.LabelControl5)
        Me.Panel1.Controls.Add(Me.LabelControl4)
        Me.Panel1.Controls.Add(Me.LabelControl1)
        Me.Panel1.Controls.Add(Me.lblWorkAt)
        Me.Panel1.Controls.Add(Me.lnkPayer)
        Me.Panel1.Controls.Add(Me.lnkZak)
        Me.Panel1.Controls.Add(Me.lnkCar)
        Me.Panel1.Controls.Add(Me.lnkChangeCont)
        Me.Panel1.Controls.Add(Me.lnkContract)
        Me.Panel1.Controls.Add(Me.lnkChangePayer)
        Me.Panel1.Controls.Add(Me.lnkChangeGetter)
        Me.Panel1.Controls.Add(Me.lnkChangeCar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1059, 284)
        Me.Panel1.TabIndex = 1
        '
        'BonusCardControl1
        '
        Me.BonusCardControl1.AutoSize = True
        Me.BonusCardControl1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BonusCardControl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BonusCardControl1.Location = New System.Drawing.Point(71, 209)
        Me.BonusCardControl1.Name = "BonusCardControl1"
        Me.BonusCardControl1.Size = New System.Drawing.Size(215, 20)
        Me.BonusCardControl1.TabIndex = 37
        '
        'CtrlPrevToInfo1
        '
        Me.CtrlPrevToInfo1.AutoSize = True
        Me.CtrlPrevToInfo1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtrlPrevToInfo1.Location = New System.Drawing.Point(20, 256)
        Me.CtrlPrevToInfo1.Name = "CtrlPrevToInfo1"
        Me.CtrlPrevToInfo1.Size = New System.Drawing.Size(161, 19)
        Me.CtrlPrevToInfo1.TabIndex = 36
        '
        'lnkShedule
        '
        Me.lnkShedule.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkShedule.Location = New System.Drawing.Point(117, 130)
        Me.lnkShedule.Name = "lnkShedule"
        Me.lnkShedule.Size = New System.Drawing.Size(110, 13)
        Me.lnkShedule.TabIndex = 35
        Me.lnkShedule.Text = "HyperlinkLabelControl1"
        '
        'lnkBalance
        '
        Me.lnkBalance.AllowHtmlString = True
        Me.lnkBalance.Location = New System.Drawing.Point(117, 31)
        Me.lnkBalance.Name = "lnkBalance"
        Me.lnkBalance.Size = New System.Drawing.Size(120, 13)
        Me.lnkBalance.TabIndex = 34
        Me.lnkBalance.Text = "Нет данных по балансу"
        '
        'lblDuration
        '
        Me.lblDuration.AutoEllipsis = True
        Me.lblDuration.Location = New System.Drawing.Point(233, 130)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(28, 13)
        Me.lblDuration.TabIndex = 32
        Me.lblDuration.Text = "00:00"
        '
        'lblTO
        '
        Me.lblTO.AutoSize = True
        Me.lblTO.Location = New System.Drawing.Point(117, 237)
        Me.lblTO.Name = "lblTO"
        Me.lblTO.Size = New System.Drawing.Size(97, 13)
        Me.lblTO.TabIndex = 30
        Me.lblTO.Text = "Наименование ТО"
        '
        'lnkChangeWorkAt
        '
        Me.lnkChangeWorkAt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkChangeWorkAt.Location = New System.Drawing.Point(41, 109)
        Me.lnkChangeWorkAt.Name = "lnkChangeWorkAt"
        Me.lnkChangeWorkAt.Size = New System.Drawing.Size(70, 13)
        Me.lnkChangeWorkAt.TabIndex = 29
        Me.lnkChangeWorkAt.Text = "Исполнитель:"
        '
        'chkBackReplaced
        '
        Me.chkBackReplaced.AutoSize = True
        Me.chkBackReplaced.Location = New System.Drawing.Point(512, 184)
        Me.chkBackReplaced.Name = "chkBackReplaced"
        Me.chkBackReplaced.Size = New System.Drawing.Size(215, 17)
        Me.chkBackReplaced.TabIndex = 28
        Me.chkBackReplaced.Text = "Вернуть замененные запасные части"
        Me.chkBackReplaced.UseVisualStyleBackColor = True
        '
        'cmbChangesFix
        '
        Me.cmbChangesFix.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChangesFix.FormattingEnabled = True
        Me.cmbChangesFix.Items.AddRange(New Object() {"Согласовывать лично", "Согласовывать по телефону", "Согласовывать через факс/e-mail"})
        Me.cmbChangesFix.Location = New System.Drawing.Point(117, 182)
        Me.cmbChangesFix.Name = "cmbChangesFix"
        Me.cmbChangesFix.Size = New System.Drawing.Size(268, 21)
        Me.cmbChangesFix.TabIndex = 27
        '
        'chkClientWait
        '
        Me.chkClientWait.AutoSize = True
        Me.chkClientWait.Location = New System.Drawing.Point(395, 184)
        Me.chkClientWait.Name = "chkClientWait"
        Me.chkClientWait.Size = New System.Drawing.Size(111, 17)
        Me.chkClientWait.TabIndex = 26
        Me.chkClientWait.Text = "Клиент ожидает"
        Me.chkClientWait.UseVisualStyleBackColor = True
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(117, 152)
        Me.txtComment.MaxLength = 100
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(494, 21)
        Me.txtComment.TabIndex = 23
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(75, 130)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl2.TabIndex = 22
        Me.LabelControl2.Text = "Заезд:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(93, 237)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl5.TabIndex = 19
        Me.LabelControl5.Text = "ТО:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(53, 185)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl4.TabIndex = 19
        Me.LabelControl4.Text = "Изменения:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(40, 155)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl1.TabIndex = 18
        Me.LabelControl1.Text = "Комментарий:"
        '
        'lblWorkAt
        '
        Me.lblWorkAt.AllowHtmlString = True
        Me.lblWorkAt.Location = New System.Drawing.Point(117, 109)
        Me.lblWorkAt.Name = "lblWorkAt"
        Me.lblWorkAt.Size = New System.Drawing.Size(62, 13)
        Me.lblWorkAt.TabIndex = 17
        Me.lblWorkAt.Text = "не указан..."
        '
        'lnkPayer
        '
        Me.lnkPayer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkPayer.Location = New System.Drawing.Point(117, 50)
        Me.lnkPayer.Name = "lnkPayer"
        Me.lnkPayer.Size = New System.Drawing.Size(62, 13)
        Me.lnkPayer.TabIndex = 14
        Me.lnkPayer.Text = "не указан..."
        '
        'lnkZak
        '
        Me.lnkZak.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkZak.Location = New System.Drawing.Point(117, 69)
        Me.lnkZak.Name = "lnkZak"
        Me.lnkZak.Size = New System.Drawing.Size(62, 13)
        Me.lnkZak.TabIndex = 13
        Me.lnkZak.Text = "не указан..."
        '
        'lnkCar
        '
        Me.lnkCar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkCar.Location = New System.Drawing.Point(117, 88)
        Me.lnkCar.Name = "lnkCar"
        Me.lnkCar.Size = New System.Drawing.Size(62, 13)
        Me.lnkCar.TabIndex = 12
        Me.lnkCar.Text = "не указан..."
        '
        'lnkChangeCont
        '
        Me.lnkChangeCont.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkChangeCont.Location = New System.Drawing.Point(64, 10)
        Me.lnkChangeCont.Name = "lnkChangeCont"
        Me.lnkChangeCont.Size = New System.Drawing.Size(47, 13)
        Me.lnkChangeCont.TabIndex = 11
        Me.lnkChangeCont.Text = "Договор:"
        '
        'lnkContract
        '
        Me.lnkContract.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkContract.Location = New System.Drawing.Point(117, 10)
        Me.lnkContract.Name = "lnkContract"
        Me.lnkContract.Size = New System.Drawing.Size(47, 13)
        Me.lnkContract.TabIndex = 10
        Me.lnkContract.Text = "Договор:"
        '
        'lnkChangePayer
        '
        Me.lnkChangePayer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkChangePayer.Location = New System.Drawing.Point(43, 50)
        Me.lnkChangePayer.Name = "lnkChangePayer"
        Me.lnkChangePayer.Size = New System.Drawing.Size(68, 13)
        Me.lnkChangePayer.TabIndex = 9
        Me.lnkChangePayer.Text = "Плательщик:"
        '
        'lnkChangeGetter
        '
        Me.lnkChangeGetter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkChangeGetter.Location = New System.Drawing.Point(60, 69)
        Me.lnkChangeGetter.Name = "lnkChangeGetter"
        Me.lnkChangeGetter.Size = New System.Drawing.Size(51, 13)
        Me.lnkChangeGetter.TabIndex = 15
        Me.lnkChangeGetter.Text = "Заказчик:"
        '
        'lnkChangeCar
        '
        Me.lnkChangeCar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkChangeCar.Location = New System.Drawing.Point(46, 88)
        Me.lnkChangeCar.Name = "lnkChangeCar"
        Me.lnkChangeCar.Size = New System.Drawing.Size(65, 13)
        Me.lnkChangeCar.TabIndex = 8
        Me.lnkChangeCar.Text = "Автомобиль:"
        '
        'tabPrimary
        '
        Me.tabPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPrimary.Location = New System.Drawing.Point(3, 312)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedTabPage = Me.tapEntry
        Me.tabPrimary.Size = New System.Drawing.Size(1059, 337)
        Me.tabPrimary.TabIndex = 4
        Me.tabPrimary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapRequest, Me.tapEntry, Me.tapMaterials, Me.tapIn, Me.tapRecomends, Me.tapCallbacs, Me.tapHistory})
        '
        'tapEntry
        '
        Me.tapEntry.Controls.Add(Me.ctrlWorks)
        Me.tapEntry.Name = "tapEntry"
        Me.tapEntry.Size = New System.Drawing.Size(1057, 312)
        Me.tapEntry.Text = "Работы"
        '
        'ctrlWorks
        '
        Me.ctrlWorks.AllNewExtended = False
        Me.ctrlWorks.AllowChangePrices = False
        Me.ctrlWorks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlWorks.Location = New System.Drawing.Point(0, 0)
        Me.ctrlWorks.Name = "ctrlWorks"
        Me.ctrlWorks.Size = New System.Drawing.Size(1057, 312)
        Me.ctrlWorks.TabIndex = 2
        '
        'tapRequest
        '
        Me.tapRequest.Controls.Add(Me.ctrlRequests)
        Me.tapRequest.Name = "tapRequest"
        Me.tapRequest.Size = New System.Drawing.Size(1057, 312)
        Me.tapRequest.Text = "Заявка "
        '
        'ctrlRequests
        '
        Me.ctrlRequests.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlRequests.Location = New System.Drawing.Point(0, 0)
        Me.ctrlRequests.Name = "ctrlRequests"
        Me.ctrlRequests.Size = New System.Drawing.Size(1057, 312)
        Me.ctrlRequests.TabIndex = 0
        '
        'tapIn
        '
        Me.tapIn.Controls.Add(Me.ctrlInvoice)
        Me.tapIn.Name = "tapIn"
        Me.tapIn.Size = New System.Drawing.Size(1057, 312)
        Me.tapIn.Text = "Приемка"
        '
        'ctrlInvoice
        '
        Me.ctrlInvoice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlInvoice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ctrlInvoice.Location = New System.Drawing.Point(0, 0)
        Me.ctrlInvoice.Name = "ctrlInvoice"
        Me.ctrlInvoice.Size = New System.Drawing.Size(1057, 312)
        Me.ctrlInvoice.TabIndex = 0
        '
        'tapRecomends
        '
        Me.tapRecomends.Controls.Add(Me.ctrlRecomends)
        Me.tapRecomends.Name = "tapRecomends"
        Me.tapRecomends.Size = New System.Drawing.Size(1057, 306)
        Me.tapRecomends.Text = "Рекомендации"
        '
        'ctrlRecomends
        '
        Me.ctrlRecomends.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlRecomends.Location = New System.Drawing.Point(0, 0)
        Me.ctrlRecomends.Name = "ctrlRecomends"
        Me.ctrlRecomends.Size = New System.Drawing.Size(1057, 306)
        Me.ctrlRecomends.TabIndex = 0
        '
        'tapCallbacs
        '
        Me.tapCallbacs.Controls.Add(Me.CtrlCallbacks1)
        Me.tapCallbacs.Name = "tapCallbacs"
        Me.tapCallbacs.Size = New System.Drawing.Size(1057, 306)
        Me.tapCallbacs.Text = "Предписания"
        '
        'CtrlCallbacks1
        '
        Me.CtrlCallbacks1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlCallbacks1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlCallbacks1.Name = "CtrlCallbacks1"
        Me.CtrlCallbacks1.Size = New System.Drawing.Size(1057, 306)
        Me.CtrlCallbacks1.TabIndex = 0
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.mnuDocuments, Me.ToolStripSeparator2, Me.btnInWork, Me.btnCloseNaryad, Me.btnOpenNaryad, Me.ToolStripSeparator3, Me.btnRealAccept, Me.btnRealUnAccept})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1059, 25)
        Me.toolPrimary.TabIndex = 5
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
        'mnuDocuments
        '
        Me.mnuDocuments.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnInvoice, Me.sepInvoice, Me.btnRequestList, Me.btnRepInputAct, Me.ToolStripSeparator4, Me.btnWorkPlan, Me.btnWareList, Me.ToolStripSeparator5})
        Me.mnuDocuments.Image = CType(resources.GetObject("mnuDocuments.Image"), System.Drawing.Image)
        Me.mnuDocuments.Name = "mnuDocuments"
        Me.mnuDocuments.Size = New System.Drawing.Size(99, 22)
        Me.mnuDocuments.Text = "Документы"
        '
        'btnInvoice
        '
        Me.btnInvoice.Name = "btnInvoice"
        Me.btnInvoice.Size = New System.Drawing.Size(265, 22)
        Me.btnInvoice.Text = "Счет на предоплату"
        '
        'sepInvoice
        '
        Me.sepInvoice.Name = "sepInvoice"
        Me.sepInvoice.Size = New System.Drawing.Size(262, 6)
        '
        'btnRequestList
        '
        Me.btnRequestList.Name = "btnRequestList"
        Me.btnRequestList.Size = New System.Drawing.Size(265, 22)
        Me.btnRequestList.Text = "Заказ-наряд"
        '
        'btnRepInputAct
        '
        Me.btnRepInputAct.Name = "btnRepInputAct"
        Me.btnRepInputAct.Size = New System.Drawing.Size(265, 22)
        Me.btnRepInputAct.Text = "Акт приема-передачи автомобиля"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(262, 6)
        '
        'btnWorkPlan
        '
        Me.btnWorkPlan.Name = "btnWorkPlan"
        Me.btnWorkPlan.Size = New System.Drawing.Size(265, 22)
        Me.btnWorkPlan.Text = "План выполнения работ"
        '
        'btnWareList
        '
        Me.btnWareList.Name = "btnWareList"
        Me.btnWareList.Size = New System.Drawing.Size(265, 22)
        Me.btnWareList.Text = "Ведомость по материалам"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(262, 6)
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
        'btnCloseNaryad
        '
        Me.btnCloseNaryad.Image = CType(resources.GetObject("btnCloseNaryad.Image"), System.Drawing.Image)
        Me.btnCloseNaryad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCloseNaryad.Name = "btnCloseNaryad"
        Me.btnCloseNaryad.Size = New System.Drawing.Size(108, 22)
        Me.btnCloseNaryad.Text = "Закрыть наряд"
        '
        'btnOpenNaryad
        '
        Me.btnOpenNaryad.Image = CType(resources.GetObject("btnOpenNaryad.Image"), System.Drawing.Image)
        Me.btnOpenNaryad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpenNaryad.Name = "btnOpenNaryad"
        Me.btnOpenNaryad.Size = New System.Drawing.Size(109, 22)
        Me.btnOpenNaryad.Text = "Открыть наряд"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnRealAccept
        '
        Me.btnRealAccept.Image = CType(resources.GetObject("btnRealAccept.Image"), System.Drawing.Image)
        Me.btnRealAccept.Name = "btnRealAccept"
        Me.btnRealAccept.Size = New System.Drawing.Size(80, 22)
        Me.btnRealAccept.Text = "Провести"
        '
        'btnRealUnAccept
        '
        Me.btnRealUnAccept.Image = CType(resources.GetObject("btnRealUnAccept.Image"), System.Drawing.Image)
        Me.btnRealUnAccept.Name = "btnRealUnAccept"
        Me.btnRealUnAccept.Size = New System.Drawing.Size(136, 22)
        Me.btnRealUnAccept.Text = "Снять с проведения"
        '
        'ctxDuration
        '
        Me.ctxDuration.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDuration10, Me.btnDuration15, Me.btnDuration20, Me.btnDuration30, Me.btnDuration60, Me.btnDuration2h})
        Me.ctxDuration.Name = "ctxDuration"
        Me.ctxDuration.Size = New System.Drawing.Size(132, 136)
        '
        'btnDuration10
        '
        Me.btnDuration10.Name = "btnDuration10"
        Me.btnDuration10.Size = New System.Drawing.Size(131, 22)
        Me.btnDuration10.Tag = "10"
        Me.btnDuration10.Text = "+10 минут"
        '
        'btnDuration15
        '
        Me.btnDuration15.Name = "btnDuration15"
        Me.btnDuration15.Size = New System.Drawing.Size(131, 22)
        Me.btnDuration15.Tag = "15"
        Me.btnDuration15.Text = "+15 минут"
        '
        'btnDuration20
        '
        Me.btnDuration20.Name = "btnDuration20"
        Me.btnDuration20.Size = New System.Drawing.Size(131, 22)
        Me.btnDuration20.Tag = "20"
        Me.btnDuration20.Text = "+20 минут"
        '
        'btnDuration30
        '
        Me.btnDuration30.Name = "btnDuration30"
        Me.btnDuration30.Size = New System.Drawing.Size(131, 22)
        Me.btnDuration30.Tag = "30"
        Me.btnDuration30.Text = "+30 минут"
        '
        'btnDuration60
        '
        Me.btnDuration60.Name = "btnDuration60"
        Me.btnDuration60.Size = New System.Drawing.Size(131, 22)
        Me.btnDuration60.Tag = "60"
        Me.btnDuration60.Text = "+1 час"
        '
        'btnDuration2h
        '
        Me.btnDuration2h.Name = "btnDuration2h"
        Me.btnDuration2h.Size = New System.Drawing.Size(131, 22)
        Me.btnDuration2h.Tag = "120"
        Me.btnDuration2h.Text = "+2 часа"
        '
        'ctxCar
        '
        Me.ctxCar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCarHsitory})
        Me.ctxCar.Name = "ctxCar"
        Me.ctxCar.Size = New System.Drawing.Size(206, 26)
        '
        'btnCarHsitory
        '
        Me.btnCarHsitory.Image = CType(resources.GetObject("btnCarHsitory.Image"), System.Drawing.Image)
        Me.btnCarHsitory.Name = "btnCarHsitory"
        Me.btnCarHsitory.Size = New System.Drawing.Size(205, 22)
        Me.btnCarHsitory.Text = "История обслуживания"
        '
        'tapMaterials
        '
        Me.tapMaterials.Controls.Add(Me.CtrlNaryadMaterials1)
        Me.tapMaterials.Name = "tapMaterials"
        Me.tapMaterials.Size = New System.Drawing.Size(1057, 312)
        Me.tapMaterials.Text = "Материалы"
        '
        'tapHistory
        '
        Me.tapHistory.Controls.Add(Me.CtrlHistory1)
        Me.tapHistory.Name = "tapHistory"
        Me.tapHistory.Size = New System.Drawing.Size(1057, 312)
        Me.tapHistory.Text = "История"
        '
        'CtrlNaryadMaterials1
        '
        Me.CtrlNaryadMaterials1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlNaryadMaterials1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CtrlNaryadMaterials1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlNaryadMaterials1.Name = "CtrlNaryadMaterials1"
        Me.CtrlNaryadMaterials1.Size = New System.Drawing.Size(1057, 312)
        Me.CtrlNaryadMaterials1.TabIndex = 0
        '
        'CtrlHistory1
        '
        Me.CtrlHistory1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlHistory1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlHistory1.Name = "CtrlHistory1"
        Me.CtrlHistory1.Size = New System.Drawing.Size(1057, 312)
        Me.CtrlHistory1.TabIndex = 2
        '
        'frmWorkNaryadTypeTO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1065, 652)
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmWorkNaryadTypeTO"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Техническое обслуживание"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapEntry.ResumeLayout(False)
        Me.tapRequest.ResumeLayout(False)
        Me.tapIn.ResumeLayout(False)
        Me.tapRecomends.ResumeLayout(False)
        Me.tapCallbacs.ResumeLayout(False)
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        Me.ctxDuration.ResumeLayout(False)
        Me.ctxCar.ResumeLayout(False)
        Me.tapMaterials.ResumeLayout(False)
        Me.tapHistory.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tabPrimary As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapEntry As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ctrlWorks As soldaro.autoservice.ctrlNaryadEntry
    Friend WithEvents tapRequest As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ctrlRequests As soldaro.autoservice.ctrlNaryadRequest
    Friend WithEvents tapIn As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ctrlInvoice As soldaro.autoservice.ctrlNaryadInvoice
    Friend WithEvents tapRecomends As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ctrlRecomends As soldaro.autoservice.ctrlCarRecomends
    Friend WithEvents lblTO As System.Windows.Forms.Label
    Friend WithEvents lnkChangeWorkAt As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents chkBackReplaced As System.Windows.Forms.CheckBox
    Friend WithEvents cmbChangesFix As System.Windows.Forms.ComboBox
    Friend WithEvents chkClientWait As System.Windows.Forms.CheckBox
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblWorkAt As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lnkPayer As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lnkZak As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lnkCar As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lnkChangeCont As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lnkContract As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lnkChangePayer As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lnkChangeGetter As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lnkChangeCar As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDocuments As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnRequestList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnRepInputAct As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnInWork As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCloseNaryad As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOpenNaryad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRealAccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRealUnAccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnWareList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnWorkPlan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDuration As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ctxDuration As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnDuration10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDuration15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDuration20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDuration30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDuration60 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDuration2h As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lnkBalance As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sepInvoice As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxCar As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnCarHsitory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lnkShedule As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents tapCallbacs As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CtrlCallbacks1 As soldaro.autoservice.ctrlCallbacks
    Friend WithEvents CtrlPrevToInfo1 As soldaro.autoservice.ctrlPrevToInfo
    Friend WithEvents BonusCardControl1 As soldaro.pos.BonusCardControl
    Friend WithEvents tapMaterials As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CtrlNaryadMaterials1 As soldaro.autoservice.ctrlNaryadMaterials
    Friend WithEvents tapHistory As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CtrlHistory1 As soldaro.pos.ctrlHistory
End Class
