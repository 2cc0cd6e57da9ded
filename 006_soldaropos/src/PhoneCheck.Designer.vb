<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PhoneCheck
    Inherits System.Windows.Forms.UserControl

    'Пользовательский элемент управления (UserControl) переопределяет метод Dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pnlCallWait = New System.Windows.Forms.Panel()
        Me.lblCallPhone = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lnkNoSMS = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.txtPin = New System.Windows.Forms.MaskedTextBox()
        Me.lblReason = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlSendSMS = New System.Windows.Forms.Panel()
        Me.ProgressPanel1 = New DevExpress.XtraWaitForm.ProgressPanel()
        Me.wrkSendSms = New System.ComponentModel.BackgroundWorker()
        Me.tmrNoSMS = New System.Windows.Forms.Timer()
        Me.tmrCall = New System.Windows.Forms.Timer()
        Me.lblTimer = New System.Windows.Forms.Label()
        Me.pnlCallWait.SuspendLayout()
        Me.pnlSendSMS.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCallWait
        '
        Me.pnlCallWait.Controls.Add(Me.lblCallPhone)
        Me.pnlCallWait.Controls.Add(Me.Label3)
        Me.pnlCallWait.Location = New System.Drawing.Point(20, 131)
        Me.pnlCallWait.Name = "pnlCallWait"
        Me.pnlCallWait.Size = New System.Drawing.Size(428, 85)
        Me.pnlCallWait.TabIndex = 11
        Me.pnlCallWait.Visible = False
        '
        'lblCallPhone
        '
        Me.lblCallPhone.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblCallPhone.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblCallPhone.Location = New System.Drawing.Point(4, 54)
        Me.lblCallPhone.Name = "lblCallPhone"
        Me.lblCallPhone.Size = New System.Drawing.Size(418, 34)
        Me.lblCallPhone.TabIndex = 1
        Me.lblCallPhone.Text = "8 800 000-00-00"
        Me.lblCallPhone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(416, 39)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Для подтверждения номера телефона и согласия участия в бонусной программе, попрос" &
    "ите клиента позвонить по номеру:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lnkNoSMS
        '
        Me.lnkNoSMS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkNoSMS.Enabled = False
        Me.lnkNoSMS.Location = New System.Drawing.Point(180, 64)
        Me.lnkNoSMS.Name = "lnkNoSMS"
        Me.lnkNoSMS.Size = New System.Drawing.Size(161, 13)
        Me.lnkNoSMS.TabIndex = 10
        Me.lnkNoSMS.Text = "Клиент не может получить SMS"
        '
        'txtPin
        '
        Me.txtPin.Font = New System.Drawing.Font("Consolas", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPin.Location = New System.Drawing.Point(89, 55)
        Me.txtPin.Mask = "####"
        Me.txtPin.Name = "txtPin"
        Me.txtPin.Size = New System.Drawing.Size(68, 32)
        Me.txtPin.TabIndex = 9
        '
        'lblReason
        '
        Me.lblReason.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblReason.Location = New System.Drawing.Point(17, 16)
        Me.lblReason.Name = "lblReason"
        Me.lblReason.Size = New System.Drawing.Size(487, 29)
        Me.lblReason.TabIndex = 7
        Me.lblReason.Text = "Клиенту отправлено SMS сообщение с кодом подтверждения участия в бонусной программе" &
    "."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(51, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "ПИН:"
        '
        'pnlSendSMS
        '
        Me.pnlSendSMS.Controls.Add(Me.ProgressPanel1)
        Me.pnlSendSMS.Location = New System.Drawing.Point(3, 16)
        Me.pnlSendSMS.Name = "pnlSendSMS"
        Me.pnlSendSMS.Size = New System.Drawing.Size(501, 29)
        Me.pnlSendSMS.TabIndex = 6
        Me.pnlSendSMS.Visible = False
        '
        'ProgressPanel1
        '
        Me.ProgressPanel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ProgressPanel1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ProgressPanel1.Appearance.Options.UseBackColor = True
        Me.ProgressPanel1.AppearanceCaption.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ProgressPanel1.AppearanceCaption.Options.UseFont = True
        Me.ProgressPanel1.AppearanceDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ProgressPanel1.AppearanceDescription.Options.UseFont = True
        Me.ProgressPanel1.BarAnimationElementThickness = 2
        Me.ProgressPanel1.Caption = "Отправка SMS к кодом подтверждения"
        Me.ProgressPanel1.Description = "Пожалуйста, подождите"
        Me.ProgressPanel1.Location = New System.Drawing.Point(65, -18)
        Me.ProgressPanel1.Name = "ProgressPanel1"
        Me.ProgressPanel1.Size = New System.Drawing.Size(363, 66)
        Me.ProgressPanel1.TabIndex = 0
        Me.ProgressPanel1.Text = "ProgressPanel1"
        '
        'wrkSendSms
        '
        '
        'tmrNoSMS
        '
        Me.tmrNoSMS.Interval = 1000
        '
        'tmrCall
        '
        Me.tmrCall.Interval = 500
        '
        'lblTimer
        '
        Me.lblTimer.AutoSize = True
        Me.lblTimer.Location = New System.Drawing.Point(346, 64)
        Me.lblTimer.Name = "lblTimer"
        Me.lblTimer.Size = New System.Drawing.Size(40, 13)
        Me.lblTimer.TabIndex = 12
        Me.lblTimer.Text = "(00:15)"
        '
        'PhoneCheck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlSendSMS)
        Me.Controls.Add(Me.pnlCallWait)
        Me.Controls.Add(Me.lnkNoSMS)
        Me.Controls.Add(Me.txtPin)
        Me.Controls.Add(Me.lblReason)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTimer)
        Me.Name = "PhoneCheck"
        Me.Size = New System.Drawing.Size(507, 232)
        Me.pnlCallWait.ResumeLayout(False)
        Me.pnlSendSMS.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlCallWait As Panel
    Friend WithEvents lblCallPhone As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lnkNoSMS As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents txtPin As MaskedTextBox
    Friend WithEvents lblReason As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents pnlSendSMS As Panel
    Friend WithEvents ProgressPanel1 As DevExpress.XtraWaitForm.ProgressPanel
    Friend WithEvents wrkSendSms As System.ComponentModel.BackgroundWorker
    Friend WithEvents tmrNoSMS As Timer
    Friend WithEvents tmrCall As Timer
    Friend WithEvents lblTimer As Label
End Class
