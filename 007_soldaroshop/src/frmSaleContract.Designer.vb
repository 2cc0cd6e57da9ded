<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaleContract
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSaleContract))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lnkFirm = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.calDate = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.calEnd = New System.Windows.Forms.DateTimePicker()
        Me.errProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tabPrimary = New System.Windows.Forms.TabControl()
        Me.tapPrimary = New System.Windows.Forms.TabPage()
        Me.tapDiscount = New System.Windows.Forms.TabPage()
        Me.disPrimary = New soldaro.shop.ctrlContractDiscounts()
        Me.cmbDocsMode = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapPrimary.SuspendLayout()
        Me.tapDiscount.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Наименование:"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(111, 15)
        Me.txtTitle.MaxLength = 100
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(318, 21)
        Me.txtTitle.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSave})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(529, 25)
        Me.ToolStrip1.TabIndex = 2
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Проводить через:"
        '
        'lnkFirm
        '
        Me.lnkFirm.AutoSize = True
        Me.lnkFirm.Location = New System.Drawing.Point(111, 42)
        Me.lnkFirm.Name = "lnkFirm"
        Me.lnkFirm.Size = New System.Drawing.Size(322, 13)
        Me.lnkFirm.TabIndex = 3
        Me.lnkFirm.TabStop = True
        Me.lnkFirm.Text = "Не выбрана фирма, через которую производится реализация"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(35, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Действует с:"
        '
        'calDate
        '
        Me.calDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calDate.Location = New System.Drawing.Point(111, 64)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New System.Drawing.Size(100, 21)
        Me.calDate.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(217, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "по"
        '
        'calEnd
        '
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(242, 64)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.ShowCheckBox = True
        Me.calEnd.Size = New System.Drawing.Size(113, 21)
        Me.calEnd.TabIndex = 4
        '
        'errProv
        '
        Me.errProv.ContainerControl = Me
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Controls.Add(Me.tapPrimary)
        Me.tabPrimary.Controls.Add(Me.tapDiscount)
        Me.tabPrimary.Location = New System.Drawing.Point(6, 31)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(523, 326)
        Me.tabPrimary.TabIndex = 5
        '
        'tapPrimary
        '
        Me.tapPrimary.Controls.Add(Me.cmbDocsMode)
        Me.tapPrimary.Controls.Add(Me.Label15)
        Me.tapPrimary.Controls.Add(Me.txtTitle)
        Me.tapPrimary.Controls.Add(Me.calEnd)
        Me.tapPrimary.Controls.Add(Me.Label1)
        Me.tapPrimary.Controls.Add(Me.calDate)
        Me.tapPrimary.Controls.Add(Me.Label2)
        Me.tapPrimary.Controls.Add(Me.lnkFirm)
        Me.tapPrimary.Controls.Add(Me.Label3)
        Me.tapPrimary.Controls.Add(Me.Label4)
        Me.tapPrimary.Location = New System.Drawing.Point(4, 22)
        Me.tapPrimary.Name = "tapPrimary"
        Me.tapPrimary.Padding = New System.Windows.Forms.Padding(3)
        Me.tapPrimary.Size = New System.Drawing.Size(515, 300)
        Me.tapPrimary.TabIndex = 0
        Me.tapPrimary.Text = "Общее"
        Me.tapPrimary.UseVisualStyleBackColor = True
        '
        'tapDiscount
        '
        Me.tapDiscount.Controls.Add(Me.disPrimary)
        Me.tapDiscount.Location = New System.Drawing.Point(4, 22)
        Me.tapDiscount.Name = "tapDiscount"
        Me.tapDiscount.Padding = New System.Windows.Forms.Padding(3)
        Me.tapDiscount.Size = New System.Drawing.Size(515, 300)
        Me.tapDiscount.TabIndex = 1
        Me.tapDiscount.Text = "Скидки"
        Me.tapDiscount.UseVisualStyleBackColor = True
        '
        'disPrimary
        '
        Me.disPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.disPrimary.Contract = Nothing
        Me.disPrimary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.disPrimary.Location = New System.Drawing.Point(3, 6)
        Me.disPrimary.Name = "disPrimary"
        Me.disPrimary.Size = New System.Drawing.Size(506, 291)
        Me.disPrimary.TabIndex = 0
        '
        'cmbDocsMode
        '
        Me.cmbDocsMode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDocsMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocsMode.FormattingEnabled = True
        Me.cmbDocsMode.Items.AddRange(New Object() {"Счет-фактура, накладная ТОРГ-12", "Универсальный передаточный документ"})
        Me.cmbDocsMode.Location = New System.Drawing.Point(111, 103)
        Me.cmbDocsMode.Name = "cmbDocsMode"
        Me.cmbDocsMode.Size = New System.Drawing.Size(361, 21)
        Me.cmbDocsMode.TabIndex = 16
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(36, 106)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 13)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Документы:"
        '
        'frmSaleContract
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(535, 363)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSaleContract"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Контракт розничной реализации"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapPrimary.ResumeLayout(False)
        Me.tapPrimary.PerformLayout()
        Me.tapDiscount.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lnkFirm As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents tabPrimary As System.Windows.Forms.TabControl
    Friend WithEvents tapPrimary As System.Windows.Forms.TabPage
    Friend WithEvents tapDiscount As System.Windows.Forms.TabPage
    Friend WithEvents disPrimary As soldaro.shop.ctrlContractDiscounts
    Friend WithEvents cmbDocsMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
End Class
