<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiscountTypeBonusesCreate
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
        Me.wipCount = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.numDrop = New System.Windows.Forms.NumericUpDown()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.lblSum = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.wipCheck = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.PhoneCheck1 = New soldaro.pos.PhoneCheck()
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardControl1.SuspendLayout()
        Me.wipCount.SuspendLayout()
        CType(Me.numDrop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wipCheck.SuspendLayout()
        Me.SuspendLayout()
        '
        'WizardControl1
        '
        Me.WizardControl1.Controls.Add(Me.wipCount)
        Me.WizardControl1.Controls.Add(Me.wipCheck)
        Me.WizardControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardControl1.FinishText = "OK"
        Me.WizardControl1.Location = New System.Drawing.Point(0, 0)
        Me.WizardControl1.Name = "WizardControl1"
        Me.WizardControl1.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipCount, Me.wipCheck})
        Me.WizardControl1.Size = New System.Drawing.Size(595, 427)
        Me.WizardControl1.Text = "Списание бонусов"
        Me.WizardControl1.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipCount
        '
        Me.wipCount.Controls.Add(Me.LabelControl1)
        Me.wipCount.Controls.Add(Me.numDrop)
        Me.wipCount.Controls.Add(Me.lblBalance)
        Me.wipCount.Controls.Add(Me.lblSum)
        Me.wipCount.Controls.Add(Me.Label5)
        Me.wipCount.Controls.Add(Me.Label4)
        Me.wipCount.Controls.Add(Me.Label2)
        Me.wipCount.Controls.Add(Me.Label1)
        Me.wipCount.Name = "wipCount"
        Me.wipCount.Size = New System.Drawing.Size(535, 260)
        Me.wipCount.Text = "Сумма списания"
        '
        'LabelControl1
        '
        Me.LabelControl1.AllowHtmlString = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(97, 35)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(324, 26)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "<b>Внимание!</b> Для подтверждения операции списания баллов потребуется мобильный" & _
    " телефон клиента."
        '
        'numDrop
        '
        Me.numDrop.DecimalPlaces = 2
        Me.numDrop.Location = New System.Drawing.Point(221, 156)
        Me.numDrop.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numDrop.Name = "numDrop"
        Me.numDrop.Size = New System.Drawing.Size(79, 21)
        Me.numDrop.TabIndex = 2
        '
        'lblBalance
        '
        Me.lblBalance.AutoSize = True
        Me.lblBalance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblBalance.Location = New System.Drawing.Point(218, 121)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(31, 13)
        Me.lblBalance.TabIndex = 1
        Me.lblBalance.Text = "0.00"
        '
        'lblSum
        '
        Me.lblSum.AutoSize = True
        Me.lblSum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblSum.Location = New System.Drawing.Point(218, 98)
        Me.lblSum.Name = "lblSum"
        Me.lblSum.Size = New System.Drawing.Size(31, 13)
        Me.lblSum.TabIndex = 1
        Me.lblSum.Text = "0.00"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(306, 158)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "баллов"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(162, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Списать:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(94, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Доступно к списанию:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(111, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Сумма реализации:"
        '
        'wipCheck
        '
        Me.wipCheck.AllowBack = False
        Me.wipCheck.AllowCancel = False
        Me.wipCheck.AllowFinish = False
        Me.wipCheck.Controls.Add(Me.PhoneCheck1)
        Me.wipCheck.Name = "wipCheck"
        Me.wipCheck.Size = New System.Drawing.Size(535, 260)
        Me.wipCheck.Text = "Подтверждение операции"
        '
        'PhoneCheck1
        '
        Me.PhoneCheck1.CanSMS = False
        Me.PhoneCheck1.Location = New System.Drawing.Point(25, 59)
        Me.PhoneCheck1.MessageTemplate = "Сообщите продавцу код {0} для подтверждения согласия Вашего участия в бонусной пр" & _
    "ограмме Бонус Плюс https://bonus-card.example/card/"
        Me.PhoneCheck1.MonitorCallIntro = "Для подтверждения согласия участия в бонусной программе позвоните по номеру ниж" & _
    "е (бесплатно)"
        Me.PhoneCheck1.MonitorSMSIntro = "Сообщите полученый код"
        Me.PhoneCheck1.Name = "PhoneCheck1"
        Me.PhoneCheck1.Reason = "Клиенту отправлено SMS с кодом подтверждения операции списания бонусных баллов."
        Me.PhoneCheck1.Size = New System.Drawing.Size(507, 150)
        Me.PhoneCheck1.TabIndex = 1
        '
        'frmDiscountTypeBonusesCreate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(595, 427)
        Me.ControlBox = False
        Me.Controls.Add(Me.WizardControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDiscountTypeBonusesCreate"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Списание бонусных баллов"
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardControl1.ResumeLayout(False)
        Me.wipCount.ResumeLayout(False)
        Me.wipCount.PerformLayout()
        CType(Me.numDrop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wipCheck.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WizardControl1 As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipCount As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents numDrop As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents lblSum As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents wipCheck As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PhoneCheck1 As soldaro.pos.PhoneCheck
End Class
