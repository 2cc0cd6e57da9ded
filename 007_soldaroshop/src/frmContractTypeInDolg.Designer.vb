<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContractTypeInDolg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContractTypeInDolg))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.tabPrimary = New System.Windows.Forms.TabControl()
        Me.tapMain = New System.Windows.Forms.TabPage()
        Me.lnkAssign = New System.Windows.Forms.LinkLabel()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.lnkFirm = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.payGraph = New soldaro.shop.ctrlPaymentGraph()
        Me.tapDiscounts = New System.Windows.Forms.TabPage()
        Me.disMain = New soldaro.shop.ctrlContractDiscounts()
        Me.tapBonus = New System.Windows.Forms.TabPage()
        Me.CtrlBonus1 = New soldaro.shop.ctrlBonus()
        Me.CtrlContractAttachments1 = New soldaro.shop.ctrlContractAttachments()
        Me.toolPrimary.SuspendLayout()
        Me.tabPrimary.SuspendLayout()
        Me.tapMain.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tapDiscounts.SuspendLayout()
        Me.tapBonus.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSave})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(592, 25)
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
        'btnSave
        '
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(85, 22)
        Me.btnSave.Text = "Сохранить"
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Controls.Add(Me.tapMain)
        Me.tabPrimary.Controls.Add(Me.TabPage2)
        Me.tabPrimary.Controls.Add(Me.tapDiscounts)
        Me.tabPrimary.Controls.Add(Me.tapBonus)
        Me.tabPrimary.Location = New System.Drawing.Point(9, 35)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(581, 368)
        Me.tabPrimary.TabIndex = 3
        '
        'tapMain
        '
        Me.tapMain.Controls.Add(Me.CtrlContractAttachments1)
        Me.tapMain.Controls.Add(Me.lnkAssign)
        Me.tapMain.Controls.Add(Me.txtTitle)
        Me.tapMain.Controls.Add(Me.lnkFirm)
        Me.tapMain.Controls.Add(Me.Label1)
        Me.tapMain.Controls.Add(Me.Label10)
        Me.tapMain.Location = New System.Drawing.Point(4, 22)
        Me.tapMain.Name = "tapMain"
        Me.tapMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tapMain.Size = New System.Drawing.Size(573, 342)
        Me.tapMain.TabIndex = 0
        Me.tapMain.Text = "Общие сведения"
        Me.tapMain.UseVisualStyleBackColor = True
        '
        'lnkAssign
        '
        Me.lnkAssign.AutoSize = True
        Me.lnkAssign.Location = New System.Drawing.Point(118, 105)
        Me.lnkAssign.Name = "lnkAssign"
        Me.lnkAssign.Size = New System.Drawing.Size(180, 13)
        Me.lnkAssign.TabIndex = 8
        Me.lnkAssign.TabStop = True
        Me.lnkAssign.Text = "Привязать к текущей реализации"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(119, 18)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(417, 21)
        Me.txtTitle.TabIndex = 7
        '
        'lnkFirm
        '
        Me.lnkFirm.AutoSize = True
        Me.lnkFirm.Location = New System.Drawing.Point(118, 49)
        Me.lnkFirm.Name = "lnkFirm"
        Me.lnkFirm.Size = New System.Drawing.Size(66, 13)
        Me.lnkFirm.TabIndex = 6
        Me.lnkFirm.TabStop = True
        Me.lnkFirm.Text = "не выбрано"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Наименование:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(20, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(93, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Проводки через:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.payGraph)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(573, 342)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "График оплаты"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'payGraph
        '
        Me.payGraph.CanDated = False
        Me.payGraph.Dock = System.Windows.Forms.DockStyle.Fill
        Me.payGraph.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.payGraph.Location = New System.Drawing.Point(3, 3)
        Me.payGraph.Name = "payGraph"
        Me.payGraph.Size = New System.Drawing.Size(567, 336)
        Me.payGraph.TabIndex = 0
        '
        'tapDiscounts
        '
        Me.tapDiscounts.Controls.Add(Me.disMain)
        Me.tapDiscounts.Location = New System.Drawing.Point(4, 22)
        Me.tapDiscounts.Name = "tapDiscounts"
        Me.tapDiscounts.Padding = New System.Windows.Forms.Padding(3)
        Me.tapDiscounts.Size = New System.Drawing.Size(573, 342)
        Me.tapDiscounts.TabIndex = 2
        Me.tapDiscounts.Text = "Скидки"
        Me.tapDiscounts.UseVisualStyleBackColor = True
        '
        'disMain
        '
        Me.disMain.Contract = Nothing
        Me.disMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.disMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.disMain.Location = New System.Drawing.Point(3, 3)
        Me.disMain.Name = "disMain"
        Me.disMain.Size = New System.Drawing.Size(567, 336)
        Me.disMain.TabIndex = 0
        '
        'tapBonus
        '
        Me.tapBonus.Controls.Add(Me.CtrlBonus1)
        Me.tapBonus.Location = New System.Drawing.Point(4, 22)
        Me.tapBonus.Name = "tapBonus"
        Me.tapBonus.Padding = New System.Windows.Forms.Padding(3)
        Me.tapBonus.Size = New System.Drawing.Size(573, 342)
        Me.tapBonus.TabIndex = 3
        Me.tapBonus.Text = "Бонусы"
        Me.tapBonus.UseVisualStyleBackColor = True
        '
        'CtrlBonus1
        '
        Me.CtrlBonus1.BackColor = System.Drawing.Color.Transparent
        Me.CtrlBonus1.Contract = Nothing
        Me.CtrlBonus1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlBonus1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CtrlBonus1.Location = New System.Drawing.Point(3, 3)
        Me.CtrlBonus1.Name = "CtrlBonus1"
        Me.CtrlBonus1.Size = New System.Drawing.Size(567, 336)
        Me.CtrlBonus1.TabIndex = 1
        '
        'CtrlContractAttachments1
        '
        Me.CtrlContractAttachments1.AutoSize = True
        Me.CtrlContractAttachments1.Location = New System.Drawing.Point(50, 73)
        Me.CtrlContractAttachments1.Name = "CtrlContractAttachments1"
        Me.CtrlContractAttachments1.Size = New System.Drawing.Size(143, 19)
        Me.CtrlContractAttachments1.TabIndex = 9
        '
        'frmContractTypeInDolg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(598, 411)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContractTypeInDolg"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Отгрузка в долг"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapMain.ResumeLayout(False)
        Me.tapMain.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.tapDiscounts.ResumeLayout(False)
        Me.tapBonus.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As ToolStrip
    Friend WithEvents btnClose As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btnSave As ToolStripButton
    Friend WithEvents tabPrimary As TabControl
    Friend WithEvents tapMain As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents payGraph As ctrlPaymentGraph
    Friend WithEvents tapDiscounts As TabPage
    Friend WithEvents disMain As ctrlContractDiscounts
    Friend WithEvents lnkFirm As LinkLabel
    Friend WithEvents Label10 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtTitle As TextBox
    Friend WithEvents lnkAssign As LinkLabel
    Friend WithEvents tapBonus As TabPage
    Friend WithEvents CtrlBonus1 As soldaro.shop.ctrlBonus
    Friend WithEvents CtrlContractAttachments1 As ctrlContractAttachments
End Class
