<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGoodAutomobile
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
        Me.components = New System.ComponentModel.Container
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtVIN = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtEngine = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.numYear = New System.Windows.Forms.NumericUpDown
        Me.cmbColor = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lnkIncoice = New System.Windows.Forms.LinkLabel
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.calPTS = New System.Windows.Forms.DateTimePicker
        Me.Label12 = New System.Windows.Forms.Label
        Me.lnkSale = New System.Windows.Forms.LinkLabel
        Me.errProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.chkTestDrive = New System.Windows.Forms.CheckBox
        Me.chkLock = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.numPrice = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.numSalePrice = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbComplect = New System.Windows.Forms.ComboBox
        Me.txtPTS = New System.Windows.Forms.TextBox
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSalePrice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(395, 417)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(314, 417)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(112, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "VIN:"
        '
        'txtVIN
        '
        Me.txtVIN.Location = New System.Drawing.Point(146, 33)
        Me.txtVIN.MaxLength = 17
        Me.txtVIN.Name = "txtVIN"
        Me.txtVIN.Size = New System.Drawing.Size(160, 21)
        Me.txtVIN.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(74, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Двигатель:"
        '
        'txtEngine
        '
        Me.txtEngine.Location = New System.Drawing.Point(146, 115)
        Me.txtEngine.MaxLength = 15
        Me.txtEngine.Name = "txtEngine"
        Me.txtEngine.Size = New System.Drawing.Size(126, 21)
        Me.txtEngine.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(110, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Год:"
        '
        'numYear
        '
        Me.numYear.Location = New System.Drawing.Point(146, 88)
        Me.numYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.numYear.Minimum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numYear.Name = "numYear"
        Me.numYear.Size = New System.Drawing.Size(73, 21)
        Me.numYear.TabIndex = 4
        Me.numYear.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'cmbColor
        '
        Me.cmbColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColor.FormattingEnabled = True
        Me.cmbColor.Location = New System.Drawing.Point(146, 142)
        Me.cmbColor.Name = "cmbColor"
        Me.cmbColor.Size = New System.Drawing.Size(319, 21)
        Me.cmbColor.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(103, 145)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Цвет:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 283)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(121, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Приходный документ:"
        '
        'lnkIncoice
        '
        Me.lnkIncoice.AutoSize = True
        Me.lnkIncoice.Location = New System.Drawing.Point(143, 283)
        Me.lnkIncoice.Name = "lnkIncoice"
        Me.lnkIncoice.Size = New System.Drawing.Size(89, 13)
        Me.lnkIncoice.TabIndex = 6
        Me.lnkIncoice.TabStop = True
        Me.lnkIncoice.Text = "не оприходован"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(109, 172)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Код:"
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(146, 169)
        Me.txtCode.MaxLength = 15
        Me.txtCode.Name = "txtCode"
        Me.txtCode.ReadOnly = True
        Me.txtCode.Size = New System.Drawing.Size(126, 21)
        Me.txtCode.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(91, 348)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Продан:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(109, 200)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "ПТС:"
        '
        'calPTS
        '
        Me.calPTS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.calPTS.Enabled = False
        Me.calPTS.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calPTS.Location = New System.Drawing.Point(303, 197)
        Me.calPTS.Name = "calPTS"
        Me.calPTS.Size = New System.Drawing.Size(100, 21)
        Me.calPTS.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(278, 200)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(19, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "от"
        '
        'lnkSale
        '
        Me.lnkSale.AutoSize = True
        Me.lnkSale.Location = New System.Drawing.Point(143, 348)
        Me.lnkSale.Name = "lnkSale"
        Me.lnkSale.Size = New System.Drawing.Size(59, 13)
        Me.lnkSale.TabIndex = 6
        Me.lnkSale.TabStop = True
        Me.lnkSale.Text = "не продан"
        '
        'errProv
        '
        Me.errProv.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errProv.ContainerControl = Me
        '
        'chkTestDrive
        '
        Me.chkTestDrive.AutoSize = True
        Me.chkTestDrive.Location = New System.Drawing.Point(146, 228)
        Me.chkTestDrive.Name = "chkTestDrive"
        Me.chkTestDrive.Size = New System.Drawing.Size(142, 17)
        Me.chkTestDrive.TabIndex = 10
        Me.chkTestDrive.Text = "Разрешить тест-драйв"
        Me.chkTestDrive.UseVisualStyleBackColor = True
        '
        'chkLock
        '
        Me.chkLock.AutoSize = True
        Me.chkLock.Location = New System.Drawing.Point(146, 251)
        Me.chkLock.Name = "chkLock"
        Me.chkLock.Size = New System.Drawing.Size(124, 17)
        Me.chkLock.TabIndex = 11
        Me.chkLock.Text = "Запрет реализации"
        Me.chkLock.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(68, 307)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Закупочная:"
        '
        'numPrice
        '
        Me.numPrice.DecimalPlaces = 2
        Me.numPrice.Location = New System.Drawing.Point(145, 305)
        Me.numPrice.Maximum = New Decimal(New Integer() {1215752192, 23, 0, 0})
        Me.numPrice.Name = "numPrice"
        Me.numPrice.Size = New System.Drawing.Size(120, 21)
        Me.numPrice.TabIndex = 12
        Me.numPrice.ThousandsSeparator = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(55, 373)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Цена продажи:"
        '
        'numSalePrice
        '
        Me.numSalePrice.DecimalPlaces = 2
        Me.numSalePrice.Enabled = False
        Me.numSalePrice.Location = New System.Drawing.Point(145, 370)
        Me.numSalePrice.Maximum = New Decimal(New Integer() {1215752192, 23, 0, 0})
        Me.numSalePrice.Name = "numSalePrice"
        Me.numSalePrice.Size = New System.Drawing.Size(120, 21)
        Me.numSalePrice.TabIndex = 12
        Me.numSalePrice.ThousandsSeparator = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(55, 63)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(84, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Комплектация:"
        '
        'cmbComplect
        '
        Me.cmbComplect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComplect.FormattingEnabled = True
        Me.cmbComplect.Location = New System.Drawing.Point(146, 60)
        Me.cmbComplect.Name = "cmbComplect"
        Me.cmbComplect.Size = New System.Drawing.Size(319, 21)
        Me.cmbComplect.TabIndex = 13
        '
        'txtPTS
        '
        Me.txtPTS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPTS.Location = New System.Drawing.Point(145, 197)
        Me.txtPTS.MaxLength = 20
        Me.txtPTS.Name = "txtPTS"
        Me.txtPTS.Size = New System.Drawing.Size(127, 21)
        Me.txtPTS.TabIndex = 14
        '
        'frmGoodAutomobile
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(482, 452)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtPTS)
        Me.Controls.Add(Me.cmbComplect)
        Me.Controls.Add(Me.numSalePrice)
        Me.Controls.Add(Me.numPrice)
        Me.Controls.Add(Me.chkLock)
        Me.Controls.Add(Me.chkTestDrive)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.calPTS)
        Me.Controls.Add(Me.lnkSale)
        Me.Controls.Add(Me.lnkIncoice)
        Me.Controls.Add(Me.cmbColor)
        Me.Controls.Add(Me.numYear)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.txtEngine)
        Me.Controls.Add(Me.txtVIN)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGoodAutomobile"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Автомобиль"
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSalePrice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtVIN As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEngine As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbColor As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lnkIncoice As System.Windows.Forms.LinkLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents calPTS As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lnkSale As System.Windows.Forms.LinkLabel
    Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents chkTestDrive As System.Windows.Forms.CheckBox
    Friend WithEvents chkLock As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numPrice As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSalePrice As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbComplect As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPTS As System.Windows.Forms.TextBox
End Class
