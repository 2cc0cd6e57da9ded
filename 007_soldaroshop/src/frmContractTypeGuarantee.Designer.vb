<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContractTypeGuarantee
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContractTypeGuarantee))
        Me.tabPrimary = New Janus.Windows.UI.Tab.UITab()
        Me.cmbCloseMode = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSaveIt = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPrint = New System.Windows.Forms.ToolStripButton()
        Me.sepPrint = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOuted = New System.Windows.Forms.ToolStripButton()
        Me.btnSign = New System.Windows.Forms.ToolStripButton()
        Me.tapPrimary = New Janus.Windows.UI.Tab.UITabPage()
        Me.piPrimary = New soldaro.shop.ctrlContractPrimary()
        Me.tapPayment = New Janus.Windows.UI.Tab.UITabPage()
        Me.CtrlPaymentGraph1 = New soldaro.shop.ctrlPaymentGraph()
        Me.utpPrices = New Janus.Windows.UI.Tab.UITabPage()
        Me.disPrimary = New soldaro.shop.ctrlContractDiscounts()
        Me.tapService = New Janus.Windows.UI.Tab.UITabPage()
        Me.CtrlPersonalWorkCost1 = New soldaro.shop.ctrlPersonalWorkCost()
        Me.wipGuarantee = New Janus.Windows.UI.Tab.UITabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbMark = New System.Windows.Forms.ComboBox()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.toolPrimary.SuspendLayout()
        Me.tapPrimary.SuspendLayout()
        Me.tapPayment.SuspendLayout()
        Me.utpPrices.SuspendLayout()
        Me.tapService.SuspendLayout()
        Me.wipGuarantee.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabPrimary
        '
        Me.tabPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPrimary.FirstTabOffset = 3
        Me.tabPrimary.Location = New System.Drawing.Point(3, 28)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.Size = New System.Drawing.Size(589, 482)
        Me.tabPrimary.TabIndex = 3
        Me.tabPrimary.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.tapPrimary, Me.tapPayment, Me.utpPrices, Me.tapService, Me.wipGuarantee})
        '
        'cmbCloseMode
        '
        Me.cmbCloseMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCloseMode.FormattingEnabled = True
        Me.cmbCloseMode.Items.AddRange(New Object() {"Услуги отдельно, материалы отдельно", "Вкадывать стоимость материалов с тоимость работ", "Вкладывать стоимость услуг в стоимость материалов"})
        Me.cmbCloseMode.Location = New System.Drawing.Point(163, 15)
        Me.cmbCloseMode.Name = "cmbCloseMode"
        Me.cmbCloseMode.Size = New System.Drawing.Size(406, 21)
        Me.cmbCloseMode.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(18, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(139, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Закрытие заказ-нарядов:"
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSaveIt, Me.ToolStripSeparator2, Me.btnPrint, Me.sepPrint, Me.btnOuted, Me.btnSign})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(589, 25)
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
        Me.btnSaveIt.Size = New System.Drawing.Size(85, 22)
        Me.btnSaveIt.Text = "Сохранить"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnPrint
        '
        Me.btnPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(23, 22)
        Me.btnPrint.Text = "ToolStripButton1"
        '
        'sepPrint
        '
        Me.sepPrint.Name = "sepPrint"
        Me.sepPrint.Size = New System.Drawing.Size(6, 25)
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
        'tapPrimary
        '
        Me.tapPrimary.Controls.Add(Me.piPrimary)
        Me.tapPrimary.Location = New System.Drawing.Point(1, 21)
        Me.tapPrimary.Name = "tapPrimary"
        Me.tapPrimary.Size = New System.Drawing.Size(585, 458)
        Me.tapPrimary.TabStop = True
        Me.tapPrimary.Text = "Общие сведения"
        '
        'piPrimary
        '
        Me.piPrimary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.piPrimary.BackColor = System.Drawing.Color.Transparent
        Me.piPrimary.ContractData = Nothing
        Me.piPrimary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.piPrimary.Location = New System.Drawing.Point(8, 8)
        Me.piPrimary.Name = "piPrimary"
        Me.piPrimary.ReadOnly = False
        Me.piPrimary.Size = New System.Drawing.Size(571, 447)
        Me.piPrimary.TabIndex = 0
        '
        'tapPayment
        '
        Me.tapPayment.Controls.Add(Me.CtrlPaymentGraph1)
        Me.tapPayment.Location = New System.Drawing.Point(1, 21)
        Me.tapPayment.Name = "tapPayment"
        Me.tapPayment.Padding = New System.Windows.Forms.Padding(6)
        Me.tapPayment.Size = New System.Drawing.Size(585, 458)
        Me.tapPayment.TabStop = True
        Me.tapPayment.Text = "Оплата"
        '
        'CtrlPaymentGraph1
        '
        Me.CtrlPaymentGraph1.BackColor = System.Drawing.Color.Transparent
        Me.CtrlPaymentGraph1.CanDated = False
        Me.CtrlPaymentGraph1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlPaymentGraph1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CtrlPaymentGraph1.Location = New System.Drawing.Point(6, 6)
        Me.CtrlPaymentGraph1.Name = "CtrlPaymentGraph1"
        Me.CtrlPaymentGraph1.Size = New System.Drawing.Size(573, 446)
        Me.CtrlPaymentGraph1.TabIndex = 0
        '
        'utpPrices
        '
        Me.utpPrices.Controls.Add(Me.disPrimary)
        Me.utpPrices.Location = New System.Drawing.Point(1, 21)
        Me.utpPrices.Name = "utpPrices"
        Me.utpPrices.Size = New System.Drawing.Size(585, 458)
        Me.utpPrices.TabStop = True
        Me.utpPrices.Text = "Скидки"
        '
        'disPrimary
        '
        Me.disPrimary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.disPrimary.BackColor = System.Drawing.Color.Transparent
        Me.disPrimary.Contract = Nothing
        Me.disPrimary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.disPrimary.Location = New System.Drawing.Point(3, 3)
        Me.disPrimary.Name = "disPrimary"
        Me.disPrimary.Size = New System.Drawing.Size(579, 452)
        Me.disPrimary.TabIndex = 0
        '
        'tapService
        '
        Me.tapService.Controls.Add(Me.CtrlPersonalWorkCost1)
        Me.tapService.Controls.Add(Me.cmbCloseMode)
        Me.tapService.Controls.Add(Me.Label5)
        Me.tapService.Location = New System.Drawing.Point(1, 21)
        Me.tapService.Name = "tapService"
        Me.tapService.Size = New System.Drawing.Size(585, 458)
        Me.tapService.TabStop = True
        Me.tapService.Text = "Услуги"
        '
        'CtrlPersonalWorkCost1
        '
        Me.CtrlPersonalWorkCost1.BackColor = System.Drawing.Color.Transparent
        Me.CtrlPersonalWorkCost1.Enabled = False
        Me.CtrlPersonalWorkCost1.Location = New System.Drawing.Point(24, 49)
        Me.CtrlPersonalWorkCost1.Name = "CtrlPersonalWorkCost1"
        Me.CtrlPersonalWorkCost1.Size = New System.Drawing.Size(527, 162)
        Me.CtrlPersonalWorkCost1.TabIndex = 2
        '
        'wipGuarantee
        '
        Me.wipGuarantee.Controls.Add(Me.cmbMark)
        Me.wipGuarantee.Controls.Add(Me.Label6)
        Me.wipGuarantee.Location = New System.Drawing.Point(1, 21)
        Me.wipGuarantee.Name = "wipGuarantee"
        Me.wipGuarantee.Size = New System.Drawing.Size(585, 458)
        Me.wipGuarantee.TabStop = True
        Me.wipGuarantee.Text = "Гарантия"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(26, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Обслуживаемая марка:"
        '
        'cmbMark
        '
        Me.cmbMark.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMark.FormattingEnabled = True
        Me.cmbMark.Location = New System.Drawing.Point(163, 15)
        Me.cmbMark.Name = "cmbMark"
        Me.cmbMark.Size = New System.Drawing.Size(406, 21)
        Me.cmbMark.TabIndex = 1
        '
        'frmContractTypeGuarantee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(595, 513)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContractTypeGuarantee"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Договор гарантийного обслуживания"
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        Me.tapPrimary.ResumeLayout(False)
        Me.tapPayment.ResumeLayout(False)
        Me.utpPrices.ResumeLayout(False)
        Me.tapService.ResumeLayout(False)
        Me.tapService.PerformLayout()
        Me.wipGuarantee.ResumeLayout(False)
        Me.wipGuarantee.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tabPrimary As Janus.Windows.UI.Tab.UITab
    Friend WithEvents tapPrimary As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents piPrimary As soldaro.shop.ctrlContractPrimary
    Friend WithEvents tapPayment As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents utpPrices As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents disPrimary As soldaro.shop.ctrlContractDiscounts
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSaveIt As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOuted As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSign As System.Windows.Forms.ToolStripButton
    Friend WithEvents CtrlPaymentGraph1 As ctrlPaymentGraph
    Friend WithEvents btnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents sepPrint As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tapService As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents cmbCloseMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CtrlPersonalWorkCost1 As ctrlPersonalWorkCost
    Friend WithEvents wipGuarantee As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents cmbMark As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
