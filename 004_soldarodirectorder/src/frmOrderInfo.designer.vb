<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrderInfo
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
    Me.Label1 = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.lblNotFullPay = New System.Windows.Forms.Label
    Me.Label4 = New System.Windows.Forms.Label
    Me.Label5 = New System.Windows.Forms.Label
    Me.btnOK = New System.Windows.Forms.Button
    Me.Label6 = New System.Windows.Forms.Label
    Me.Label8 = New System.Windows.Forms.Label
    Me.Label9 = New System.Windows.Forms.Label
    Me.Label10 = New System.Windows.Forms.Label
    Me.Label11 = New System.Windows.Forms.Label
    Me.Label12 = New System.Windows.Forms.Label
    Me.lnkContract = New System.Windows.Forms.LinkLabel()
    Me.lnkClient = New System.Windows.Forms.LinkLabel()
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(24, 22)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(58, 13)
    Me.Label1.TabIndex = 1
    Me.Label1.Text = "Заказчик:"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(30, 152)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(142, 13)
    Me.Label3.TabIndex = 1
    Me.Label3.Text = "Запущен без предоплаты:"
    '
    'lblNotFullPay
    '
    Me.lblNotFullPay.AutoSize = True
    Me.lblNotFullPay.Location = New System.Drawing.Point(178, 152)
    Me.lblNotFullPay.Name = "lblNotFullPay"
    Me.lblNotFullPay.Size = New System.Drawing.Size(38, 13)
    Me.lblNotFullPay.TabIndex = 5
    Me.lblNotFullPay.Text = "Label4"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(99, 132)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(73, 13)
    Me.Label4.TabIndex = 1
    Me.Label4.Text = "Тип баланса:"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(178, 132)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(38, 13)
    Me.Label5.TabIndex = 5
    Me.Label5.Text = "Label4"
    '
    'btnOK
    '
    Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnOK.Location = New System.Drawing.Point(398, 261)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(75, 23)
    Me.btnOK.TabIndex = 6
    Me.btnOK.Text = "OK"
    Me.btnOK.UseVisualStyleBackColor = True
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Location = New System.Drawing.Point(118, 194)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(54, 13)
    Me.Label6.TabIndex = 1
    Me.Label6.Text = "Договор:"
    '
    'Label8
    '
    Me.Label8.AutoEllipsis = True
    Me.Label8.Location = New System.Drawing.Point(178, 212)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(295, 15)
    Me.Label8.TabIndex = 1
    Me.Label8.Text = "Договор:"
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Location = New System.Drawing.Point(93, 86)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(79, 13)
    Me.Label9.TabIndex = 1
    Me.Label9.Text = "Номер заказа:"
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Location = New System.Drawing.Point(178, 86)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(38, 13)
    Me.Label10.TabIndex = 5
    Me.Label10.Text = "Label4"
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Location = New System.Drawing.Point(144, 103)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(28, 13)
    Me.Label11.TabIndex = 1
    Me.Label11.Text = "PIN:"
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.Location = New System.Drawing.Point(178, 103)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(38, 13)
    Me.Label12.TabIndex = 5
    Me.Label12.Text = "Label4"
    '
    'lnkContract
    '
    Me.lnkContract.AutoSize = True
    Me.lnkContract.Location = New System.Drawing.Point(179, 194)
    Me.lnkContract.Name = "lnkContract"
    Me.lnkContract.Size = New System.Drawing.Size(56, 13)
    Me.lnkContract.TabIndex = 7
    Me.lnkContract.TabStop = True
    Me.lnkContract.Text = "LinkLabel1"
    '
    'lnkClient
    '
    Me.lnkClient.AutoSize = True
    Me.lnkClient.Location = New System.Drawing.Point(88, 22)
    Me.lnkClient.Name = "lnkClient"
    Me.lnkClient.Size = New System.Drawing.Size(56, 13)
    Me.lnkClient.TabIndex = 8
    Me.lnkClient.TabStop = True
    Me.lnkClient.Text = "LinkLabel1"
    '
    'frmOrderInfo
    '
    Me.AcceptButton = Me.btnOK
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.btnOK
    Me.ClientSize = New System.Drawing.Size(485, 296)
    Me.ControlBox = False
    Me.Controls.Add(Me.lnkClient)
    Me.Controls.Add(Me.lnkContract)
    Me.Controls.Add(Me.btnOK)
    Me.Controls.Add(Me.Label12)
    Me.Controls.Add(Me.Label10)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.lblNotFullPay)
    Me.Controls.Add(Me.Label11)
    Me.Controls.Add(Me.Label9)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.Label8)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.Label1)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmOrderInfo"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Информация о заказе"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents lblNotFullPay As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents btnOK As System.Windows.Forms.Button
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents lnkContract As System.Windows.Forms.LinkLabel
  Friend WithEvents lnkClient As System.Windows.Forms.LinkLabel
End Class
