<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreditProgram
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.calBegin = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.calTill = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numComission = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.numMinPV = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.numMaxSumm = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.errprorv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbScope = New System.Windows.Forms.ComboBox()
        Me.lnkBonusContract = New System.Windows.Forms.LinkLabel()
        Me.numBonusValue = New System.Windows.Forms.NumericUpDown()
        Me.cmbBomusMode = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        CType(Me.numComission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMinPV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMaxSumm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errprorv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBonusValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(142, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Наименование программы:"
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.Location = New System.Drawing.Point(165, 17)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(395, 21)
        Me.txtTitle.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(488, 316)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "ОК"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(407, 316)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Отмена"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(60, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Начало действия:"
        '
        'calBegin
        '
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBegin.Location = New System.Drawing.Point(165, 55)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.Size = New System.Drawing.Size(113, 21)
        Me.calBegin.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(72, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Срок действия:"
        '
        'calTill
        '
        Me.calTill.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calTill.Location = New System.Drawing.Point(165, 82)
        Me.calTill.Name = "calTill"
        Me.calTill.ShowCheckBox = True
        Me.calTill.Size = New System.Drawing.Size(113, 21)
        Me.calTill.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(101, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Комиссия:"
        '
        'numComission
        '
        Me.numComission.DecimalPlaces = 2
        Me.numComission.Location = New System.Drawing.Point(165, 130)
        Me.numComission.Name = "numComission"
        Me.numComission.Size = New System.Drawing.Size(78, 21)
        Me.numComission.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(59, 159)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Минимальный п/в:"
        '
        'numMinPV
        '
        Me.numMinPV.DecimalPlaces = 2
        Me.numMinPV.Location = New System.Drawing.Point(165, 157)
        Me.numMinPV.Name = "numMinPV"
        Me.numMinPV.Size = New System.Drawing.Size(78, 21)
        Me.numMinPV.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(43, 186)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Максимальная сумма:"
        '
        'numMaxSumm
        '
        Me.numMaxSumm.DecimalPlaces = 2
        Me.numMaxSumm.Location = New System.Drawing.Point(165, 184)
        Me.numMaxSumm.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numMaxSumm.Name = "numMaxSumm"
        Me.numMaxSumm.Size = New System.Drawing.Size(113, 21)
        Me.numMaxSumm.TabIndex = 4
        Me.numMaxSumm.ThousandsSeparator = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(249, 132)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(18, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "%"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(249, 159)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "%"
        '
        'errprorv
        '
        Me.errprorv.ContainerControl = Me
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(82, 275)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Доступность:"
        '
        'cmbScope
        '
        Me.cmbScope.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbScope.FormattingEnabled = True
        Me.cmbScope.Items.AddRange(New Object() {"Доступна всем"})
        Me.cmbScope.Location = New System.Drawing.Point(165, 272)
        Me.cmbScope.Name = "cmbScope"
        Me.cmbScope.Size = New System.Drawing.Size(225, 21)
        Me.cmbScope.TabIndex = 6
        '
        'lnkBonusContract
        '
        Me.lnkBonusContract.AutoEllipsis = True
        Me.lnkBonusContract.Location = New System.Drawing.Point(162, 239)
        Me.lnkBonusContract.Name = "lnkBonusContract"
        Me.lnkBonusContract.Size = New System.Drawing.Size(415, 13)
        Me.lnkBonusContract.TabIndex = 31
        Me.lnkBonusContract.TabStop = True
        Me.lnkBonusContract.Text = "не указан"
        '
        'numBonusValue
        '
        Me.numBonusValue.DecimalPlaces = 2
        Me.numBonusValue.Location = New System.Drawing.Point(298, 215)
        Me.numBonusValue.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numBonusValue.Name = "numBonusValue"
        Me.numBonusValue.Size = New System.Drawing.Size(92, 21)
        Me.numBonusValue.TabIndex = 30
        Me.numBonusValue.ThousandsSeparator = True
        '
        'cmbBomusMode
        '
        Me.cmbBomusMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBomusMode.FormattingEnabled = True
        Me.cmbBomusMode.Items.AddRange(New Object() {"Нет", "Фиксированный", "Процент"})
        Me.cmbBomusMode.Location = New System.Drawing.Point(165, 215)
        Me.cmbBomusMode.Name = "cmbBomusMode"
        Me.cmbBomusMode.Size = New System.Drawing.Size(121, 21)
        Me.cmbBomusMode.TabIndex = 29
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(66, 218)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 13)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Вознаграждение:"
        '
        'frmCreditProgram
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(575, 351)
        Me.ControlBox = False
        Me.Controls.Add(Me.lnkBonusContract)
        Me.Controls.Add(Me.numBonusValue)
        Me.Controls.Add(Me.cmbBomusMode)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbScope)
        Me.Controls.Add(Me.numMaxSumm)
        Me.Controls.Add(Me.numMinPV)
        Me.Controls.Add(Me.numComission)
        Me.Controls.Add(Me.calTill)
        Me.Controls.Add(Me.calBegin)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCreditProgram"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Кредитная программа"
        CType(Me.numComission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMinPV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMaxSumm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errprorv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBonusValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents calBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents calTill As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numComission As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numMinPV As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents numMaxSumm As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents errprorv As System.Windows.Forms.ErrorProvider
    Friend WithEvents cmbScope As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lnkBonusContract As System.Windows.Forms.LinkLabel
    Friend WithEvents numBonusValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbBomusMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
