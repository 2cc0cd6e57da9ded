<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAutoAction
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
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lnkMarkModel = New System.Windows.Forms.LinkLabel
        Me.chkYear = New System.Windows.Forms.CheckBox
        Me.numYear = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbDiscMode = New System.Windows.Forms.ComboBox
        Me.numDiscValue = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbRetMode = New System.Windows.Forms.ComboBox
        Me.numRetSum = New System.Windows.Forms.NumericUpDown
        Me.lnkContract = New System.Windows.Forms.LinkLabel
        Me.Label5 = New System.Windows.Forms.Label
        Me.calBegin = New System.Windows.Forms.DateTimePicker
        Me.calEnd = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDiscValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRetSum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(482, 252)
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
        Me.btnCancel.Location = New System.Drawing.Point(401, 252)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Наименование:"
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.Location = New System.Drawing.Point(119, 21)
        Me.txtTitle.MaxLength = 100
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(441, 21)
        Me.txtTitle.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(65, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Модель:"
        '
        'lnkMarkModel
        '
        Me.lnkMarkModel.AutoSize = True
        Me.lnkMarkModel.Location = New System.Drawing.Point(116, 59)
        Me.lnkMarkModel.Name = "lnkMarkModel"
        Me.lnkMarkModel.Size = New System.Drawing.Size(24, 13)
        Me.lnkMarkModel.TabIndex = 4
        Me.lnkMarkModel.TabStop = True
        Me.lnkMarkModel.Text = "все"
        '
        'chkYear
        '
        Me.chkYear.AutoSize = True
        Me.chkYear.Location = New System.Drawing.Point(22, 92)
        Me.chkYear.Name = "chkYear"
        Me.chkYear.Size = New System.Drawing.Size(95, 17)
        Me.chkYear.TabIndex = 5
        Me.chkYear.Text = "Год выпуска:"
        Me.chkYear.UseVisualStyleBackColor = True
        '
        'numYear
        '
        Me.numYear.Enabled = False
        Me.numYear.Location = New System.Drawing.Point(119, 90)
        Me.numYear.Maximum = New Decimal(New Integer() {2070, 0, 0, 0})
        Me.numYear.Minimum = New Decimal(New Integer() {2012, 0, 0, 0})
        Me.numYear.Name = "numYear"
        Me.numYear.Size = New System.Drawing.Size(120, 21)
        Me.numYear.TabIndex = 6
        Me.numYear.Value = New Decimal(New Integer() {2012, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(72, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Режим:"
        '
        'cmbDiscMode
        '
        Me.cmbDiscMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiscMode.FormattingEnabled = True
        Me.cmbDiscMode.Items.AddRange(New Object() {"Фиксированный", "Процент", "Вручную"})
        Me.cmbDiscMode.Location = New System.Drawing.Point(119, 121)
        Me.cmbDiscMode.Name = "cmbDiscMode"
        Me.cmbDiscMode.Size = New System.Drawing.Size(121, 21)
        Me.cmbDiscMode.TabIndex = 7
        '
        'numDiscValue
        '
        Me.numDiscValue.DecimalPlaces = 2
        Me.numDiscValue.Location = New System.Drawing.Point(246, 121)
        Me.numDiscValue.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numDiscValue.Name = "numDiscValue"
        Me.numDiscValue.Size = New System.Drawing.Size(120, 21)
        Me.numDiscValue.TabIndex = 8
        Me.numDiscValue.ThousandsSeparator = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(42, 153)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Возмещение:"
        '
        'cmbRetMode
        '
        Me.cmbRetMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRetMode.FormattingEnabled = True
        Me.cmbRetMode.Items.AddRange(New Object() {"Нет", "Фиксированное", "Процент", "Вручную", "Сумма скидки"})
        Me.cmbRetMode.Location = New System.Drawing.Point(119, 150)
        Me.cmbRetMode.Name = "cmbRetMode"
        Me.cmbRetMode.Size = New System.Drawing.Size(121, 21)
        Me.cmbRetMode.TabIndex = 7
        '
        'numRetSum
        '
        Me.numRetSum.DecimalPlaces = 2
        Me.numRetSum.Enabled = False
        Me.numRetSum.Location = New System.Drawing.Point(246, 150)
        Me.numRetSum.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numRetSum.Name = "numRetSum"
        Me.numRetSum.Size = New System.Drawing.Size(120, 21)
        Me.numRetSum.TabIndex = 8
        Me.numRetSum.ThousandsSeparator = True
        '
        'lnkContract
        '
        Me.lnkContract.AutoSize = True
        Me.lnkContract.Enabled = False
        Me.lnkContract.Location = New System.Drawing.Point(372, 153)
        Me.lnkContract.Name = "lnkContract"
        Me.lnkContract.Size = New System.Drawing.Size(56, 13)
        Me.lnkContract.TabIndex = 9
        Me.lnkContract.TabStop = True
        Me.lnkContract.Text = "LinkLabel1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(49, 209)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Действует:"
        '
        'calBegin
        '
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBegin.Location = New System.Drawing.Point(119, 205)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.Size = New System.Drawing.Size(100, 21)
        Me.calBegin.TabIndex = 10
        '
        'calEnd
        '
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(234, 205)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.Size = New System.Drawing.Size(100, 21)
        Me.calEnd.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(222, 209)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "-"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(12, 257)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(50, 13)
        Me.LinkLabel1.TabIndex = 11
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Справка"
        '
        'frmAutoAction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(569, 287)
        Me.ControlBox = False
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.calEnd)
        Me.Controls.Add(Me.calBegin)
        Me.Controls.Add(Me.lnkContract)
        Me.Controls.Add(Me.numRetSum)
        Me.Controls.Add(Me.numDiscValue)
        Me.Controls.Add(Me.cmbRetMode)
        Me.Controls.Add(Me.cmbDiscMode)
        Me.Controls.Add(Me.numYear)
        Me.Controls.Add(Me.chkYear)
        Me.Controls.Add(Me.lnkMarkModel)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAutoAction"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Акция автосалона"
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDiscValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRetSum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lnkMarkModel As System.Windows.Forms.LinkLabel
    Friend WithEvents chkYear As System.Windows.Forms.CheckBox
    Friend WithEvents numYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbDiscMode As System.Windows.Forms.ComboBox
    Friend WithEvents numDiscValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbRetMode As System.Windows.Forms.ComboBox
    Friend WithEvents numRetSum As System.Windows.Forms.NumericUpDown
    Friend WithEvents lnkContract As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents calBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel

End Class
