<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkNaradTypeGrant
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWorkNaradTypeGrant))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDocuments = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnRequestList = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRepInputAct = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnWorkPlan = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnWareList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnActOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnInWork = New System.Windows.Forms.ToolStripButton()
        Me.btnCloseNaryad = New System.Windows.Forms.ToolStripButton()
        Me.btnOpenNaryad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRealAccept = New System.Windows.Forms.ToolStripButton()
        Me.btnRealUnAccept = New System.Windows.Forms.ToolStripButton()
        Me.ctrlWorks = New soldaro.autoservice.ctrlNaryadEntry()
        Me.lnkChangeCar = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lnkCar = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lnkZak = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CtrlPrevToInfo1 = New soldaro.autoservice.ctrlPrevToInfo()
        Me.lnkShedule = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lnkPayer = New System.Windows.Forms.Label()
        Me.lnkContract = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lnkChangeWorkAt = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.lblDuration = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblWorkAt = New DevExpress.XtraEditors.LabelControl()
        Me.lnkChangeGetter = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.tabPrimary = New DevExpress.XtraTab.XtraTabControl()
        Me.tapEntry = New DevExpress.XtraTab.XtraTabPage()
        Me.tapRequest = New DevExpress.XtraTab.XtraTabPage()
        Me.ctrlRequests = New soldaro.autoservice.ctrlNaryadRequest()
        Me.tapIn = New DevExpress.XtraTab.XtraTabPage()
        Me.ctrlInvoice = New soldaro.autoservice.ctrlNaryadInvoice()
        Me.tapAGO = New DevExpress.XtraTab.XtraTabPage()
        Me.numEvak = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkEvak = New System.Windows.Forms.CheckBox()
        Me.calEvak = New System.Windows.Forms.DateTimePicker()
        Me.calAgo = New System.Windows.Forms.DateTimePicker()
        Me.txtEvak = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAgoNum = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tapRecomends = New DevExpress.XtraTab.XtraTabPage()
        Me.ctrlRecomends = New soldaro.autoservice.ctrlCarRecomends()
        Me.tapCallbacs = New DevExpress.XtraTab.XtraTabPage()
        Me.CtrlCallbacks1 = New soldaro.autoservice.ctrlCallbacks()
        Me.ctxDuration = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnDuration10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDuration15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDuration20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDuration30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDuration60 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDuration2h = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxCar = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnCarHsitory = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolPrimary.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapEntry.SuspendLayout()
        Me.tapRequest.SuspendLayout()
        Me.tapIn.SuspendLayout()
        Me.tapAGO.SuspendLayout()
        CType(Me.numEvak, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tapRecomends.SuspendLayout()
        Me.tapCallbacs.SuspendLayout()
        Me.ctxDuration.SuspendLayout()
        Me.ctxCar.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.mnuDocuments, Me.ToolStripSeparator2, Me.btnInWork, Me.btnCloseNaryad, Me.btnOpenNaryad, Me.ToolStripSeparator3, Me.btnRealAccept, Me.btnRealUnAccept})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(995, 25)
        Me.toolPrimary.TabIndex = 0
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
        Me.mnuDocuments.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRequestList, Me.btnRepInputAct, Me.ToolStripSeparator4, Me.btnWorkPlan, Me.btnWareList, Me.ToolStripSeparator5, Me.btnActOutput})
        Me.mnuDocuments.Image = CType(resources.GetObject("mnuDocuments.Image"), System.Drawing.Image)
        Me.mnuDocuments.Name = "mnuDocuments"
        Me.mnuDocuments.Size = New System.Drawing.Size(99, 22)
        Me.mnuDocuments.Text = "Документы"
        '
        'btnRequestList
        '
        Me.btnRequestList.Name = "btnRequestList"
        Me.btnRequestList.Size = New System.Drawing.Size(221, 22)
        Me.btnRequestList.Text = "Заказ-наряд"
        '
        'btnRepInputAct
        '
        Me.btnRepInputAct.Name = "btnRepInputAct"
        Me.btnRepInputAct.Size = New System.Drawing.Size(221, 22)
        Me.btnRepInputAct.Text = "Акт приема автомобиля"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(218, 6)
        '
        'btnWorkPlan
        '
        Me.btnWorkPlan.Name = "btnWorkPlan"
        Me.btnWorkPlan.Size = New System.Drawing.Size(221, 22)
        Me.btnWorkPlan.Text = "План выполнения работ"
        '
        'btnWareList
        '
        Me.btnWareList.Name = "btnWareList"
        Me.btnWareList.Size = New System.Drawing.Size(221, 22)
        Me.btnWareList.Text = "Ведомость по материалам"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(218, 6)
        '
        'btnActOutput
        '
        Me.btnActOutput.Name = "btnActOutput"
        Me.btnActOutput.Size = New System.Drawing.Size(221, 22)
        Me.btnActOutput.Text = "Акт выполенных работ"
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
        'ctrlWorks
        '
        Me.ctrlWorks.AllNewExtended = False
        Me.ctrlWorks.AllowChangePrices = False
        Me.ctrlWorks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlWorks.Location = New System.Drawing.Point(0, 0)
        Me.ctrlWorks.Name = "ctrlWorks"
        Me.ctrlWorks.Size = New System.Drawing.Size(993, 417)
        Me.ctrlWorks.TabIndex = 2
        '
        'lnkChangeCar
        '
        Me.lnkChangeCar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkChangeCar.Location = New System.Drawing.Point(33, 68)
        Me.lnkChangeCar.Name = "lnkChangeCar"
        Me.lnkChangeCar.Size = New System.Drawing.Size(65, 13)
        Me.lnkChangeCar.TabIndex = 0
        Me.lnkChangeCar.Text = "Автомобиль:"
        '
        'lnkCar
        '
        Me.lnkCar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkCar.Location = New System.Drawing.Point(107, 68)
        Me.lnkCar.Name = "lnkCar"
        Me.lnkCar.Size = New System.Drawing.Size(62, 13)
        Me.lnkCar.TabIndex = 0
        Me.lnkCar.Text = "не указан..."
        '
        'lnkZak
        '
        Me.lnkZak.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkZak.Location = New System.Drawing.Point(107, 49)
        Me.lnkZak.Name = "lnkZak"
        Me.lnkZak.Size = New System.Drawing.Size(62, 13)
        Me.lnkZak.TabIndex = 0
        Me.lnkZak.Text = "не указан..."
        '
        'GridView1
        '
        Me.GridView1.Name = "GridView1"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CtrlPrevToInfo1)
        Me.Panel1.Controls.Add(Me.lnkShedule)
        Me.Panel1.Controls.Add(Me.lnkPayer)
        Me.Panel1.Controls.Add(Me.lnkContract)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lnkChangeWorkAt)
        Me.Panel1.Controls.Add(Me.txtComment)
        Me.Panel1.Controls.Add(Me.lblDuration)
        Me.Panel1.Controls.Add(Me.LabelControl2)
        Me.Panel1.Controls.Add(Me.LabelControl1)
        Me.Panel1.Controls.Add(Me.lblWorkAt)
        Me.Panel1.Controls.Add(Me.lnkZak)
        Me.Panel1.Controls.Add(Me.lnkCar)
        Me.Panel1.Controls.Add(Me.lnkChangeGetter)
        Me.Panel1.Controls.Add(Me.lnkChangeCar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(995, 208)
        Me.Panel1.TabIndex = 1
        '
        'CtrlPrevToInfo1
        '
        Me.CtrlPrevToInfo1.AutoSize = True
        Me.CtrlPrevToInfo1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtrlPrevToInfo1.Location = New System.Drawing.Point(11, 135)
        Me.CtrlPrevToInfo1.Name = "CtrlPrevToInfo1"
        Me.CtrlPrevToInfo1.Size = New System.Drawing.Size(161, 19)
        Me.CtrlPrevToInfo1.TabIndex = 37
        '
        'lnkShedule
        '
        Me.lnkShedule.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkShedule.Location = New System.Drawing.Point(108, 116)
        Me.lnkShedule.Name = "lnkShedule"
        Me.lnkShedule.Size = New System.Drawing.Size(110, 13)
        Me.lnkShedule.TabIndex = 36
        Me.lnkShedule.Text = "HyperlinkLabelControl1"
        '
        'lnkPayer
        '
        Me.lnkPayer.AutoSize = True
        Me.lnkPayer.Location = New System.Drawing.Point(104, 30)
        Me.lnkPayer.Name = "lnkPayer"
        Me.lnkPayer.Size = New System.Drawing.Size(54, 13)
        Me.lnkPayer.TabIndex = 8
        Me.lnkPayer.Text = "Договор:"
        '
        'lnkContract
        '
        Me.lnkContract.AutoSize = True
        Me.lnkContract.Location = New System.Drawing.Point(104, 11)
        Me.lnkContract.Name = "lnkContract"
        Me.lnkContract.Size = New System.Drawing.Size(54, 13)
        Me.lnkContract.TabIndex = 8
        Me.lnkContract.Text = "Договор:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Плательщик:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(48, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Договор:"
        '
        'lnkChangeWorkAt
        '
        Me.lnkChangeWorkAt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkChangeWorkAt.Location = New System.Drawing.Point(28, 89)
        Me.lnkChangeWorkAt.Name = "lnkChangeWorkAt"
        Me.lnkChangeWorkAt.Size = New System.Drawing.Size(70, 13)
        Me.lnkChangeWorkAt.TabIndex = 7
        Me.lnkChangeWorkAt.Text = "Исполнитель:"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(88, 165)
        Me.txtComment.MaxLength = 100
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(494, 21)
        Me.txtComment.TabIndex = 2
        '
        'lblDuration
        '
        Me.lblDuration.AutoEllipsis = True
        Me.lblDuration.Location = New System.Drawing.Point(224, 116)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(28, 13)
        Me.lblDuration.TabIndex = 1
        Me.lblDuration.Text = "00:00"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(67, 115)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Сроки:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(14, 168)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Комментарий:"
        '
        'lblWorkAt
        '
        Me.lblWorkAt.Location = New System.Drawing.Point(107, 89)
        Me.lblWorkAt.Name = "lblWorkAt"
        Me.lblWorkAt.Size = New System.Drawing.Size(62, 13)
        Me.lblWorkAt.TabIndex = 1
        Me.lblWorkAt.Text = "не указан..."
        '
        'lnkChangeGetter
        '
        Me.lnkChangeGetter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkChangeGetter.Location = New System.Drawing.Point(47, 49)
        Me.lnkChangeGetter.Name = "lnkChangeGetter"
        Me.lnkChangeGetter.Size = New System.Drawing.Size(51, 13)
        Me.lnkChangeGetter.TabIndex = 0
        Me.lnkChangeGetter.Text = "Заказчик:"
        '
        'tabPrimary
        '
        Me.tabPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPrimary.Location = New System.Drawing.Point(3, 236)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedTabPage = Me.tapEntry
        Me.tabPrimary.Size = New System.Drawing.Size(995, 442)
        Me.tabPrimary.TabIndex = 3
        Me.tabPrimary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapRequest, Me.tapEntry, Me.tapIn, Me.tapAGO, Me.tapRecomends, Me.tapCallbacs})
        '
        'tapEntry
        '
        Me.tapEntry.Controls.Add(Me.ctrlWorks)
        Me.tapEntry.Name = "tapEntry"
        Me.tapEntry.Size = New System.Drawing.Size(993, 417)
        Me.tapEntry.Text = "Работы"
        '
        'tapRequest
        '
        Me.tapRequest.Controls.Add(Me.ctrlRequests)
        Me.tapRequest.Name = "tapRequest"
        Me.tapRequest.Size = New System.Drawing.Size(993, 417)
        Me.tapRequest.Text = "Заявка "
        '
        'ctrlRequests
        '
        Me.ctrlRequests.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlRequests.Location = New System.Drawing.Point(0, 0)
        Me.ctrlRequests.Name = "ctrlRequests"
        Me.ctrlRequests.Size = New System.Drawing.Size(993, 417)
        Me.ctrlRequests.TabIndex = 0
        '
        'tapIn
        '
        Me.tapIn.Controls.Add(Me.ctrlInvoice)
        Me.tapIn.Name = "tapIn"
        Me.tapIn.Size = New System.Drawing.Size(993, 417)
        Me.tapIn.Text = "Приемка"
        '
        'ctrlInvoice
        '
        Me.ctrlInvoice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlInvoice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ctrlInvoice.Location = New System.Drawing.Point(0, 0)
        Me.ctrlInvoice.Name = "ctrlInvoice"
        Me.ctrlInvoice.Size = New System.Drawing.Size(993, 417)
        Me.ctrlInvoice.TabIndex = 0
        '
        'tapAGO
        '
        Me.tapAGO.Controls.Add(Me.numEvak)
        Me.tapAGO.Controls.Add(Me.Label8)
        Me.tapAGO.Controls.Add(Me.Label7)
        Me.tapAGO.Controls.Add(Me.Label5)
        Me.tapAGO.Controls.Add(Me.chkEvak)
        Me.tapAGO.Controls.Add(Me.calEvak)
        Me.tapAGO.Controls.Add(Me.calAgo)
        Me.tapAGO.Controls.Add(Me.txtEvak)
        Me.tapAGO.Controls.Add(Me.Label6)
        Me.tapAGO.Controls.Add(Me.txtAgoNum)
        Me.tapAGO.Controls.Add(Me.Label4)
        Me.tapAGO.Controls.Add(Me.Label3)
        Me.tapAGO.Name = "tapAGO"
        Me.tapAGO.Size = New System.Drawing.Size(993, 417)
        Me.tapAGO.Text = "Гарантия"
        '
        'numEvak
        '
        Me.numEvak.DecimalPlaces = 2
        Me.numEvak.Enabled = False
        Me.numEvak.Location = New System.Drawing.Point(365, 93)
        Me.numEvak.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.numEvak.Name = "numEvak"
        Me.numEvak.Size = New System.Drawing.Size(88, 21)
        Me.numEvak.TabIndex = 5
        Me.numEvak.ThousandsSeparator = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(459, 95)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "руб."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(317, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Сумма:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Квитанция:"
        '
        'chkEvak
        '
        Me.chkEvak.AutoSize = True
        Me.chkEvak.Location = New System.Drawing.Point(81, 69)
        Me.chkEvak.Name = "chkEvak"
        Me.chkEvak.Size = New System.Drawing.Size(81, 17)
        Me.chkEvak.TabIndex = 3
        Me.chkEvak.Text = "Эвакуатор"
        Me.chkEvak.UseVisualStyleBackColor = True
        '
        'calEvak
        '
        Me.calEvak.Enabled = False
        Me.calEvak.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEvak.Location = New System.Drawing.Point(213, 92)
        Me.calEvak.Name = "calEvak"
        Me.calEvak.Size = New System.Drawing.Size(98, 21)
        Me.calEvak.TabIndex = 2
        '
        'calAgo
        '
        Me.calAgo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calAgo.Location = New System.Drawing.Point(213, 22)
        Me.calAgo.Name = "calAgo"
        Me.calAgo.Size = New System.Drawing.Size(98, 21)
        Me.calAgo.TabIndex = 2
        '
        'txtEvak
        '
        Me.txtEvak.Enabled = False
        Me.txtEvak.Location = New System.Drawing.Point(82, 92)
        Me.txtEvak.MaxLength = 20
        Me.txtEvak.Name = "txtEvak"
        Me.txtEvak.Size = New System.Drawing.Size(100, 21)
        Me.txtEvak.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(188, 95)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "от"
        '
        'txtAgoNum
        '
        Me.txtAgoNum.Location = New System.Drawing.Point(82, 22)
        Me.txtAgoNum.MaxLength = 15
        Me.txtAgoNum.Name = "txtAgoNum"
        Me.txtAgoNum.Size = New System.Drawing.Size(100, 21)
        Me.txtAgoNum.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(188, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "от"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Рег. №:"
        '
        'tapRecomends
        '
        Me.tapRecomends.Controls.Add(Me.ctrlRecomends)
        Me.tapRecomends.Name = "tapRecomends"
        Me.tapRecomends.Size = New System.Drawing.Size(993, 417)
        Me.tapRecomends.Text = "Рекомендации"
        '
        'ctrlRecomends
        '
        Me.ctrlRecomends.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlRecomends.Location = New System.Drawing.Point(0, 0)
        Me.ctrlRecomends.Name = "ctrlRecomends"
        Me.ctrlRecomends.Size = New System.Drawing.Size(993, 417)
        Me.ctrlRecomends.TabIndex = 0
        '
        'tapCallbacs
        '
        Me.tapCallbacs.Controls.Add(Me.CtrlCallbacks1)
        Me.tapCallbacs.Name = "tapCallbacs"
        Me.tapCallbacs.Size = New System.Drawing.Size(993, 417)
        Me.tapCallbacs.Text = "Предписания"
        '
        'CtrlCallbacks1
        '
        Me.CtrlCallbacks1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlCallbacks1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlCallbacks1.Name = "CtrlCallbacks1"
        Me.CtrlCallbacks1.Size = New System.Drawing.Size(993, 417)
        Me.CtrlCallbacks1.TabIndex = 0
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
        'frmWorkNaradTypeGrant
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1001, 681)
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmWorkNaradTypeGrant"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Заказ-наряд"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapEntry.ResumeLayout(False)
        Me.tapRequest.ResumeLayout(False)
        Me.tapIn.ResumeLayout(False)
        Me.tapAGO.ResumeLayout(False)
        Me.tapAGO.PerformLayout()
        CType(Me.numEvak, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tapRecomends.ResumeLayout(False)
        Me.tapCallbacs.ResumeLayout(False)
        Me.ctxDuration.ResumeLayout(False)
        Me.ctxCar.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctrlWorks As soldaro.autoservice.ctrlNaryadEntry
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lnkZak As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lnkCar As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lnkChangeCar As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents btnInWork As System.Windows.Forms.ToolStripButton
    Friend WithEvents tabPrimary As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapEntry As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapIn As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapRequest As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapRecomends As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lnkChangeGetter As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents mnuDocuments As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctrlInvoice As soldaro.autoservice.ctrlNaryadInvoice
    Friend WithEvents ctrlRequests As soldaro.autoservice.ctrlNaryadRequest
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDuration As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ctxDuration As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnDuration10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDuration15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDuration20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDuration30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDuration60 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDuration2h As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnRequestList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctrlRecomends As soldaro.autoservice.ctrlCarRecomends
    Friend WithEvents btnRepInputAct As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lnkChangeWorkAt As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lblWorkAt As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnCloseNaryad As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRealAccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRealUnAccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOpenNaryad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnWorkPlan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnWareList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxCar As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnCarHsitory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lnkPayer As System.Windows.Forms.Label
    Friend WithEvents lnkContract As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tapAGO As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents calAgo As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtAgoNum As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnActOutput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkEvak As System.Windows.Forms.CheckBox
    Friend WithEvents numEvak As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents calEvak As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtEvak As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lnkShedule As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents tapCallbacs As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CtrlCallbacks1 As soldaro.autoservice.ctrlCallbacks
    Friend WithEvents CtrlPrevToInfo1 As soldaro.autoservice.ctrlPrevToInfo
End Class
