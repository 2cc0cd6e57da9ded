<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentTypeAutoSaleUtiliz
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
        Me.txtAct = New System.Windows.Forms.TextBox()
        Me.calAct = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numYear = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtVIN = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtEngine = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbTransmission = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbRama = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCuzov = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtColor = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPTSSer = New System.Windows.Forms.TextBox()
        Me.txtPTSNum = New System.Windows.Forms.TextBox()
        Me.calPTSDate = New System.Windows.Forms.DateTimePicker()
        Me.txtPTSGet = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.errprov = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtModel = New System.Windows.Forms.TextBox()
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errprov, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Акт об утилизации:"
        '
        'txtAct
        '
        Me.txtAct.Location = New System.Drawing.Point(141, 18)
        Me.txtAct.MaxLength = 10
        Me.txtAct.Name = "txtAct"
        Me.txtAct.Size = New System.Drawing.Size(100, 21)
        Me.txtAct.TabIndex = 0
        '
        'calAct
        '
        Me.calAct.Location = New System.Drawing.Point(272, 18)
        Me.calAct.Name = "calAct"
        Me.calAct.Size = New System.Drawing.Size(140, 21)
        Me.calAct.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(247, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "от"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(59, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Год выпуска:"
        '
        'numYear
        '
        Me.numYear.Location = New System.Drawing.Point(141, 77)
        Me.numYear.Maximum = New Decimal(New Integer() {2099, 0, 0, 0})
        Me.numYear.Minimum = New Decimal(New Integer() {1930, 0, 0, 0})
        Me.numYear.Name = "numYear"
        Me.numYear.Size = New System.Drawing.Size(100, 21)
        Me.numYear.TabIndex = 3
        Me.numYear.Value = New Decimal(New Integer() {1930, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(107, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "VIN:"
        '
        'txtVIN
        '
        Me.txtVIN.Location = New System.Drawing.Point(141, 117)
        Me.txtVIN.MaxLength = 17
        Me.txtVIN.Name = "txtVIN"
        Me.txtVIN.Size = New System.Drawing.Size(176, 21)
        Me.txtVIN.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(36, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Номер двигателя:"
        '
        'txtEngine
        '
        Me.txtEngine.Location = New System.Drawing.Point(141, 143)
        Me.txtEngine.MaxLength = 10
        Me.txtEngine.Name = "txtEngine"
        Me.txtEngine.Size = New System.Drawing.Size(100, 21)
        Me.txtEngine.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(61, 173)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Трансмиссия:"
        '
        'cmbTransmission
        '
        Me.cmbTransmission.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTransmission.FormattingEnabled = True
        Me.cmbTransmission.Items.AddRange(New Object() {"Механическая", "Автоматическая", "Вариатор"})
        Me.cmbTransmission.Location = New System.Drawing.Point(141, 170)
        Me.cmbTransmission.Name = "cmbTransmission"
        Me.cmbTransmission.Size = New System.Drawing.Size(176, 21)
        Me.cmbTransmission.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(90, 200)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Тип ТС:"
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Items.AddRange(New Object() {"Легковой", "Грузовой"})
        Me.cmbType.Location = New System.Drawing.Point(141, 197)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(176, 21)
        Me.cmbType.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(43, 227)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "№ шасси (рама):"
        '
        'cmbRama
        '
        Me.cmbRama.FormattingEnabled = True
        Me.cmbRama.Items.AddRange(New Object() {"Отсутствует"})
        Me.cmbRama.Location = New System.Drawing.Point(141, 224)
        Me.cmbRama.MaxLength = 17
        Me.cmbRama.Name = "cmbRama"
        Me.cmbRama.Size = New System.Drawing.Size(176, 21)
        Me.cmbRama.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(73, 254)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "№ кузова:"
        '
        'txtCuzov
        '
        Me.txtCuzov.Location = New System.Drawing.Point(141, 251)
        Me.txtCuzov.MaxLength = 17
        Me.txtCuzov.Name = "txtCuzov"
        Me.txtCuzov.Size = New System.Drawing.Size(176, 21)
        Me.txtCuzov.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(61, 281)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Цвет кузова:"
        '
        'txtColor
        '
        Me.txtColor.Location = New System.Drawing.Point(141, 278)
        Me.txtColor.MaxLength = 200
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(271, 21)
        Me.txtColor.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(104, 321)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "ПТС:"
        '
        'txtPTSSer
        '
        Me.txtPTSSer.Location = New System.Drawing.Point(141, 318)
        Me.txtPTSSer.MaxLength = 4
        Me.txtPTSSer.Name = "txtPTSSer"
        Me.txtPTSSer.Size = New System.Drawing.Size(40, 21)
        Me.txtPTSSer.TabIndex = 11
        '
        'txtPTSNum
        '
        Me.txtPTSNum.Location = New System.Drawing.Point(187, 318)
        Me.txtPTSNum.MaxLength = 6
        Me.txtPTSNum.Name = "txtPTSNum"
        Me.txtPTSNum.Size = New System.Drawing.Size(79, 21)
        Me.txtPTSNum.TabIndex = 12
        '
        'calPTSDate
        '
        Me.calPTSDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calPTSDate.Location = New System.Drawing.Point(272, 318)
        Me.calPTSDate.Name = "calPTSDate"
        Me.calPTSDate.Size = New System.Drawing.Size(95, 21)
        Me.calPTSDate.TabIndex = 13
        '
        'txtPTSGet
        '
        Me.txtPTSGet.Location = New System.Drawing.Point(141, 345)
        Me.txtPTSGet.MaxLength = 200
        Me.txtPTSGet.Name = "txtPTSGet"
        Me.txtPTSGet.Size = New System.Drawing.Size(271, 21)
        Me.txtPTSGet.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(93, 348)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "выдан:"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(363, 399)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 15
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(282, 399)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'errprov
        '
        Me.errprov.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errprov.ContainerControl = Me
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(50, 53)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(87, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Марка, модель:"
        '
        'txtModel
        '
        Me.txtModel.Location = New System.Drawing.Point(141, 50)
        Me.txtModel.MaxLength = 200
        Me.txtModel.Name = "txtModel"
        Me.txtModel.Size = New System.Drawing.Size(271, 21)
        Me.txtModel.TabIndex = 2
        '
        'frmDocumentTypeAutoSaleUtiliz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(450, 434)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.calPTSDate)
        Me.Controls.Add(Me.cmbRama)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.cmbTransmission)
        Me.Controls.Add(Me.txtEngine)
        Me.Controls.Add(Me.txtModel)
        Me.Controls.Add(Me.txtPTSGet)
        Me.Controls.Add(Me.txtPTSNum)
        Me.Controls.Add(Me.txtPTSSer)
        Me.Controls.Add(Me.txtColor)
        Me.Controls.Add(Me.txtCuzov)
        Me.Controls.Add(Me.txtVIN)
        Me.Controls.Add(Me.numYear)
        Me.Controls.Add(Me.calAct)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtAct)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmDocumentTypeAutoSaleUtiliz"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Договор купли-продажи автомобиля с утилизацией"
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errprov, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAct As System.Windows.Forms.TextBox
    Friend WithEvents calAct As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtVIN As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtEngine As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbTransmission As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbRama As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCuzov As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtColor As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPTSSer As System.Windows.Forms.TextBox
    Friend WithEvents txtPTSNum As System.Windows.Forms.TextBox
    Friend WithEvents calPTSDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtPTSGet As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents errprov As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtModel As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
