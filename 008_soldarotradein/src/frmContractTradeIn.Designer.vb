<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContractTradeIn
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContractTradeIn))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.tabPrimary = New DevExpress.XtraTab.XtraTabControl()
        Me.tapMain = New DevExpress.XtraTab.XtraTabPage()
        Me.lnkClient = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lnkOrg = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tapPrices = New DevExpress.XtraTab.XtraTabPage()
        Me.disPrimary = New soldaro.shop.ctrlContractDiscounts()
        Me.tapWorks = New DevExpress.XtraTab.XtraTabPage()
        Me.CtrlPersonalWorkCost1 = New soldaro.shop.ctrlPersonalWorkCost()
        Me.SvgImageBox1 = New DevExpress.XtraEditors.SvgImageBox()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapMain.SuspendLayout()
        Me.tapPrices.SuspendLayout()
        Me.tapWorks.SuspendLayout()
        CType(Me.SvgImageBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSave})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(618, 25)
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
        'tabPrimary
        '
        Me.tabPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPrimary.Location = New System.Drawing.Point(3, 28)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedTabPage = Me.tapMain
        Me.tabPrimary.Size = New System.Drawing.Size(618, 447)
        Me.tabPrimary.TabIndex = 1
        Me.tabPrimary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapMain, Me.tapPrices, Me.tapWorks})
        '
        'tapMain
        '
        Me.tapMain.Controls.Add(Me.SvgImageBox1)
        Me.tapMain.Controls.Add(Me.lnkClient)
        Me.tapMain.Controls.Add(Me.lnkOrg)
        Me.tapMain.Controls.Add(Me.txtTitle)
        Me.tapMain.Controls.Add(Me.Label3)
        Me.tapMain.Controls.Add(Me.Label2)
        Me.tapMain.Controls.Add(Me.Label1)
        Me.tapMain.Name = "tapMain"
        Me.tapMain.Size = New System.Drawing.Size(616, 424)
        Me.tapMain.Text = "Основное"
        '
        'lnkClient
        '
        Me.lnkClient.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkClient.Location = New System.Drawing.Point(121, 94)
        Me.lnkClient.Name = "lnkClient"
        Me.lnkClient.Size = New System.Drawing.Size(110, 13)
        Me.lnkClient.TabIndex = 3
        Me.lnkClient.Text = "HyperlinkLabelControl1"
        '
        'lnkOrg
        '
        Me.lnkOrg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkOrg.Location = New System.Drawing.Point(121, 72)
        Me.lnkOrg.Name = "lnkOrg"
        Me.lnkOrg.Size = New System.Drawing.Size(110, 13)
        Me.lnkOrg.TabIndex = 2
        Me.lnkOrg.Text = "HyperlinkLabelControl1"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(121, 23)
        Me.txtTitle.MaxLength = 100
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(471, 21)
        Me.txtTitle.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(44, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Контрагент:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(36, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Предприятие:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Наименование:"
        '
        'tapPrices
        '
        Me.tapPrices.Controls.Add(Me.disPrimary)
        Me.tapPrices.Name = "tapPrices"
        Me.tapPrices.Padding = New System.Windows.Forms.Padding(3)
        Me.tapPrices.Size = New System.Drawing.Size(616, 424)
        Me.tapPrices.Text = "Товары"
        '
        'disPrimary
        '
        Me.disPrimary.BackColor = System.Drawing.Color.Transparent
        Me.disPrimary.Contract = Nothing
        Me.disPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.disPrimary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.disPrimary.Location = New System.Drawing.Point(3, 3)
        Me.disPrimary.Name = "disPrimary"
        Me.disPrimary.Size = New System.Drawing.Size(610, 418)
        Me.disPrimary.TabIndex = 1
        '
        'tapWorks
        '
        Me.tapWorks.Controls.Add(Me.CtrlPersonalWorkCost1)
        Me.tapWorks.Name = "tapWorks"
        Me.tapWorks.Padding = New System.Windows.Forms.Padding(3)
        Me.tapWorks.Size = New System.Drawing.Size(616, 424)
        Me.tapWorks.Text = "Работы"
        '
        'CtrlPersonalWorkCost1
        '
        Me.CtrlPersonalWorkCost1.BackColor = System.Drawing.Color.Transparent
        Me.CtrlPersonalWorkCost1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlPersonalWorkCost1.Enabled = False
        Me.CtrlPersonalWorkCost1.Location = New System.Drawing.Point(3, 3)
        Me.CtrlPersonalWorkCost1.Name = "CtrlPersonalWorkCost1"
        Me.CtrlPersonalWorkCost1.Size = New System.Drawing.Size(610, 418)
        Me.CtrlPersonalWorkCost1.TabIndex = 3
        '
        'SvgImageBox1
        '
        Me.SvgImageBox1.Location = New System.Drawing.Point(309, 93)
        Me.SvgImageBox1.Name = "SvgImageBox1"
        Me.SvgImageBox1.Size = New System.Drawing.Size(255, 208)
        Me.SvgImageBox1.SvgImage = Global.soldaro.tradein.My.Resources.Resources.travel_car
        Me.SvgImageBox1.TabIndex = 4
        Me.SvgImageBox1.Text = "SvgImageBox1"
        '
        'frmContractTradeIn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 478)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContractTradeIn"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Расходы Trade-In"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapMain.ResumeLayout(False)
        Me.tapMain.PerformLayout()
        Me.tapPrices.ResumeLayout(False)
        Me.tapWorks.ResumeLayout(False)
        CType(Me.SvgImageBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tabPrimary As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapMain As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapPrices As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapWorks As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents disPrimary As soldaro.shop.ctrlContractDiscounts
    Friend WithEvents CtrlPersonalWorkCost1 As soldaro.shop.ctrlPersonalWorkCost
    Friend WithEvents lnkOrg As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lnkClient As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents SvgImageBox1 As DevExpress.XtraEditors.SvgImageBox
End Class
