<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaterialTypeGuarantee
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
		Me.cmbEd = New System.Windows.Forms.ComboBox
		Me.numPrice = New System.Windows.Forms.NumericUpDown
		Me.numCount = New System.Windows.Forms.NumericUpDown
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.txtName = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.btnCancel = New System.Windows.Forms.Button
		Me.btnOK = New System.Windows.Forms.Button
		Me.Label5 = New System.Windows.Forms.Label
		Me.txtArt = New System.Windows.Forms.TextBox
		CType(Me.numPrice, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.numCount, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmbEd
		'
		Me.cmbEd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbEd.FormattingEnabled = True
		Me.cmbEd.Location = New System.Drawing.Point(187, 93)
		Me.cmbEd.Name = "cmbEd"
		Me.cmbEd.Size = New System.Drawing.Size(129, 21)
		Me.cmbEd.TabIndex = 21
		'
		'numPrice
		'
		Me.numPrice.DecimalPlaces = 2
		Me.numPrice.Location = New System.Drawing.Point(105, 67)
		Me.numPrice.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
		Me.numPrice.Name = "numPrice"
		Me.numPrice.Size = New System.Drawing.Size(122, 21)
		Me.numPrice.TabIndex = 15
		Me.numPrice.ThousandsSeparator = True
		'
		'numCount
		'
		Me.numCount.DecimalPlaces = 2
		Me.numCount.Location = New System.Drawing.Point(105, 94)
		Me.numCount.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
		Me.numCount.Name = "numCount"
		Me.numCount.Size = New System.Drawing.Size(76, 21)
		Me.numCount.TabIndex = 16
		Me.numCount.ThousandsSeparator = True
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(233, 69)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(29, 13)
		Me.Label4.TabIndex = 18
		Me.Label4.Text = "руб."
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(62, 69)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(37, 13)
		Me.Label3.TabIndex = 19
		Me.Label3.Text = "Цена:"
		'
		'txtName
		'
		Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtName.Location = New System.Drawing.Point(105, 12)
		Me.txtName.MaxLength = 100
		Me.txtName.Name = "txtName"
		Me.txtName.Size = New System.Drawing.Size(366, 21)
		Me.txtName.TabIndex = 14
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(53, 96)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(46, 13)
		Me.Label2.TabIndex = 20
		Me.Label2.Text = "Кол-во:"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(15, 15)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(84, 13)
		Me.Label1.TabIndex = 17
		Me.Label1.Text = "Наименование:"
		'
		'btnCancel
		'
		Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.Location = New System.Drawing.Point(315, 136)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(75, 23)
		Me.btnCancel.TabIndex = 23
		Me.btnCancel.Text = "Отмена"
		Me.btnCancel.UseVisualStyleBackColor = True
		'
		'btnOK
		'
		Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnOK.Location = New System.Drawing.Point(396, 136)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(75, 23)
		Me.btnOK.TabIndex = 22
		Me.btnOK.Text = "OK"
		Me.btnOK.UseVisualStyleBackColor = True
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(45, 42)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(54, 13)
		Me.Label5.TabIndex = 17
		Me.Label5.Text = "Артикул:"
		'
		'txtArt
		'
		Me.txtArt.Location = New System.Drawing.Point(105, 39)
		Me.txtArt.MaxLength = 30
		Me.txtArt.Name = "txtArt"
		Me.txtArt.Size = New System.Drawing.Size(211, 21)
		Me.txtArt.TabIndex = 24
		'
		'frmMaterialTypeGuarantee
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(483, 171)
		Me.ControlBox = False
		Me.Controls.Add(Me.txtArt)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.cmbEd)
		Me.Controls.Add(Me.numPrice)
		Me.Controls.Add(Me.numCount)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.txtName)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label1)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmMaterialTypeGuarantee"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Гарантийные запчасти"
		CType(Me.numPrice, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.numCount, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents cmbEd As System.Windows.Forms.ComboBox
	Friend WithEvents numPrice As System.Windows.Forms.NumericUpDown
	Friend WithEvents numCount As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents txtName As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents txtArt As System.Windows.Forms.TextBox
End Class
