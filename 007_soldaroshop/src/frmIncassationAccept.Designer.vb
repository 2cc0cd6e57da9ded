<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIncassationAccept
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
        Me.lblDiff = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblPack = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblItog = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.lbl5 = New System.Windows.Forms.Label()
        Me.lbl10 = New System.Windows.Forms.Label()
        Me.lbl50 = New System.Windows.Forms.Label()
        Me.lbl100 = New System.Windows.Forms.Label()
        Me.lbl200 = New System.Windows.Forms.Label()
        Me.lbl500 = New System.Windows.Forms.Label()
        Me.lbl2000 = New System.Windows.Forms.Label()
        Me.lbl1000 = New System.Windows.Forms.Label()
        Me.lbl5000 = New System.Windows.Forms.Label()
        Me.num1 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.num5 = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.num10 = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.num50 = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.num100 = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.num200 = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.num500 = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.num2000 = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.num1000 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.num5000 = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblManager = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblSafe = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.num1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num200, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num500, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num2000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num1000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num5000, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(351, 337)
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
        Me.btnCancel.Location = New System.Drawing.Point(270, 337)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblDiff
        '
        Me.lblDiff.AutoSize = True
        Me.lblDiff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblDiff.Location = New System.Drawing.Point(225, 317)
        Me.lblDiff.Name = "lblDiff"
        Me.lblDiff.Size = New System.Drawing.Size(31, 13)
        Me.lblDiff.TabIndex = 23
        Me.lblDiff.Text = "0,00"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(149, 317)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Отклонение:"
        '
        'lblPack
        '
        Me.lblPack.AutoSize = True
        Me.lblPack.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblPack.Location = New System.Drawing.Point(225, 295)
        Me.lblPack.Name = "lblPack"
        Me.lblPack.Size = New System.Drawing.Size(31, 13)
        Me.lblPack.TabIndex = 24
        Me.lblPack.Text = "0,00"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(142, 295)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Сумма пакета:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblItog)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.lbl1)
        Me.GroupBox1.Controls.Add(Me.lbl5)
        Me.GroupBox1.Controls.Add(Me.lbl10)
        Me.GroupBox1.Controls.Add(Me.lbl50)
        Me.GroupBox1.Controls.Add(Me.lbl100)
        Me.GroupBox1.Controls.Add(Me.lbl200)
        Me.GroupBox1.Controls.Add(Me.lbl500)
        Me.GroupBox1.Controls.Add(Me.lbl2000)
        Me.GroupBox1.Controls.Add(Me.lbl1000)
        Me.GroupBox1.Controls.Add(Me.lbl5000)
        Me.GroupBox1.Controls.Add(Me.num1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.num5)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.num10)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.num50)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.num100)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.num200)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.num500)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.num2000)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.num1000)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.num5000)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 106)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(414, 186)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Количество купюр и монет"
        '
        'lblItog
        '
        Me.lblItog.AutoSize = True
        Me.lblItog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblItog.Location = New System.Drawing.Point(214, 159)
        Me.lblItog.Name = "lblItog"
        Me.lblItog.Size = New System.Drawing.Size(31, 13)
        Me.lblItog.TabIndex = 18
        Me.lblItog.Text = "0,00"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(170, 159)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Итого:"
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Location = New System.Drawing.Point(250, 130)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(29, 13)
        Me.lbl1.TabIndex = 17
        Me.lbl1.Text = "0,00"
        '
        'lbl5
        '
        Me.lbl5.AutoSize = True
        Me.lbl5.Location = New System.Drawing.Point(250, 103)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(29, 13)
        Me.lbl5.TabIndex = 17
        Me.lbl5.Text = "0,00"
        '
        'lbl10
        '
        Me.lbl10.AutoSize = True
        Me.lbl10.Location = New System.Drawing.Point(251, 76)
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Size = New System.Drawing.Size(29, 13)
        Me.lbl10.TabIndex = 17
        Me.lbl10.Text = "0,00"
        '
        'lbl50
        '
        Me.lbl50.AutoSize = True
        Me.lbl50.Location = New System.Drawing.Point(251, 49)
        Me.lbl50.Name = "lbl50"
        Me.lbl50.Size = New System.Drawing.Size(29, 13)
        Me.lbl50.TabIndex = 17
        Me.lbl50.Text = "0,00"
        '
        'lbl100
        '
        Me.lbl100.AutoSize = True
        Me.lbl100.Location = New System.Drawing.Point(251, 22)
        Me.lbl100.Name = "lbl100"
        Me.lbl100.Size = New System.Drawing.Size(29, 13)
        Me.lbl100.TabIndex = 17
        Me.lbl100.Text = "0,00"
        '
        'lbl200
        '
        Me.lbl200.AutoSize = True
        Me.lbl200.Location = New System.Drawing.Point(102, 130)
        Me.lbl200.Name = "lbl200"
        Me.lbl200.Size = New System.Drawing.Size(29, 13)
        Me.lbl200.TabIndex = 17
        Me.lbl200.Text = "0,00"
        '
        'lbl500
        '
        Me.lbl500.AutoSize = True
        Me.lbl500.Location = New System.Drawing.Point(102, 105)
        Me.lbl500.Name = "lbl500"
        Me.lbl500.Size = New System.Drawing.Size(29, 13)
        Me.lbl500.TabIndex = 17
        Me.lbl500.Text = "0,00"
        '
        'lbl2000
        '
        Me.lbl2000.AutoSize = True
        Me.lbl2000.Location = New System.Drawing.Point(102, 49)
        Me.lbl2000.Name = "lbl2000"
        Me.lbl2000.Size = New System.Drawing.Size(29, 13)
        Me.lbl2000.TabIndex = 17
        Me.lbl2000.Text = "0,00"
        '
        'lbl1000
        '
        Me.lbl1000.AutoSize = True
        Me.lbl1000.Location = New System.Drawing.Point(102, 78)
        Me.lbl1000.Name = "lbl1000"
        Me.lbl1000.Size = New System.Drawing.Size(29, 13)
        Me.lbl1000.TabIndex = 17
        Me.lbl1000.Text = "0,00"
        '
        'lbl5000
        '
        Me.lbl5000.AutoSize = True
        Me.lbl5000.Location = New System.Drawing.Point(102, 22)
        Me.lbl5000.Name = "lbl5000"
        Me.lbl5000.Size = New System.Drawing.Size(29, 13)
        Me.lbl5000.TabIndex = 17
        Me.lbl5000.Text = "0,00"
        '
        'num1
        '
        Me.num1.Location = New System.Drawing.Point(200, 128)
        Me.num1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num1.Name = "num1"
        Me.num1.Size = New System.Drawing.Size(45, 21)
        Me.num1.TabIndex = 6
        Me.num1.ThousandsSeparator = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(181, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "1"
        '
        'num5
        '
        Me.num5.Location = New System.Drawing.Point(200, 101)
        Me.num5.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num5.Name = "num5"
        Me.num5.Size = New System.Drawing.Size(45, 21)
        Me.num5.TabIndex = 6
        Me.num5.ThousandsSeparator = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(181, 103)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "5"
        '
        'num10
        '
        Me.num10.Location = New System.Drawing.Point(200, 74)
        Me.num10.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num10.Name = "num10"
        Me.num10.Size = New System.Drawing.Size(45, 21)
        Me.num10.TabIndex = 5
        Me.num10.ThousandsSeparator = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(175, 76)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "10"
        '
        'num50
        '
        Me.num50.Location = New System.Drawing.Point(200, 47)
        Me.num50.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num50.Name = "num50"
        Me.num50.Size = New System.Drawing.Size(45, 21)
        Me.num50.TabIndex = 4
        Me.num50.ThousandsSeparator = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(175, 49)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "50"
        '
        'num100
        '
        Me.num100.Location = New System.Drawing.Point(200, 20)
        Me.num100.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num100.Name = "num100"
        Me.num100.Size = New System.Drawing.Size(45, 21)
        Me.num100.TabIndex = 3
        Me.num100.ThousandsSeparator = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(170, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(25, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "100"
        '
        'num200
        '
        Me.num200.Location = New System.Drawing.Point(51, 128)
        Me.num200.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num200.Name = "num200"
        Me.num200.Size = New System.Drawing.Size(45, 21)
        Me.num200.TabIndex = 2
        Me.num200.ThousandsSeparator = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(21, 130)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(25, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "200"
        '
        'num500
        '
        Me.num500.Location = New System.Drawing.Point(51, 103)
        Me.num500.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num500.Name = "num500"
        Me.num500.Size = New System.Drawing.Size(45, 21)
        Me.num500.TabIndex = 2
        Me.num500.ThousandsSeparator = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 105)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "500"
        '
        'num2000
        '
        Me.num2000.Location = New System.Drawing.Point(51, 47)
        Me.num2000.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num2000.Name = "num2000"
        Me.num2000.Size = New System.Drawing.Size(45, 21)
        Me.num2000.TabIndex = 1
        Me.num2000.ThousandsSeparator = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(15, 49)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "2000"
        '
        'num1000
        '
        Me.num1000.Location = New System.Drawing.Point(51, 76)
        Me.num1000.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num1000.Name = "num1000"
        Me.num1000.Size = New System.Drawing.Size(45, 21)
        Me.num1000.TabIndex = 1
        Me.num1000.ThousandsSeparator = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 78)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "1000"
        '
        'num5000
        '
        Me.num5000.Location = New System.Drawing.Point(51, 20)
        Me.num5000.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num5000.Name = "num5000"
        Me.num5000.Size = New System.Drawing.Size(45, 21)
        Me.num5000.TabIndex = 0
        Me.num5000.ThousandsSeparator = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "5000"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(363, 25)
        Me.lblTitle.TabIndex = 28
        Me.lblTitle.Text = "Пакет инкассации №12134 от 23.02.1028"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(15, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 13)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "Ответственный:"
        '
        'lblManager
        '
        Me.lblManager.AutoSize = True
        Me.lblManager.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblManager.Location = New System.Drawing.Point(111, 48)
        Me.lblManager.Name = "lblManager"
        Me.lblManager.Size = New System.Drawing.Size(51, 13)
        Me.lblManager.TabIndex = 30
        Me.lblManager.Text = "Label15"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(35, 69)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 13)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "Сейф-пакет:"
        '
        'lblSafe
        '
        Me.lblSafe.AutoSize = True
        Me.lblSafe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblSafe.Location = New System.Drawing.Point(111, 69)
        Me.lblSafe.Name = "lblSafe"
        Me.lblSafe.Size = New System.Drawing.Size(51, 13)
        Me.lblSafe.TabIndex = 31
        Me.lblSafe.Text = "Label16"
        '
        'frmIncassationAccept
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(438, 372)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblSafe)
        Me.Controls.Add(Me.lblManager)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblDiff)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblPack)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIncassationAccept"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Принять пакет инкассации"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.num1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num200, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num500, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num2000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num1000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num5000, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblDiff As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblPack As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblItog As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lbl5 As System.Windows.Forms.Label
    Friend WithEvents lbl10 As System.Windows.Forms.Label
    Friend WithEvents lbl50 As System.Windows.Forms.Label
    Friend WithEvents lbl100 As System.Windows.Forms.Label
    Friend WithEvents lbl500 As System.Windows.Forms.Label
    Friend WithEvents lbl1000 As System.Windows.Forms.Label
    Friend WithEvents lbl5000 As System.Windows.Forms.Label
    Friend WithEvents num1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents num5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents num10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents num50 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents num100 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents num500 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents num1000 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents num5000 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl200 As System.Windows.Forms.Label
    Friend WithEvents lbl2000 As System.Windows.Forms.Label
    Friend WithEvents num200 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents num2000 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblManager As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblSafe As System.Windows.Forms.Label
End Class
