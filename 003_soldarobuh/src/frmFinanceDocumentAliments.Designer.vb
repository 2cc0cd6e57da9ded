<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFinanceDocumentAliments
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFinanceDocumentAliments))
		Me.Label3 = New System.Windows.Forms.Label
		Me.calDate = New System.Windows.Forms.DateTimePicker
		Me.toolPrimary = New System.Windows.Forms.ToolStrip
		Me.btnClose = New System.Windows.Forms.ToolStripButton
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.btnAccept = New System.Windows.Forms.ToolStripButton
		Me.btnUnAccept = New System.Windows.Forms.ToolStripButton
		Me.txtInNum = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.txtDescription = New System.Windows.Forms.TextBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.txtCRC = New System.Windows.Forms.TextBox
		Me.Label8 = New System.Windows.Forms.Label
		Me.lnkRS = New System.Windows.Forms.LinkLabel
		Me.errProv = New System.Windows.Forms.ErrorProvider(Me.components)
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.txtKPP = New System.Windows.Forms.TextBox
		Me.txtINN = New System.Windows.Forms.TextBox
		Me.txtPayer = New System.Windows.Forms.TextBox
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.calBankDate = New System.Windows.Forms.DateTimePicker
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lnkManager = New System.Windows.Forms.Label
		Me.toolPrimary.SuspendLayout()
		CType(Me.errProv, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(66, 72)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(37, 13)
		Me.Label3.TabIndex = 0
		Me.Label3.Text = "Дата:"
		'
		'calDate
		'
		Me.calDate.Enabled = False
		Me.calDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.calDate.Location = New System.Drawing.Point(106, 69)
		Me.calDate.Name = "calDate"
		Me.calDate.Size = New System.Drawing.Size(101, 21)
		Me.calDate.TabIndex = 2
		'
		'toolPrimary
		'
		Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnAccept, Me.btnUnAccept})
		Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
		Me.toolPrimary.Name = "toolPrimary"
		Me.toolPrimary.Size = New System.Drawing.Size(636, 25)
		Me.toolPrimary.TabIndex = 3
		Me.toolPrimary.Text = "ToolStrip1"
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
		'btnAccept
		'
		Me.btnAccept.Image = CType(resources.GetObject("btnAccept.Image"), System.Drawing.Image)
		Me.btnAccept.Name = "btnAccept"
		Me.btnAccept.Size = New System.Drawing.Size(80, 22)
		Me.btnAccept.Text = "Провести"
		'
		'btnUnAccept
		'
		Me.btnUnAccept.Image = CType(resources.GetObject("btnUnAccept.Image"), System.Drawing.Image)
		Me.btnUnAccept.Name = "btnUnAccept"
		Me.btnUnAccept.Size = New System.Drawing.Size(136, 22)
		Me.btnUnAccept.Text = "Снять с проведения"
		'
		'txtInNum
		'
		Me.txtInNum.Enabled = False
		Me.txtInNum.Location = New System.Drawing.Point(106, 42)
		Me.txtInNum.MaxLength = 15
		Me.txtInNum.Name = "txtInNum"
		Me.txtInNum.ReadOnly = True
		Me.txtInNum.Size = New System.Drawing.Size(101, 21)
		Me.txtInNum.TabIndex = 4
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(61, 45)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(42, 13)
		Me.Label4.TabIndex = 0
		Me.Label4.Text = "Номер:"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(61, 148)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(42, 13)
		Me.Label2.TabIndex = 0
		Me.Label2.Text = "Сумма:"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(103, 148)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(29, 13)
		Me.Label5.TabIndex = 0
		Me.Label5.Text = "руб."
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(32, 172)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(71, 13)
		Me.Label6.TabIndex = 0
		Me.Label6.Text = "Назначение:"
		'
		'txtDescription
		'
		Me.txtDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtDescription.Location = New System.Drawing.Point(106, 169)
		Me.txtDescription.MaxLength = 250
		Me.txtDescription.Multiline = True
		Me.txtDescription.Name = "txtDescription"
		Me.txtDescription.ReadOnly = True
		Me.txtDescription.Size = New System.Drawing.Size(524, 70)
		Me.txtDescription.TabIndex = 6
		'
		'Label7
		'
		Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Label7.AutoSize = True
		Me.Label7.Location = New System.Drawing.Point(16, 346)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(86, 13)
		Me.Label7.TabIndex = 0
		Me.Label7.Text = "Ключ платежа:"
		'
		'txtCRC
		'
		Me.txtCRC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.txtCRC.Location = New System.Drawing.Point(106, 343)
		Me.txtCRC.Name = "txtCRC"
		Me.txtCRC.ReadOnly = True
		Me.txtCRC.Size = New System.Drawing.Size(286, 21)
		Me.txtCRC.TabIndex = 7
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.Location = New System.Drawing.Point(11, 99)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(92, 13)
		Me.Label8.TabIndex = 0
		Me.Label8.Text = "Расчетный счет:"
		'
		'lnkRS
		'
		Me.lnkRS.AutoSize = True
		Me.lnkRS.Enabled = False
		Me.lnkRS.Location = New System.Drawing.Point(103, 99)
		Me.lnkRS.Name = "lnkRS"
		Me.lnkRS.Size = New System.Drawing.Size(58, 13)
		Me.lnkRS.TabIndex = 8
		Me.lnkRS.TabStop = True
		Me.lnkRS.Text = "Не указан"
		'
		'errProv
		'
		Me.errProv.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
		Me.errProv.ContainerControl = Me
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.txtKPP)
		Me.Panel1.Controls.Add(Me.txtINN)
		Me.Panel1.Controls.Add(Me.txtPayer)
		Me.Panel1.Controls.Add(Me.Label12)
		Me.Panel1.Controls.Add(Me.Label11)
		Me.Panel1.Controls.Add(Me.Label10)
		Me.Panel1.Controls.Add(Me.Label9)
		Me.Panel1.Location = New System.Drawing.Point(3, 245)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(635, 91)
		Me.Panel1.TabIndex = 9
		'
		'txtKPP
		'
		Me.txtKPP.Location = New System.Drawing.Point(284, 66)
		Me.txtKPP.Name = "txtKPP"
		Me.txtKPP.ReadOnly = True
		Me.txtKPP.Size = New System.Drawing.Size(137, 21)
		Me.txtKPP.TabIndex = 1
		'
		'txtINN
		'
		Me.txtINN.Location = New System.Drawing.Point(103, 66)
		Me.txtINN.Name = "txtINN"
		Me.txtINN.ReadOnly = True
		Me.txtINN.Size = New System.Drawing.Size(137, 21)
		Me.txtINN.TabIndex = 1
		'
		'txtPayer
		'
		Me.txtPayer.Location = New System.Drawing.Point(103, 37)
		Me.txtPayer.Name = "txtPayer"
		Me.txtPayer.ReadOnly = True
		Me.txtPayer.Size = New System.Drawing.Size(524, 21)
		Me.txtPayer.TabIndex = 1
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.Location = New System.Drawing.Point(246, 69)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(32, 13)
		Me.Label12.TabIndex = 0
		Me.Label12.Text = "КПП:"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.Location = New System.Drawing.Point(68, 69)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(32, 13)
		Me.Label11.TabIndex = 0
		Me.Label11.Text = "ИНН:"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.Location = New System.Drawing.Point(25, 40)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(72, 13)
		Me.Label10.TabIndex = 0
		Me.Label10.Text = "Получатель:"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label9.Location = New System.Drawing.Point(11, 11)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(139, 13)
		Me.Label9.TabIndex = 0
		Me.Label9.Text = "Данные клиент-банка"
		'
		'calBankDate
		'
		Me.calBankDate.Enabled = False
		Me.calBankDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.calBankDate.Location = New System.Drawing.Point(317, 69)
		Me.calBankDate.Name = "calBankDate"
		Me.calBankDate.Size = New System.Drawing.Size(101, 21)
		Me.calBankDate.TabIndex = 14
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.Location = New System.Drawing.Point(213, 72)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(98, 13)
		Me.Label13.TabIndex = 13
		Me.Label13.Text = "Исполнен банком:"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(36, 128)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(67, 13)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Сотрудник:"
		'
		'lnkManager
		'
		Me.lnkManager.AutoSize = True
		Me.lnkManager.Location = New System.Drawing.Point(103, 128)
		Me.lnkManager.Name = "lnkManager"
		Me.lnkManager.Size = New System.Drawing.Size(24, 13)
		Me.lnkManager.TabIndex = 0
		Me.lnkManager.Text = "н/д"
		'
		'frmFinanceDocumentAliments
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(642, 370)
		Me.ControlBox = False
		Me.Controls.Add(Me.calBankDate)
		Me.Controls.Add(Me.Label13)
		Me.Controls.Add(Me.lnkRS)
		Me.Controls.Add(Me.txtCRC)
		Me.Controls.Add(Me.txtDescription)
		Me.Controls.Add(Me.txtInNum)
		Me.Controls.Add(Me.toolPrimary)
		Me.Controls.Add(Me.calDate)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.lnkManager)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Panel1)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmFinanceDocumentAliments"
		Me.Padding = New System.Windows.Forms.Padding(3)
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Алименты за сотрудника"
		Me.toolPrimary.ResumeLayout(False)
		Me.toolPrimary.PerformLayout()
		CType(Me.errProv, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
	Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
	Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents txtInNum As System.Windows.Forms.TextBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents btnAccept As System.Windows.Forms.ToolStripButton
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents txtDescription As System.Windows.Forms.TextBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents txtCRC As System.Windows.Forms.TextBox
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents lnkRS As System.Windows.Forms.LinkLabel
	Friend WithEvents btnUnAccept As System.Windows.Forms.ToolStripButton
	Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents txtPayer As System.Windows.Forms.TextBox
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents txtKPP As System.Windows.Forms.TextBox
	Friend WithEvents txtINN As System.Windows.Forms.TextBox
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents calBankDate As System.Windows.Forms.DateTimePicker
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents lnkManager As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
