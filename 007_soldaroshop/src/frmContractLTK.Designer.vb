<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContractLTK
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContractLTK))
        Me.CtrlContractAttachments1 = New soldaro.shop.ctrlContractAttachments()
        Me.piPrimary = New soldaro.shop.ctrlContractPrimary()
        Me.CtrlPaymentGraph1 = New soldaro.shop.ctrlPaymentGraph()
        Me.ClientContacts1 = New soldaro.shop.ClientContacts()
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSaveIt = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOuted = New System.Windows.Forms.ToolStripButton()
        Me.btnSign = New System.Windows.Forms.ToolStripButton()
        Me.tabPrimary = New DevExpress.XtraTab.XtraTabControl()
        Me.tapPrimary = New DevExpress.XtraTab.XtraTabPage()
        Me.tapPayment = New DevExpress.XtraTab.XtraTabPage()
        Me.tapContacts = New DevExpress.XtraTab.XtraTabPage()
        Me.toolPrimary.SuspendLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapPrimary.SuspendLayout()
        Me.tapPayment.SuspendLayout()
        Me.tapContacts.SuspendLayout()
        Me.SuspendLayout()
        '
        'CtrlContractAttachments1
        '
        Me.CtrlContractAttachments1.AutoSize = True
        Me.CtrlContractAttachments1.BackColor = System.Drawing.Color.Transparent
        Me.CtrlContractAttachments1.Location = New System.Drawing.Point(49, 463)
        Me.CtrlContractAttachments1.Name = "CtrlContractAttachments1"
        Me.CtrlContractAttachments1.Size = New System.Drawing.Size(143, 19)
        Me.CtrlContractAttachments1.TabIndex = 1
        '
        'piPrimary
        '
        Me.piPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.piPrimary.BackColor = System.Drawing.Color.Transparent
        Me.piPrimary.ContractData = Nothing
        Me.piPrimary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.piPrimary.Location = New System.Drawing.Point(3, 7)
        Me.piPrimary.Name = "piPrimary"
        Me.piPrimary.ReadOnly = False
        Me.piPrimary.Size = New System.Drawing.Size(493, 481)
        Me.piPrimary.TabIndex = 0
        '
        'CtrlPaymentGraph1
        '
        Me.CtrlPaymentGraph1.BackColor = System.Drawing.Color.Transparent
        Me.CtrlPaymentGraph1.CanDated = False
        Me.CtrlPaymentGraph1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CtrlPaymentGraph1.Location = New System.Drawing.Point(14, 13)
        Me.CtrlPaymentGraph1.Name = "CtrlPaymentGraph1"
        Me.CtrlPaymentGraph1.Size = New System.Drawing.Size(567, 434)
        Me.CtrlPaymentGraph1.TabIndex = 1
        '
        'ClientContacts1
        '
        Me.ClientContacts1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientContacts1.Location = New System.Drawing.Point(0, 0)
        Me.ClientContacts1.Name = "ClientContacts1"
        Me.ClientContacts1.Padding = New System.Windows.Forms.Padding(3)
        Me.ClientContacts1.Size = New System.Drawing.Size(509, 491)
        Me.ClientContacts1.TabIndex = 0
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSaveIt, Me.ToolStripSeparator2, Me.btnOuted, Me.btnSign})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(511, 25)
        Me.toolPrimary.TabIndex = 2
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
        Me.btnSaveIt.Size = New System.Drawing.Size(86, 22)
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
        'tabPrimary
        '
        Me.tabPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPrimary.Location = New System.Drawing.Point(3, 28)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedTabPage = Me.tapPrimary
        Me.tabPrimary.Size = New System.Drawing.Size(511, 516)
        Me.tabPrimary.TabIndex = 4
        Me.tabPrimary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapPrimary, Me.tapPayment, Me.tapContacts})
        '
        'tapPrimary
        '
        Me.tapPrimary.Controls.Add(Me.CtrlContractAttachments1)
        Me.tapPrimary.Controls.Add(Me.piPrimary)
        Me.tapPrimary.Name = "tapPrimary"
        Me.tapPrimary.Size = New System.Drawing.Size(509, 491)
        Me.tapPrimary.Text = "Реквизиты"
        '
        'tapPayment
        '
        Me.tapPayment.Controls.Add(Me.CtrlPaymentGraph1)
        Me.tapPayment.Name = "tapPayment"
        Me.tapPayment.Size = New System.Drawing.Size(509, 491)
        Me.tapPayment.Text = "Оплата"
        '
        'tapContacts
        '
        Me.tapContacts.Controls.Add(Me.ClientContacts1)
        Me.tapContacts.Name = "tapContacts"
        Me.tapContacts.Size = New System.Drawing.Size(509, 491)
        Me.tapContacts.Text = "Контакты"
        '
        'frmContractLTK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(517, 547)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContractLTK"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Договор оказания услуг технического осмотра"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapPrimary.ResumeLayout(False)
        Me.tapPrimary.PerformLayout()
        Me.tapPayment.ResumeLayout(False)
        Me.tapContacts.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents piPrimary As ctrlContractPrimary
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSaveIt As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOuted As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSign As System.Windows.Forms.ToolStripButton
    Friend WithEvents CtrlPaymentGraph1 As ctrlPaymentGraph
    Friend WithEvents CtrlContractAttachments1 As ctrlContractAttachments
    Friend WithEvents ClientContacts1 As ClientContacts
    Friend WithEvents tabPrimary As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapPrimary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapPayment As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapContacts As DevExpress.XtraTab.XtraTabPage
End Class
