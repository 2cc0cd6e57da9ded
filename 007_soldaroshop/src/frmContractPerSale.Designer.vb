<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContractPerSale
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContractPerSale))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSaveIt = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOuted = New System.Windows.Forms.ToolStripButton()
        Me.btnSign = New System.Windows.Forms.ToolStripButton()
        Me.piPrimary = New soldaro.shop.ctrlContractPrimary()
        Me.pgMain = New soldaro.shop.ctrlPaymentGraph()
        Me.CtrlBonus1 = New soldaro.shop.ctrlBonus()
        Me.disPrimary = New soldaro.shop.ctrlContractDiscounts()
        Me.errProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tabPrimary = New DevExpress.XtraTab.XtraTabControl()
        Me.tapMain = New DevExpress.XtraTab.XtraTabPage()
        Me.CtrlContractAttachments1 = New soldaro.shop.ctrlContractAttachments()
        Me.tapDocs = New DevExpress.XtraTab.XtraTabPage()
        Me.CtrlDocumentsMode1 = New soldaro.shop.ctrlDocumentsMode()
        Me.tapPays = New DevExpress.XtraTab.XtraTabPage()
        Me.tapBonus = New DevExpress.XtraTab.XtraTabPage()
        Me.tapPrices = New DevExpress.XtraTab.XtraTabPage()
        Me.tapContacts = New DevExpress.XtraTab.XtraTabPage()
        Me.ClientContacts1 = New soldaro.shop.ClientContacts()
        Me.tapTender = New DevExpress.XtraTab.XtraTabPage()
        Me.txtTenderCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.toolPrimary.SuspendLayout()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapMain.SuspendLayout()
        Me.tapDocs.SuspendLayout()
        Me.tapPays.SuspendLayout()
        Me.tapBonus.SuspendLayout()
        Me.tapPrices.SuspendLayout()
        Me.tapContacts.SuspendLayout()
        Me.tapTender.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSaveIt, Me.ToolStripSeparator2, Me.btnOuted, Me.btnSign})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(517, 25)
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
        'btnSaveIt
        '
        Me.btnSaveIt.Image = CType(resources.GetObject("btnSaveIt.Image"), System.Drawing.Image)
        Me.btnSaveIt.Name = "btnSaveIt"
        Me.btnSaveIt.Size = New System.Drawing.Size(85, 22)
        Me.btnSaveIt.Text = "Сохранить"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnOuted
        '
        Me.btnOuted.Image = CType(resources.GetObject("btnOuted.Image"), System.Drawing.Image)
        Me.btnOuted.Name = "btnOuted"
        Me.btnOuted.Size = New System.Drawing.Size(122, 22)
        Me.btnOuted.Text = "Договор передан"
        '
        'btnSign
        '
        Me.btnSign.Image = CType(resources.GetObject("btnSign.Image"), System.Drawing.Image)
        Me.btnSign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSign.Name = "btnSign"
        Me.btnSign.Size = New System.Drawing.Size(130, 22)
        Me.btnSign.Text = "Договор подписан"
        '
        'piPrimary
        '
        Me.piPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.piPrimary.BackColor = System.Drawing.Color.Transparent
        Me.piPrimary.ContractData = Nothing
        Me.piPrimary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.piPrimary.Location = New System.Drawing.Point(6, 4)
        Me.piPrimary.Name = "piPrimary"
        Me.piPrimary.ReadOnly = False
        Me.piPrimary.Size = New System.Drawing.Size(500, 428)
        Me.piPrimary.TabIndex = 0
        '
        'pgMain
        '
        Me.pgMain.BackColor = System.Drawing.Color.Transparent
        Me.pgMain.CanDated = False
        Me.pgMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pgMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.pgMain.Location = New System.Drawing.Point(0, 0)
        Me.pgMain.Name = "pgMain"
        Me.pgMain.Size = New System.Drawing.Size(515, 481)
        Me.pgMain.TabIndex = 2
        '
        'CtrlBonus1
        '
        Me.CtrlBonus1.BackColor = System.Drawing.Color.Transparent
        Me.CtrlBonus1.Contract = Nothing
        Me.CtrlBonus1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlBonus1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CtrlBonus1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlBonus1.Name = "CtrlBonus1"
        Me.CtrlBonus1.Size = New System.Drawing.Size(515, 481)
        Me.CtrlBonus1.TabIndex = 0
        '
        'disPrimary
        '
        Me.disPrimary.BackColor = System.Drawing.Color.Transparent
        Me.disPrimary.Contract = Nothing
        Me.disPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.disPrimary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.disPrimary.Location = New System.Drawing.Point(0, 0)
        Me.disPrimary.Name = "disPrimary"
        Me.disPrimary.Size = New System.Drawing.Size(515, 481)
        Me.disPrimary.TabIndex = 0
        '
        'errProv
        '
        Me.errProv.ContainerControl = Me
        '
        'tabPrimary
        '
        Me.tabPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPrimary.Location = New System.Drawing.Point(3, 28)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedTabPage = Me.tapMain
        Me.tabPrimary.Size = New System.Drawing.Size(517, 506)
        Me.tabPrimary.TabIndex = 2
        Me.tabPrimary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapMain, Me.tapDocs, Me.tapPays, Me.tapBonus, Me.tapPrices, Me.tapContacts, Me.tapTender})
        '
        'tapMain
        '
        Me.tapMain.Controls.Add(Me.CtrlContractAttachments1)
        Me.tapMain.Controls.Add(Me.piPrimary)
        Me.tapMain.Name = "tapMain"
        Me.tapMain.Size = New System.Drawing.Size(515, 481)
        Me.tapMain.Text = "Реквизиты"
        '
        'CtrlContractAttachments1
        '
        Me.CtrlContractAttachments1.AutoSize = True
        Me.CtrlContractAttachments1.Location = New System.Drawing.Point(53, 448)
        Me.CtrlContractAttachments1.Name = "CtrlContractAttachments1"
        Me.CtrlContractAttachments1.Size = New System.Drawing.Size(143, 19)
        Me.CtrlContractAttachments1.TabIndex = 1
        '
        'tapDocs
        '
        Me.tapDocs.Controls.Add(Me.CtrlDocumentsMode1)
        Me.tapDocs.Name = "tapDocs"
        Me.tapDocs.Size = New System.Drawing.Size(515, 481)
        Me.tapDocs.Text = "Документы"
        '
        'CtrlDocumentsMode1
        '
        Me.CtrlDocumentsMode1.Location = New System.Drawing.Point(14, 16)
        Me.CtrlDocumentsMode1.Name = "CtrlDocumentsMode1"
        Me.CtrlDocumentsMode1.Size = New System.Drawing.Size(318, 155)
        Me.CtrlDocumentsMode1.TabIndex = 0
        '
        'tapPays
        '
        Me.tapPays.Controls.Add(Me.pgMain)
        Me.tapPays.Name = "tapPays"
        Me.tapPays.Size = New System.Drawing.Size(515, 481)
        Me.tapPays.Text = "Финансы"
        '
        'tapBonus
        '
        Me.tapBonus.Controls.Add(Me.CtrlBonus1)
        Me.tapBonus.Name = "tapBonus"
        Me.tapBonus.Size = New System.Drawing.Size(515, 481)
        Me.tapBonus.Text = "Бонусы"
        '
        'tapPrices
        '
        Me.tapPrices.Controls.Add(Me.disPrimary)
        Me.tapPrices.Name = "tapPrices"
        Me.tapPrices.Size = New System.Drawing.Size(515, 481)
        Me.tapPrices.Text = "Цены"
        '
        'tapContacts
        '
        Me.tapContacts.Controls.Add(Me.ClientContacts1)
        Me.tapContacts.Name = "tapContacts"
        Me.tapContacts.Size = New System.Drawing.Size(515, 481)
        Me.tapContacts.Text = "Контакты"
        '
        'ClientContacts1
        '
        Me.ClientContacts1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientContacts1.Location = New System.Drawing.Point(0, 0)
        Me.ClientContacts1.Name = "ClientContacts1"
        Me.ClientContacts1.Padding = New System.Windows.Forms.Padding(3)
        Me.ClientContacts1.Size = New System.Drawing.Size(515, 481)
        Me.ClientContacts1.TabIndex = 0
        '
        'tapTender
        '
        Me.tapTender.Controls.Add(Me.txtTenderCode)
        Me.tapTender.Controls.Add(Me.Label1)
        Me.tapTender.Name = "tapTender"
        Me.tapTender.Size = New System.Drawing.Size(515, 481)
        Me.tapTender.Text = "Тендер"
        '
        'txtTenderCode
        '
        Me.txtTenderCode.Location = New System.Drawing.Point(118, 14)
        Me.txtTenderCode.MaxLength = 100
        Me.txtTenderCode.Name = "txtTenderCode"
        Me.txtTenderCode.Size = New System.Drawing.Size(330, 21)
        Me.txtTenderCode.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Идентификатор:"
        '
        'frmContractPerSale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(523, 537)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmContractPerSale"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Договор на поставку"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapMain.ResumeLayout(False)
        Me.tapMain.PerformLayout()
        Me.tapDocs.ResumeLayout(False)
        Me.tapPays.ResumeLayout(False)
        Me.tapBonus.ResumeLayout(False)
        Me.tapPrices.ResumeLayout(False)
        Me.tapContacts.ResumeLayout(False)
        Me.tapTender.ResumeLayout(False)
        Me.tapTender.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents piPrimary As ctrlContractPrimary
    Friend WithEvents btnSaveIt As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOuted As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSign As System.Windows.Forms.ToolStripButton
    Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents disPrimary As ctrlContractDiscounts
    Friend WithEvents pgMain As ctrlPaymentGraph
    Friend WithEvents CtrlBonus1 As ctrlBonus
    Friend WithEvents tabPrimary As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapMain As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapPays As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapBonus As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapPrices As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapContacts As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ClientContacts1 As soldaro.shop.ClientContacts
    Friend WithEvents tapDocs As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CtrlDocumentsMode1 As soldaro.shop.ctrlDocumentsMode
    Friend WithEvents tapTender As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents txtTenderCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CtrlContractAttachments1 As soldaro.shop.ctrlContractAttachments
End Class
