<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManagersAccess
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
        Me.lblManager = New System.Windows.Forms.Label
        Me.chkShop = New System.Windows.Forms.CheckBox
        Me.chkOtd = New System.Windows.Forms.CheckBox
        Me.cmbShop = New System.Windows.Forms.ComboBox
        Me.cmbOtd = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbRole = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.calTill = New System.Windows.Forms.DateTimePicker
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(373, 201)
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
        Me.btnCancel.Location = New System.Drawing.Point(292, 201)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Сотрудник:"
        '
        'lblManager
        '
        Me.lblManager.AutoSize = True
        Me.lblManager.Location = New System.Drawing.Point(137, 19)
        Me.lblManager.Name = "lblManager"
        Me.lblManager.Size = New System.Drawing.Size(38, 13)
        Me.lblManager.TabIndex = 9
        Me.lblManager.Text = "Label2"
        '
        'chkShop
        '
        Me.chkShop.AutoSize = True
        Me.chkShop.Location = New System.Drawing.Point(24, 61)
        Me.chkShop.Name = "chkShop"
        Me.chkShop.Size = New System.Drawing.Size(110, 17)
        Me.chkShop.TabIndex = 1
        Me.chkShop.Text = "Подразделение:"
        Me.chkShop.UseVisualStyleBackColor = True
        '
        'chkOtd
        '
        Me.chkOtd.AutoSize = True
        Me.chkOtd.Enabled = False
        Me.chkOtd.Location = New System.Drawing.Point(24, 87)
        Me.chkOtd.Name = "chkOtd"
        Me.chkOtd.Size = New System.Drawing.Size(63, 17)
        Me.chkOtd.TabIndex = 3
        Me.chkOtd.Text = "Отдел:"
        Me.chkOtd.UseVisualStyleBackColor = True
        '
        'cmbShop
        '
        Me.cmbShop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShop.Enabled = False
        Me.cmbShop.FormattingEnabled = True
        Me.cmbShop.Location = New System.Drawing.Point(140, 59)
        Me.cmbShop.Name = "cmbShop"
        Me.cmbShop.Size = New System.Drawing.Size(307, 21)
        Me.cmbShop.TabIndex = 2
        '
        'cmbOtd
        '
        Me.cmbOtd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOtd.Enabled = False
        Me.cmbOtd.FormattingEnabled = True
        Me.cmbOtd.Location = New System.Drawing.Point(140, 85)
        Me.cmbOtd.Name = "cmbOtd"
        Me.cmbOtd.Size = New System.Drawing.Size(307, 21)
        Me.cmbOtd.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Роль:"
        '
        'cmbRole
        '
        Me.cmbRole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRole.FormattingEnabled = True
        Me.cmbRole.Location = New System.Drawing.Point(140, 131)
        Me.cmbRole.Name = "cmbRole"
        Me.cmbRole.Size = New System.Drawing.Size(307, 21)
        Me.cmbRole.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 166)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Срок дейтсвия:"
        '
        'calTill
        '
        Me.calTill.Checked = False
        Me.calTill.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calTill.Location = New System.Drawing.Point(140, 161)
        Me.calTill.Name = "calTill"
        Me.calTill.ShowCheckBox = True
        Me.calTill.Size = New System.Drawing.Size(117, 21)
        Me.calTill.TabIndex = 6
        '
        'frmManagersAccess
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(460, 236)
        Me.ControlBox = False
        Me.Controls.Add(Me.calTill)
        Me.Controls.Add(Me.cmbRole)
        Me.Controls.Add(Me.cmbOtd)
        Me.Controls.Add(Me.cmbShop)
        Me.Controls.Add(Me.chkOtd)
        Me.Controls.Add(Me.chkShop)
        Me.Controls.Add(Me.lblManager)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmManagersAccess"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Политика доступа"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblManager As System.Windows.Forms.Label
    Friend WithEvents chkShop As System.Windows.Forms.CheckBox
    Friend WithEvents chkOtd As System.Windows.Forms.CheckBox
    Friend WithEvents cmbShop As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOtd As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbRole As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents calTill As System.Windows.Forms.DateTimePicker
End Class
