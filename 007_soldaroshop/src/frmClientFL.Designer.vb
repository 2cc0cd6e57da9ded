<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientFL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientFL))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtINN = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPaspSerial = New System.Windows.Forms.TextBox()
        Me.txtPaspNumber = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.calPaspOut = New System.Windows.Forms.DateTimePicker()
        Me.txtPaspGetter = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSecondName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.errProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.txtAddress = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.tabPr = New System.Windows.Forms.TabControl()
        Me.tabPrimary = New System.Windows.Forms.TabPage()
        Me.lnkChangePhone = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lnkRemovePhone = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.rbtZh = New System.Windows.Forms.RadioButton()
        Me.rbtM = New System.Windows.Forms.RadioButton()
        Me.txtTel = New System.Windows.Forms.MaskedTextBox()
        Me.calBirth = New System.Windows.Forms.DateTimePicker()
        Me.tabEx = New System.Windows.Forms.TabPage()
        Me.tapHistory = New System.Windows.Forms.TabPage()
        Me.CtrlHistory1 = New soldaro.pos.ctrlHistory()
        Me.tapOther = New System.Windows.Forms.TabPage()
        Me.lnkPriceLevel = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.numWebCredit = New System.Windows.Forms.NumericUpDown()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPr.SuspendLayout()
        Me.tabPrimary.SuspendLayout()
        Me.tabEx.SuspendLayout()
        Me.tapHistory.SuspendLayout()
        Me.tapOther.SuspendLayout()
        CType(Me.numWebCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(460, 407)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(379, 407)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(53, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Фамилия:"
        '
        'txtLastName
        '
        Me.errProv.SetIconPadding(Me.txtLastName, 6)
        Me.txtLastName.Location = New System.Drawing.Point(114, 21)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(138, 21)
        Me.txtLastName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(57, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "ИНН:"
        '
        'txtINN
        '
        Me.txtINN.Location = New System.Drawing.Point(95, 21)
        Me.txtINN.MaxLength = 13
        Me.txtINN.Name = "txtINN"
        Me.txtINN.Size = New System.Drawing.Size(168, 21)
        Me.txtINN.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(36, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Паспорт:"
        '
        'txtPaspSerial
        '
        Me.txtPaspSerial.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPaspSerial.Location = New System.Drawing.Point(95, 75)
        Me.txtPaspSerial.MaxLength = 4
        Me.txtPaspSerial.Name = "txtPaspSerial"
        Me.txtPaspSerial.Size = New System.Drawing.Size(56, 21)
        Me.txtPaspSerial.TabIndex = 4
        '
        'txtPaspNumber
        '
        Me.txtPaspNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPaspNumber.Location = New System.Drawing.Point(157, 75)
        Me.txtPaspNumber.MaxLength = 10
        Me.txtPaspNumber.Name = "txtPaspNumber"
        Me.txtPaspNumber.Size = New System.Drawing.Size(106, 21)
        Me.txtPaspNumber.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(45, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "выдан:"
        '
        'calPaspOut
        '
        Me.calPaspOut.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calPaspOut.Location = New System.Drawing.Point(95, 102)
        Me.calPaspOut.Name = "calPaspOut"
        Me.calPaspOut.Size = New System.Drawing.Size(97, 21)
        Me.calPaspOut.TabIndex = 6
        '
        'txtPaspGetter
        '
        Me.txtPaspGetter.Location = New System.Drawing.Point(95, 129)
        Me.txtPaspGetter.MaxLength = 200
        Me.txtPaspGetter.Name = "txtPaspGetter"
        Me.txtPaspGetter.Size = New System.Drawing.Size(386, 21)
        Me.txtPaspGetter.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(66, 179)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Адрес:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(78, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Имя:"
        '
        'txtFirstName
        '
        Me.errProv.SetIconPadding(Me.txtFirstName, 6)
        Me.txtFirstName.Location = New System.Drawing.Point(114, 48)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(138, 21)
        Me.txtFirstName.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(48, 78)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Отчество:"
        '
        'txtSecondName
        '
        Me.errProv.SetIconPadding(Me.txtSecondName, 6)
        Me.txtSecondName.Location = New System.Drawing.Point(114, 75)
        Me.txtSecondName.Name = "txtSecondName"
        Me.txtSecondName.Size = New System.Drawing.Size(138, 21)
        Me.txtSecondName.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(53, 258)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Телефон:"
        '
        'errProv
        '
        Me.errProv.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errProv.ContainerControl = Me
        Me.errProv.Icon = CType(resources.GetObject("errProv.Icon"), System.Drawing.Icon)
        '
        'txtAddress
        '
        Me.txtAddress.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.txtAddress.Cursor = System.Windows.Forms.Cursors.Hand
        Me.errProv.SetIconPadding(Me.txtAddress, 6)
        Me.txtAddress.Location = New System.Drawing.Point(114, 179)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(381, 13)
        Me.txtAddress.TabIndex = 16
        Me.txtAddress.Text = "HyperlinkLabelControl1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(17, 145)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(91, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Дата рождения:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(23, 132)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Кем выдан:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(69, 231)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "E-mail:"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(114, 228)
        Me.txtEmail.MaxLength = 200
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(169, 21)
        Me.txtEmail.TabIndex = 8
        '
        'tabPr
        '
        Me.tabPr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPr.Controls.Add(Me.tabPrimary)
        Me.tabPr.Controls.Add(Me.tabEx)
        Me.tabPr.Controls.Add(Me.tapHistory)
        Me.tabPr.Controls.Add(Me.tapOther)
        Me.tabPr.Location = New System.Drawing.Point(12, 12)
        Me.tabPr.Name = "tabPr"
        Me.tabPr.SelectedIndex = 0
        Me.tabPr.Size = New System.Drawing.Size(523, 389)
        Me.tabPr.TabIndex = 16
        '
        'tabPrimary
        '
        Me.tabPrimary.Controls.Add(Me.lnkChangePhone)
        Me.tabPrimary.Controls.Add(Me.lnkRemovePhone)
        Me.tabPrimary.Controls.Add(Me.Label13)
        Me.tabPrimary.Controls.Add(Me.rbtZh)
        Me.tabPrimary.Controls.Add(Me.rbtM)
        Me.tabPrimary.Controls.Add(Me.txtTel)
        Me.tabPrimary.Controls.Add(Me.calBirth)
        Me.tabPrimary.Controls.Add(Me.txtAddress)
        Me.tabPrimary.Controls.Add(Me.txtLastName)
        Me.tabPrimary.Controls.Add(Me.Label1)
        Me.tabPrimary.Controls.Add(Me.Label6)
        Me.tabPrimary.Controls.Add(Me.Label14)
        Me.tabPrimary.Controls.Add(Me.Label8)
        Me.tabPrimary.Controls.Add(Me.Label10)
        Me.tabPrimary.Controls.Add(Me.Label5)
        Me.tabPrimary.Controls.Add(Me.txtFirstName)
        Me.tabPrimary.Controls.Add(Me.txtEmail)
        Me.tabPrimary.Controls.Add(Me.Label7)
        Me.tabPrimary.Controls.Add(Me.txtSecondName)
        Me.tabPrimary.Location = New System.Drawing.Point(4, 22)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPrimary.Size = New System.Drawing.Size(515, 363)
        Me.tabPrimary.TabIndex = 0
        Me.tabPrimary.Text = "Основное"
        Me.tabPrimary.UseVisualStyleBackColor = True
        '
        'lnkChangePhone
        '
        Me.lnkChangePhone.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkChangePhone.Location = New System.Drawing.Point(114, 301)
        Me.lnkChangePhone.Name = "lnkChangePhone"
        Me.lnkChangePhone.Size = New System.Drawing.Size(121, 13)
        Me.lnkChangePhone.TabIndex = 42
        Me.lnkChangePhone.Text = "Сменить номер клиента"
        '
        'lnkRemovePhone
        '
        Me.lnkRemovePhone.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkRemovePhone.Location = New System.Drawing.Point(114, 282)
        Me.lnkRemovePhone.Name = "lnkRemovePhone"
        Me.lnkRemovePhone.Size = New System.Drawing.Size(142, 13)
        Me.lnkRemovePhone.TabIndex = 41
        Me.lnkRemovePhone.Text = "Удалить привязку к номеру"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(78, 108)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(30, 13)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "Пол:"
        '
        'rbtZh
        '
        Me.rbtZh.AutoSize = True
        Me.rbtZh.Location = New System.Drawing.Point(156, 106)
        Me.rbtZh.Name = "rbtZh"
        Me.rbtZh.Size = New System.Drawing.Size(35, 17)
        Me.rbtZh.TabIndex = 27
        Me.rbtZh.TabStop = True
        Me.rbtZh.Text = "Ж"
        Me.rbtZh.UseVisualStyleBackColor = True
        '
        'rbtM
        '
        Me.rbtM.AutoSize = True
        Me.rbtM.Location = New System.Drawing.Point(114, 106)
        Me.rbtM.Name = "rbtM"
        Me.rbtM.Size = New System.Drawing.Size(33, 17)
        Me.rbtM.TabIndex = 26
        Me.rbtM.TabStop = True
        Me.rbtM.Text = "М"
        Me.rbtM.UseVisualStyleBackColor = True
        '
        'txtTel
        '
        Me.txtTel.Location = New System.Drawing.Point(114, 255)
        Me.txtTel.Mask = "(999) 000-0000"
        Me.txtTel.Name = "txtTel"
        Me.txtTel.ReadOnly = True
        Me.txtTel.Size = New System.Drawing.Size(100, 21)
        Me.txtTel.TabIndex = 18
        Me.txtTel.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'calBirth
        '
        Me.calBirth.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBirth.Location = New System.Drawing.Point(114, 143)
        Me.calBirth.Name = "calBirth"
        Me.calBirth.Size = New System.Drawing.Size(100, 21)
        Me.calBirth.TabIndex = 17
        '
        'tabEx
        '
        Me.tabEx.Controls.Add(Me.txtINN)
        Me.tabEx.Controls.Add(Me.Label2)
        Me.tabEx.Controls.Add(Me.txtPaspGetter)
        Me.tabEx.Controls.Add(Me.Label3)
        Me.tabEx.Controls.Add(Me.calPaspOut)
        Me.tabEx.Controls.Add(Me.Label9)
        Me.tabEx.Controls.Add(Me.txtPaspNumber)
        Me.tabEx.Controls.Add(Me.Label4)
        Me.tabEx.Controls.Add(Me.txtPaspSerial)
        Me.tabEx.Location = New System.Drawing.Point(4, 22)
        Me.tabEx.Name = "tabEx"
        Me.tabEx.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEx.Size = New System.Drawing.Size(515, 363)
        Me.tabEx.TabIndex = 1
        Me.tabEx.Text = "Документы"
        Me.tabEx.UseVisualStyleBackColor = True
        '
        'tapHistory
        '
        Me.tapHistory.Controls.Add(Me.CtrlHistory1)
        Me.tapHistory.Location = New System.Drawing.Point(4, 22)
        Me.tapHistory.Name = "tapHistory"
        Me.tapHistory.Padding = New System.Windows.Forms.Padding(3)
        Me.tapHistory.Size = New System.Drawing.Size(515, 363)
        Me.tapHistory.TabIndex = 2
        Me.tapHistory.Text = "История"
        Me.tapHistory.UseVisualStyleBackColor = True
        '
        'CtrlHistory1
        '
        Me.CtrlHistory1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlHistory1.Location = New System.Drawing.Point(3, 3)
        Me.CtrlHistory1.Name = "CtrlHistory1"
        Me.CtrlHistory1.Size = New System.Drawing.Size(509, 357)
        Me.CtrlHistory1.TabIndex = 0
        '
        'tapOther
        '
        Me.tapOther.Controls.Add(Me.numWebCredit)
        Me.tapOther.Controls.Add(Me.lnkPriceLevel)
        Me.tapOther.Controls.Add(Me.Label12)
        Me.tapOther.Controls.Add(Me.Label11)
        Me.tapOther.Location = New System.Drawing.Point(4, 22)
        Me.tapOther.Name = "tapOther"
        Me.tapOther.Padding = New System.Windows.Forms.Padding(3)
        Me.tapOther.Size = New System.Drawing.Size(515, 363)
        Me.tapOther.TabIndex = 3
        Me.tapOther.Text = "Прочее"
        Me.tapOther.UseVisualStyleBackColor = True
        '
        'lnkPriceLevel
        '
        Me.lnkPriceLevel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkPriceLevel.Location = New System.Drawing.Point(102, 24)
        Me.lnkPriceLevel.Name = "lnkPriceLevel"
        Me.lnkPriceLevel.Size = New System.Drawing.Size(50, 13)
        Me.lnkPriceLevel.TabIndex = 1
        Me.lnkPriceLevel.Text = "не указан"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(21, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Уровень цен:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(47, 53)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Кредит:"
        '
        'numWebCredit
        '
        Me.numWebCredit.DecimalPlaces = 2
        Me.numWebCredit.Location = New System.Drawing.Point(102, 51)
        Me.numWebCredit.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numWebCredit.Name = "numWebCredit"
        Me.numWebCredit.Size = New System.Drawing.Size(120, 21)
        Me.numWebCredit.TabIndex = 2
        Me.numWebCredit.ThousandsSeparator = True
        '
        'frmClientFL
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(547, 442)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPr)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClientFL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Физическое лицо"
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPr.ResumeLayout(False)
        Me.tabPrimary.ResumeLayout(False)
        Me.tabPrimary.PerformLayout()
        Me.tabEx.ResumeLayout(False)
        Me.tabEx.PerformLayout()
        Me.tapHistory.ResumeLayout(False)
        Me.tapOther.ResumeLayout(False)
        Me.tapOther.PerformLayout()
        CType(Me.numWebCredit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtINN As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPaspSerial As System.Windows.Forms.TextBox
    Friend WithEvents txtPaspNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents calPaspOut As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtPaspGetter As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSecondName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents tabPr As System.Windows.Forms.TabControl
    Friend WithEvents tabPrimary As System.Windows.Forms.TabPage
    Friend WithEvents txtAddress As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents tabEx As System.Windows.Forms.TabPage
    Friend WithEvents calBirth As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTel As System.Windows.Forms.MaskedTextBox
    Friend WithEvents rbtZh As System.Windows.Forms.RadioButton
    Friend WithEvents rbtM As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lnkRemovePhone As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lnkChangePhone As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents tapHistory As System.Windows.Forms.TabPage
    Friend WithEvents CtrlHistory1 As soldaro.pos.ctrlHistory
    Friend WithEvents tapOther As System.Windows.Forms.TabPage
    Friend WithEvents lnkPriceLevel As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents numWebCredit As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
