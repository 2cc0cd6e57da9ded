<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCreditSetInfo
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtClient = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numPV = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numLen = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numOverPay = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtKD = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lnkCreditProgram = New System.Windows.Forms.LinkLabel()
        Me.errorprov = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.calBirth = New System.Windows.Forms.DateTimePicker()
        Me.rbtNal = New System.Windows.Forms.RadioButton()
        Me.rbtCredit = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblMaxBalanced = New System.Windows.Forms.Label()
        Me.pnlPrimary = New System.Windows.Forms.Panel()
        Me.btnPrintKKM = New System.Windows.Forms.Button()
        CType(Me.numPV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOverPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errorprov, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPrimary.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(425, 357)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(88, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "Продолжить"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(344, 357)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(112, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Клиент:"
        '
        'txtClient
        '
        Me.txtClient.Location = New System.Drawing.Point(166, 46)
        Me.txtClient.MaxLength = 200
        Me.txtClient.Name = "txtClient"
        Me.txtClient.Size = New System.Drawing.Size(338, 21)
        Me.txtClient.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(31, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(129, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Первоначальный взнос:"
        '
        'numPV
        '
        Me.numPV.DecimalPlaces = 2
        Me.numPV.Location = New System.Drawing.Point(166, 177)
        Me.numPV.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.numPV.Name = "numPV"
        Me.numPV.Size = New System.Drawing.Size(120, 21)
        Me.numPV.TabIndex = 6
        Me.numPV.ThousandsSeparator = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(78, 218)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Срок кредита:"
        '
        'numLen
        '
        Me.numLen.Location = New System.Drawing.Point(166, 216)
        Me.numLen.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numLen.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numLen.Name = "numLen"
        Me.numLen.Size = New System.Drawing.Size(62, 21)
        Me.numLen.TabIndex = 7
        Me.numLen.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(59, 245)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Сумма переплаты:"
        '
        'numOverPay
        '
        Me.numOverPay.DecimalPlaces = 2
        Me.numOverPay.Location = New System.Drawing.Point(166, 243)
        Me.numOverPay.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numOverPay.Name = "numOverPay"
        Me.numOverPay.Size = New System.Drawing.Size(120, 21)
        Me.numOverPay.TabIndex = 8
        Me.numOverPay.ThousandsSeparator = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(46, 288)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(114, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Кредитный договор:"
        '
        'txtKD
        '
        Me.txtKD.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKD.Location = New System.Drawing.Point(166, 285)
        Me.txtKD.MaxLength = 40
        Me.txtKD.Name = "txtKD"
        Me.txtKD.Size = New System.Drawing.Size(252, 21)
        Me.txtKD.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(37, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(123, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Кредитная программа:"
        '
        'lnkCreditProgram
        '
        Me.lnkCreditProgram.AutoSize = True
        Me.lnkCreditProgram.Location = New System.Drawing.Point(163, 18)
        Me.lnkCreditProgram.Name = "lnkCreditProgram"
        Me.lnkCreditProgram.Size = New System.Drawing.Size(66, 13)
        Me.lnkCreditProgram.TabIndex = 1
        Me.lnkCreditProgram.TabStop = True
        Me.lnkCreditProgram.Text = "не выбрана"
        '
        'errorprov
        '
        Me.errorprov.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errorprov.ContainerControl = Me
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(292, 179)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "руб."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(234, 218)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "мес."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(293, 245)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "руб."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Location = New System.Drawing.Point(163, 309)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(195, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Только номер без дат и символа ""№"""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(69, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(91, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Дата рождения:"
        '
        'calBirth
        '
        Me.calBirth.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBirth.Location = New System.Drawing.Point(166, 74)
        Me.calBirth.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.calBirth.Name = "calBirth"
        Me.calBirth.Size = New System.Drawing.Size(96, 21)
        Me.calBirth.TabIndex = 3
        '
        'rbtNal
        '
        Me.rbtNal.AutoSize = True
        Me.rbtNal.Checked = True
        Me.rbtNal.Location = New System.Drawing.Point(166, 125)
        Me.rbtNal.Name = "rbtNal"
        Me.rbtNal.Size = New System.Drawing.Size(82, 17)
        Me.rbtNal.TabIndex = 4
        Me.rbtNal.TabStop = True
        Me.rbtNal.Text = "Наличными"
        Me.rbtNal.UseVisualStyleBackColor = True
        '
        'rbtCredit
        '
        Me.rbtCredit.AutoSize = True
        Me.rbtCredit.Location = New System.Drawing.Point(166, 146)
        Me.rbtCredit.Name = "rbtCredit"
        Me.rbtCredit.Size = New System.Drawing.Size(153, 17)
        Me.rbtCredit.TabIndex = 5
        Me.rbtCredit.Text = "Дополнительный кредит"
        Me.rbtCredit.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(118, 179)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(42, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Сумма:"
        '
        'lblMaxBalanced
        '
        Me.lblMaxBalanced.AutoSize = True
        Me.lblMaxBalanced.Location = New System.Drawing.Point(321, 148)
        Me.lblMaxBalanced.Name = "lblMaxBalanced"
        Me.lblMaxBalanced.Size = New System.Drawing.Size(24, 13)
        Me.lblMaxBalanced.TabIndex = 10
        Me.lblMaxBalanced.Text = "н/д"
        '
        'pnlPrimary
        '
        Me.pnlPrimary.Controls.Add(Me.lblMaxBalanced)
        Me.pnlPrimary.Controls.Add(Me.rbtCredit)
        Me.pnlPrimary.Controls.Add(Me.rbtNal)
        Me.pnlPrimary.Controls.Add(Me.calBirth)
        Me.pnlPrimary.Controls.Add(Me.lnkCreditProgram)
        Me.pnlPrimary.Controls.Add(Me.txtKD)
        Me.pnlPrimary.Controls.Add(Me.numOverPay)
        Me.pnlPrimary.Controls.Add(Me.numLen)
        Me.pnlPrimary.Controls.Add(Me.numPV)
        Me.pnlPrimary.Controls.Add(Me.Label10)
        Me.pnlPrimary.Controls.Add(Me.Label5)
        Me.pnlPrimary.Controls.Add(Me.Label4)
        Me.pnlPrimary.Controls.Add(Me.txtClient)
        Me.pnlPrimary.Controls.Add(Me.Label3)
        Me.pnlPrimary.Controls.Add(Me.Label9)
        Me.pnlPrimary.Controls.Add(Me.Label8)
        Me.pnlPrimary.Controls.Add(Me.Label7)
        Me.pnlPrimary.Controls.Add(Me.Label12)
        Me.pnlPrimary.Controls.Add(Me.Label2)
        Me.pnlPrimary.Controls.Add(Me.Label6)
        Me.pnlPrimary.Controls.Add(Me.Label11)
        Me.pnlPrimary.Controls.Add(Me.Label1)
        Me.pnlPrimary.Location = New System.Drawing.Point(4, 2)
        Me.pnlPrimary.Name = "pnlPrimary"
        Me.pnlPrimary.Size = New System.Drawing.Size(523, 348)
        Me.pnlPrimary.TabIndex = 11
        '
        'btnPrintKKM
        '
        Me.btnPrintKKM.Location = New System.Drawing.Point(12, 357)
        Me.btnPrintKKM.Name = "btnPrintKKM"
        Me.btnPrintKKM.Size = New System.Drawing.Size(126, 23)
        Me.btnPrintKKM.TabIndex = 12
        Me.btnPrintKKM.Text = "Фискализация ПВ"
        Me.btnPrintKKM.UseVisualStyleBackColor = True
        '
        'frmCreditSetInfo
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(525, 392)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnPrintKKM)
        Me.Controls.Add(Me.pnlPrimary)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCreditSetInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Информация о кредите"
        CType(Me.numPV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOverPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errorprov, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPrimary.ResumeLayout(False)
        Me.pnlPrimary.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents txtClient As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents numPV As NumericUpDown
    Friend WithEvents Label3 As Label
    Friend WithEvents numLen As NumericUpDown
    Friend WithEvents Label4 As Label
    Friend WithEvents numOverPay As NumericUpDown
    Friend WithEvents Label5 As Label
    Friend WithEvents txtKD As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents lnkCreditProgram As LinkLabel
    Friend WithEvents errorprov As ErrorProvider
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents calBirth As DateTimePicker
    Friend WithEvents Label11 As Label
    Friend WithEvents rbtCredit As RadioButton
    Friend WithEvents rbtNal As RadioButton
    Friend WithEvents Label12 As Label
    Friend WithEvents lblMaxBalanced As Label
    Friend WithEvents pnlPrimary As Panel
    Friend WithEvents btnPrintKKM As Button
End Class
