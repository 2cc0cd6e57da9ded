<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContractTypeInvoicePrimary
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
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.tabPrimary = New System.Windows.Forms.TabControl()
        Me.tapPrimary = New System.Windows.Forms.TabPage()
        Me.CtrlContractAttachments1 = New soldaro.shop.ctrlContractAttachments()
        Me.CtrlContractPrimary1 = New soldaro.shop.ctrlContractPrimary()
        Me.tabFinance = New System.Windows.Forms.TabPage()
        Me.numPayDays = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tapPolitics = New System.Windows.Forms.TabPage()
        Me.CtrlPolitics1 = New soldaro.shop.ctrlPolitics()
        Me.tapDocs = New System.Windows.Forms.TabPage()
        Me.EdoConfig1 = New soldaro.shop.EDOConfig()
        Me.CtrlDocumentsMode1 = New soldaro.shop.ctrlDocumentsMode()
        Me.tapContacts = New System.Windows.Forms.TabPage()
        Me.ClientContacts1 = New soldaro.shop.ClientContacts()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbRecMode = New System.Windows.Forms.ComboBox()
        Me.tabPrimary.SuspendLayout()
        Me.tapPrimary.SuspendLayout()
        Me.tabFinance.SuspendLayout()
        CType(Me.numPayDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tapPolitics.SuspendLayout()
        Me.tapDocs.SuspendLayout()
        Me.tapContacts.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(526, 565)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "ОК"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(444, 565)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Controls.Add(Me.tapPrimary)
        Me.tabPrimary.Controls.Add(Me.tabFinance)
        Me.tabPrimary.Controls.Add(Me.tapPolitics)
        Me.tabPrimary.Controls.Add(Me.tapDocs)
        Me.tabPrimary.Controls.Add(Me.tapContacts)
        Me.tabPrimary.Location = New System.Drawing.Point(12, 12)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(588, 547)
        Me.tabPrimary.TabIndex = 2
        '
        'tapPrimary
        '
        Me.tapPrimary.Controls.Add(Me.CtrlContractAttachments1)
        Me.tapPrimary.Controls.Add(Me.CtrlContractPrimary1)
        Me.tapPrimary.Location = New System.Drawing.Point(4, 22)
        Me.tapPrimary.Name = "tapPrimary"
        Me.tapPrimary.Padding = New System.Windows.Forms.Padding(3)
        Me.tapPrimary.Size = New System.Drawing.Size(580, 521)
        Me.tapPrimary.TabIndex = 0
        Me.tapPrimary.Text = "Общие реквизиты"
        Me.tapPrimary.UseVisualStyleBackColor = True
        '
        'CtrlContractAttachments1
        '
        Me.CtrlContractAttachments1.AutoSize = True
        Me.CtrlContractAttachments1.Location = New System.Drawing.Point(51, 443)
        Me.CtrlContractAttachments1.Name = "CtrlContractAttachments1"
        Me.CtrlContractAttachments1.Size = New System.Drawing.Size(143, 19)
        Me.CtrlContractAttachments1.TabIndex = 1
        '
        'CtrlContractPrimary1
        '
        Me.CtrlContractPrimary1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlContractPrimary1.ContractData = Nothing
        Me.CtrlContractPrimary1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CtrlContractPrimary1.Location = New System.Drawing.Point(6, 6)
        Me.CtrlContractPrimary1.Name = "CtrlContractPrimary1"
        Me.CtrlContractPrimary1.ReadOnly = False
        Me.CtrlContractPrimary1.Size = New System.Drawing.Size(568, 514)
        Me.CtrlContractPrimary1.TabIndex = 0
        '
        'tabFinance
        '
        Me.tabFinance.Controls.Add(Me.numPayDays)
        Me.tabFinance.Controls.Add(Me.Label2)
        Me.tabFinance.Controls.Add(Me.Label1)
        Me.tabFinance.Location = New System.Drawing.Point(4, 22)
        Me.tabFinance.Name = "tabFinance"
        Me.tabFinance.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFinance.Size = New System.Drawing.Size(580, 521)
        Me.tabFinance.TabIndex = 1
        Me.tabFinance.Text = "Финансы"
        Me.tabFinance.UseVisualStyleBackColor = True
        '
        'numPayDays
        '
        Me.numPayDays.Location = New System.Drawing.Point(131, 15)
        Me.numPayDays.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numPayDays.Name = "numPayDays"
        Me.numPayDays.Size = New System.Drawing.Size(76, 21)
        Me.numPayDays.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(213, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "рабочих дней."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Отсрочка оплаты:"
        '
        'tapPolitics
        '
        Me.tapPolitics.Controls.Add(Me.cmbRecMode)
        Me.tapPolitics.Controls.Add(Me.Label4)
        Me.tapPolitics.Controls.Add(Me.Label3)
        Me.tapPolitics.Controls.Add(Me.CtrlPolitics1)
        Me.tapPolitics.Location = New System.Drawing.Point(4, 22)
        Me.tapPolitics.Name = "tapPolitics"
        Me.tapPolitics.Padding = New System.Windows.Forms.Padding(3)
        Me.tapPolitics.Size = New System.Drawing.Size(580, 521)
        Me.tapPolitics.TabIndex = 2
        Me.tapPolitics.Text = "Политики"
        Me.tapPolitics.UseVisualStyleBackColor = True
        '
        'CtrlPolitics1
        '
        Me.CtrlPolitics1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlPolitics1.Contract = Nothing
        Me.CtrlPolitics1.Location = New System.Drawing.Point(6, 79)
        Me.CtrlPolitics1.Name = "CtrlPolitics1"
        Me.CtrlPolitics1.Size = New System.Drawing.Size(568, 436)
        Me.CtrlPolitics1.TabIndex = 0
        '
        'tapDocs
        '
        Me.tapDocs.Controls.Add(Me.EdoConfig1)
        Me.tapDocs.Controls.Add(Me.CtrlDocumentsMode1)
        Me.tapDocs.Location = New System.Drawing.Point(4, 22)
        Me.tapDocs.Name = "tapDocs"
        Me.tapDocs.Padding = New System.Windows.Forms.Padding(3)
        Me.tapDocs.Size = New System.Drawing.Size(580, 521)
        Me.tapDocs.TabIndex = 3
        Me.tapDocs.Text = "Документы"
        Me.tapDocs.UseVisualStyleBackColor = True
        '
        'EdoConfig1
        '
        Me.EdoConfig1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.EdoConfig1.Location = New System.Drawing.Point(18, 18)
        Me.EdoConfig1.Name = "EdoConfig1"
        Me.EdoConfig1.Size = New System.Drawing.Size(426, 70)
        Me.EdoConfig1.TabIndex = 1
        '
        'CtrlDocumentsMode1
        '
        Me.CtrlDocumentsMode1.Location = New System.Drawing.Point(103, 101)
        Me.CtrlDocumentsMode1.Name = "CtrlDocumentsMode1"
        Me.CtrlDocumentsMode1.Size = New System.Drawing.Size(318, 151)
        Me.CtrlDocumentsMode1.TabIndex = 0
        '
        'tapContacts
        '
        Me.tapContacts.Controls.Add(Me.ClientContacts1)
        Me.tapContacts.Location = New System.Drawing.Point(4, 22)
        Me.tapContacts.Name = "tapContacts"
        Me.tapContacts.Padding = New System.Windows.Forms.Padding(3)
        Me.tapContacts.Size = New System.Drawing.Size(580, 521)
        Me.tapContacts.TabIndex = 4
        Me.tapContacts.Text = "Контакты"
        Me.tapContacts.UseVisualStyleBackColor = True
        '
        'ClientContacts1
        '
        Me.ClientContacts1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientContacts1.Location = New System.Drawing.Point(3, 3)
        Me.ClientContacts1.Name = "ClientContacts1"
        Me.ClientContacts1.Padding = New System.Windows.Forms.Padding(3)
        Me.ClientContacts1.Size = New System.Drawing.Size(574, 515)
        Me.ClientContacts1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(370, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Политика обработки излишков и недостачи по приходным накладным:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Рекламации:"
        '
        'cmbRecMode
        '
        Me.cmbRecMode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbRecMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRecMode.FormattingEnabled = True
        Me.cmbRecMode.Items.AddRange(New Object() {"Обратная реализация", "Возврат с корректировочной счет-фактурой"})
        Me.cmbRecMode.Location = New System.Drawing.Point(98, 23)
        Me.cmbRecMode.Name = "cmbRecMode"
        Me.cmbRecMode.Size = New System.Drawing.Size(460, 21)
        Me.cmbRecMode.TabIndex = 4
        '
        'frmContractTypeInvoicePrimary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(612, 600)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContractTypeInvoicePrimary"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Договор поставки"
        Me.tabPrimary.ResumeLayout(False)
        Me.tapPrimary.ResumeLayout(False)
        Me.tapPrimary.PerformLayout()
        Me.tabFinance.ResumeLayout(False)
        Me.tabFinance.PerformLayout()
        CType(Me.numPayDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tapPolitics.ResumeLayout(False)
        Me.tapPolitics.PerformLayout()
        Me.tapDocs.ResumeLayout(False)
        Me.tapContacts.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtrlContractPrimary1 As ctrlContractPrimary
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tabPrimary As System.Windows.Forms.TabControl
    Friend WithEvents tapPrimary As System.Windows.Forms.TabPage
    Friend WithEvents tabFinance As System.Windows.Forms.TabPage
    Friend WithEvents tapPolitics As System.Windows.Forms.TabPage
    Friend WithEvents CtrlPolitics1 As ctrlPolitics
    Friend WithEvents numPayDays As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CtrlContractAttachments1 As ctrlContractAttachments
    Friend WithEvents tapDocs As System.Windows.Forms.TabPage
    Friend WithEvents CtrlDocumentsMode1 As ctrlDocumentsMode
    Friend WithEvents EdoConfig1 As EDOConfig
    Friend WithEvents tapContacts As System.Windows.Forms.TabPage
    Friend WithEvents ClientContacts1 As ClientContacts
    Friend WithEvents cmbRecMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
