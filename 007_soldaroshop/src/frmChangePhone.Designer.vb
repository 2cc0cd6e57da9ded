<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangePhone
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
        Me.WizardControl1 = New DevExpress.XtraWizard.WizardControl()
        Me.wipNewPhone = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.txtPhone = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.wipComplete = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.PhoneCheck1 = New soldaro.pos.PhoneCheck()
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardControl1.SuspendLayout()
        Me.wipNewPhone.SuspendLayout()
        Me.wipComplete.SuspendLayout()
        Me.SuspendLayout()
        '
        'WizardControl1
        '
        Me.WizardControl1.Controls.Add(Me.wipNewPhone)
        Me.WizardControl1.Controls.Add(Me.wipComplete)
        Me.WizardControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardControl1.Location = New System.Drawing.Point(0, 0)
        Me.WizardControl1.Name = "WizardControl1"
        Me.WizardControl1.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipNewPhone, Me.wipComplete})
        Me.WizardControl1.Size = New System.Drawing.Size(703, 491)
        Me.WizardControl1.Text = "Смена номера клиента"
        Me.WizardControl1.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipNewPhone
        '
        Me.wipNewPhone.Controls.Add(Me.txtPhone)
        Me.wipNewPhone.Controls.Add(Me.Label1)
        Me.wipNewPhone.Name = "wipNewPhone"
        Me.wipNewPhone.Size = New System.Drawing.Size(643, 324)
        Me.wipNewPhone.Text = "Укажите новый номер клиента"
        '
        'txtPhone
        '
        Me.txtPhone.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtPhone.Font = New System.Drawing.Font("Consolas", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPhone.Location = New System.Drawing.Point(218, 145)
        Me.txtPhone.Mask = "(###) ###-##-##"
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(214, 32)
        Me.txtPhone.TabIndex = 3
        Me.txtPhone.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(135, 156)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Новый номер:"
        '
        'wipComplete
        '
        Me.wipComplete.AllowBack = False
        Me.wipComplete.AllowFinish = False
        Me.wipComplete.AllowNext = False
        Me.wipComplete.Controls.Add(Me.PhoneCheck1)
        Me.wipComplete.Name = "wipComplete"
        Me.wipComplete.Size = New System.Drawing.Size(643, 324)
        Me.wipComplete.Text = "Подтверждение номера"
        '
        'PhoneCheck1
        '
        Me.PhoneCheck1.CanSMS = False
        Me.PhoneCheck1.Location = New System.Drawing.Point(68, 89)
        Me.PhoneCheck1.MessageTemplate = "Код подтверждения {0}"
        Me.PhoneCheck1.MonitorCallIntro = ""
        Me.PhoneCheck1.MonitorSMSIntro = "Сообщите полученый код"
        Me.PhoneCheck1.Name = "PhoneCheck1"
        Me.PhoneCheck1.Reason = "Клиенту отправлено SMS сообщение с кодом подтверждения смены номера телефона."
        Me.PhoneCheck1.Size = New System.Drawing.Size(507, 232)
        Me.PhoneCheck1.TabIndex = 1
        '
        'frmChangePhone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(703, 491)
        Me.ControlBox = False
        Me.Controls.Add(Me.WizardControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangePhone"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Смена номера"
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardControl1.ResumeLayout(False)
        Me.wipNewPhone.ResumeLayout(False)
        Me.wipNewPhone.PerformLayout()
        Me.wipComplete.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WizardControl1 As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipNewPhone As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents wipComplete As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents PhoneCheck1 As soldaro.pos.PhoneCheck
End Class
