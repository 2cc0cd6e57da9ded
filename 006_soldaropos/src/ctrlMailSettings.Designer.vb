<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctrlMailSettings
  Inherits System.Windows.Forms.UserControl

  'UserControl overrides dispose to clean up the component list.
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

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponent()
    Me.txtSign = New System.Windows.Forms.TextBox()
    Me.numIMAP = New System.Windows.Forms.NumericUpDown()
    Me.numSMTP = New System.Windows.Forms.NumericUpDown()
    Me.chkIMAPSSL = New System.Windows.Forms.CheckBox()
    Me.chkSSL = New System.Windows.Forms.CheckBox()
    Me.Label14 = New System.Windows.Forms.Label()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.txtMailName = New System.Windows.Forms.TextBox()
    Me.txtPassword = New System.Windows.Forms.TextBox()
    Me.txtIMAP = New System.Windows.Forms.TextBox()
    Me.txtSMTP = New System.Windows.Forms.TextBox()
    Me.txtMail = New System.Windows.Forms.TextBox()
    CType(Me.numIMAP, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.numSMTP, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'txtSign
    '
    Me.txtSign.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtSign.Location = New System.Drawing.Point(106, 150)
    Me.txtSign.Multiline = True
    Me.txtSign.Name = "txtSign"
    Me.txtSign.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.txtSign.Size = New System.Drawing.Size(394, 128)
    Me.txtSign.TabIndex = 22
    '
    'numIMAP
    '
    Me.numIMAP.Location = New System.Drawing.Point(326, 115)
    Me.numIMAP.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
    Me.numIMAP.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.numIMAP.Name = "numIMAP"
    Me.numIMAP.Size = New System.Drawing.Size(66, 21)
    Me.numIMAP.TabIndex = 21
    Me.numIMAP.Value = New Decimal(New Integer() {1, 0, 0, 0})
    '
    'numSMTP
    '
    Me.numSMTP.Location = New System.Drawing.Point(326, 88)
    Me.numSMTP.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
    Me.numSMTP.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.numSMTP.Name = "numSMTP"
    Me.numSMTP.Size = New System.Drawing.Size(66, 21)
    Me.numSMTP.TabIndex = 20
    Me.numSMTP.Value = New Decimal(New Integer() {1, 0, 0, 0})
    '
    'chkIMAPSSL
    '
    Me.chkIMAPSSL.AutoSize = True
    Me.chkIMAPSSL.Location = New System.Drawing.Point(398, 117)
    Me.chkIMAPSSL.Name = "chkIMAPSSL"
    Me.chkIMAPSSL.Size = New System.Drawing.Size(43, 17)
    Me.chkIMAPSSL.TabIndex = 19
    Me.chkIMAPSSL.Text = "SSL"
    Me.chkIMAPSSL.UseVisualStyleBackColor = True
    '
    'chkSSL
    '
    Me.chkSSL.AutoSize = True
    Me.chkSSL.Location = New System.Drawing.Point(398, 90)
    Me.chkSSL.Name = "chkSSL"
    Me.chkSSL.Size = New System.Drawing.Size(43, 17)
    Me.chkSSL.TabIndex = 18
    Me.chkSSL.Text = "SSL"
    Me.chkSSL.UseVisualStyleBackColor = True
    '
    'Label14
    '
    Me.Label14.AutoSize = True
    Me.Label14.Location = New System.Drawing.Point(8, 153)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(92, 13)
    Me.Label14.TabIndex = 16
    Me.Label14.Text = "Подпись письма:"
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Location = New System.Drawing.Point(63, 119)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(36, 13)
    Me.Label10.TabIndex = 15
    Me.Label10.Text = "IMAP:"
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.Location = New System.Drawing.Point(285, 118)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(35, 13)
    Me.Label12.TabIndex = 17
    Me.Label12.Text = "порт:"
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Location = New System.Drawing.Point(285, 91)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(35, 13)
    Me.Label11.TabIndex = 14
    Me.Label11.Text = "порт:"
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Location = New System.Drawing.Point(63, 91)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(37, 13)
    Me.Label8.TabIndex = 13
    Me.Label8.Text = "SMTP:"
    '
    'Label13
    '
    Me.Label13.AutoSize = True
    Me.Label13.Location = New System.Drawing.Point(10, 31)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(90, 13)
    Me.Label13.TabIndex = 12
    Me.Label13.Text = "Представление:"
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Location = New System.Drawing.Point(52, 58)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(48, 13)
    Me.Label7.TabIndex = 11
    Me.Label7.Text = "Пароль:"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(58, 5)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(42, 13)
    Me.Label5.TabIndex = 10
    Me.Label5.Text = "Адрес:"
    '
    'txtMailName
    '
    Me.txtMailName.Location = New System.Drawing.Point(106, 28)
    Me.txtMailName.Name = "txtMailName"
    Me.txtMailName.Size = New System.Drawing.Size(235, 21)
    Me.txtMailName.TabIndex = 8
    '
    'txtPassword
    '
    Me.txtPassword.Location = New System.Drawing.Point(106, 55)
    Me.txtPassword.Name = "txtPassword"
    Me.txtPassword.Size = New System.Drawing.Size(136, 21)
    Me.txtPassword.TabIndex = 7
    '
    'txtIMAP
    '
    Me.txtIMAP.Location = New System.Drawing.Point(106, 115)
    Me.txtIMAP.Name = "txtIMAP"
    Me.txtIMAP.Size = New System.Drawing.Size(173, 21)
    Me.txtIMAP.TabIndex = 6
    '
    'txtSMTP
    '
    Me.txtSMTP.Location = New System.Drawing.Point(106, 88)
    Me.txtSMTP.Name = "txtSMTP"
    Me.txtSMTP.Size = New System.Drawing.Size(173, 21)
    Me.txtSMTP.TabIndex = 9
    '
    'txtMail
    '
    Me.txtMail.Location = New System.Drawing.Point(106, 2)
    Me.txtMail.Name = "txtMail"
    Me.txtMail.Size = New System.Drawing.Size(235, 21)
    Me.txtMail.TabIndex = 5
    '
    'ctrlMailSettings
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.txtSign)
    Me.Controls.Add(Me.numIMAP)
    Me.Controls.Add(Me.numSMTP)
    Me.Controls.Add(Me.chkIMAPSSL)
    Me.Controls.Add(Me.chkSSL)
    Me.Controls.Add(Me.Label14)
    Me.Controls.Add(Me.Label10)
    Me.Controls.Add(Me.Label12)
    Me.Controls.Add(Me.Label11)
    Me.Controls.Add(Me.Label8)
    Me.Controls.Add(Me.Label13)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.txtMailName)
    Me.Controls.Add(Me.txtPassword)
    Me.Controls.Add(Me.txtIMAP)
    Me.Controls.Add(Me.txtSMTP)
    Me.Controls.Add(Me.txtMail)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.Name = "ctrlMailSettings"
    Me.Size = New System.Drawing.Size(504, 282)
    CType(Me.numIMAP, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.numSMTP, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents txtSign As TextBox
  Friend WithEvents numIMAP As NumericUpDown
  Friend WithEvents numSMTP As NumericUpDown
  Friend WithEvents chkIMAPSSL As CheckBox
  Friend WithEvents chkSSL As CheckBox
  Friend WithEvents Label14 As Label
  Friend WithEvents Label10 As Label
  Friend WithEvents Label12 As Label
  Friend WithEvents Label11 As Label
  Friend WithEvents Label8 As Label
  Friend WithEvents Label13 As Label
  Friend WithEvents Label7 As Label
  Friend WithEvents Label5 As Label
  Friend WithEvents txtMailName As TextBox
  Friend WithEvents txtPassword As TextBox
  Friend WithEvents txtIMAP As TextBox
  Friend WithEvents txtSMTP As TextBox
  Friend WithEvents txtMail As TextBox
End Class
