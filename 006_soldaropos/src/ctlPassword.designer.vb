<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPassword
    Inherits System.Windows.Forms.UserControl

    'Пользовательский элемент управления (UserControl) переопределяет метод Dispose для очистки списка компонентов.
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
        Me.lblLanguage = New System.Windows.Forms.Label()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lnkSwitch = New System.Windows.Forms.LinkLabel()
        Me.wrkDoLogin = New System.ComponentModel.BackgroundWorker()
        Me.chkSavePassword = New DevExpress.XtraEditors.CheckEdit()
        Me.LogonUser1 = New soldaro.pos.LogonUser()
        Me.tmrLanguage = New System.Windows.Forms.Timer(Me.components)
        CType(Me.chkSavePassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLanguage
        '
        Me.lblLanguage.BackColor = System.Drawing.Color.IndianRed
        Me.lblLanguage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLanguage.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblLanguage.ForeColor = System.Drawing.Color.White
        Me.lblLanguage.Location = New System.Drawing.Point(353, 43)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Size = New System.Drawing.Size(36, 33)
        Me.lblLanguage.TabIndex = 7
        Me.lblLanguage.Text = "RUS"
        Me.lblLanguage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLanguage.Visible = False
        '
        'txtUser
        '
        Me.txtUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUser.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtUser.Location = New System.Drawing.Point(144, 5)
        Me.txtUser.MaxLength = 20
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(198, 33)
        Me.txtUser.TabIndex = 5
        Me.txtUser.Visible = False
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(144, 43)
        Me.txtPassword.MaxLength = 20
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(198, 33)
        Me.txtPassword.TabIndex = 6
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'lnkSwitch
        '
        Me.lnkSwitch.AutoSize = True
        Me.lnkSwitch.LinkColor = System.Drawing.Color.LightGray
        Me.lnkSwitch.Location = New System.Drawing.Point(141, 113)
        Me.lnkSwitch.Name = "lnkSwitch"
        Me.lnkSwitch.Size = New System.Drawing.Size(125, 13)
        Me.lnkSwitch.TabIndex = 8
        Me.lnkSwitch.TabStop = True
        Me.lnkSwitch.Text = "Сменить пользователя"
        '
        'wrkDoLogin
        '
        '
        'chkSavePassword
        '
        Me.chkSavePassword.Location = New System.Drawing.Point(144, 82)
        Me.chkSavePassword.Name = "chkSavePassword"
        Me.chkSavePassword.Properties.Appearance.ForeColor = System.Drawing.Color.LightGray
        Me.chkSavePassword.Properties.Appearance.Options.UseForeColor = True
        Me.chkSavePassword.Properties.Caption = "Запомнить"
        Me.chkSavePassword.Size = New System.Drawing.Size(75, 20)
        Me.chkSavePassword.TabIndex = 9
        '
        'LogonUser1
        '
        Me.LogonUser1.BackColor = System.Drawing.Color.Transparent
        Me.LogonUser1.Location = New System.Drawing.Point(12, 9)
        Me.LogonUser1.Name = "LogonUser1"
        Me.LogonUser1.Size = New System.Drawing.Size(117, 117)
        Me.LogonUser1.TabIndex = 0
        Me.LogonUser1.User = Nothing
        '
        'tmrLanguage
        '
        Me.tmrLanguage.Enabled = True
        Me.tmrLanguage.Interval = 300
        '
        'ctlPassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Controls.Add(Me.chkSavePassword)
        Me.Controls.Add(Me.lnkSwitch)
        Me.Controls.Add(Me.lblLanguage)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.LogonUser1)
        Me.Name = "ctlPassword"
        Me.Size = New System.Drawing.Size(402, 138)
        CType(Me.chkSavePassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LogonUser1 As soldaro.pos.LogonUser
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lnkSwitch As System.Windows.Forms.LinkLabel
    Friend WithEvents wrkDoLogin As System.ComponentModel.BackgroundWorker
    Friend WithEvents chkSavePassword As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents tmrLanguage As System.Windows.Forms.Timer

End Class
