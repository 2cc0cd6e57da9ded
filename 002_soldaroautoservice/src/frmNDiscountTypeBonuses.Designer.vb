<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNDiscountTypeBonuses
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
        Me.wizPrimary = New DevExpress.XtraWizard.WizardControl()
        Me.wipSum = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.numSum = New System.Windows.Forms.NumericUpDown()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.lblMats = New System.Windows.Forms.Label()
        Me.lblWorks = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSum = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.wipCheck = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.PhoneCheck1 = New soldaro.pos.PhoneCheck()
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizPrimary.SuspendLayout()
        Me.wipSum.SuspendLayout()
        CType(Me.numSum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wipCheck.SuspendLayout()
        Me.SuspendLayout()
        '
        'wizPrimary
        '
        Me.wizPrimary.Controls.Add(Me.wipSum)
        Me.wizPrimary.Controls.Add(Me.wipCheck)
        Me.wizPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizPrimary.Location = New System.Drawing.Point(0, 0)
        Me.wizPrimary.Name = "wizPrimary"
        Me.wizPrimary.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipSum, Me.wipCheck})
        Me.wizPrimary.Size = New System.Drawing.Size(749, 513)
        Me.wizPrimary.Text = "Обмен баллов на скидку"
        Me.wizPrimary.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipSum
        '
        Me.wipSum.Controls.Add(Me.numSum)
        Me.wipSum.Controls.Add(Me.lblBalance)
        Me.wipSum.Controls.Add(Me.lblMats)
        Me.wipSum.Controls.Add(Me.lblWorks)
        Me.wipSum.Controls.Add(Me.Label7)
        Me.wipSum.Controls.Add(Me.Label6)
        Me.wipSum.Controls.Add(Me.Label4)
        Me.wipSum.Controls.Add(Me.Label2)
        Me.wipSum.Controls.Add(Me.lblSum)
        Me.wipSum.Controls.Add(Me.Label1)
        Me.wipSum.Name = "wipSum"
        Me.wipSum.Size = New System.Drawing.Size(689, 346)
        Me.wipSum.Text = "Сумма скидки"
        '
        'numSum
        '
        Me.numSum.DecimalPlaces = 2
        Me.numSum.Location = New System.Drawing.Point(278, 209)
        Me.numSum.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numSum.Name = "numSum"
        Me.numSum.Size = New System.Drawing.Size(120, 21)
        Me.numSum.TabIndex = 2
        Me.numSum.ThousandsSeparator = True
        '
        'lblBalance
        '
        Me.lblBalance.AutoSize = True
        Me.lblBalance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblBalance.Location = New System.Drawing.Point(278, 190)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(44, 13)
        Me.lblBalance.TabIndex = 1
        Me.lblBalance.Text = "Label2"
        '
        'lblMats
        '
        Me.lblMats.AutoSize = True
        Me.lblMats.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblMats.Location = New System.Drawing.Point(278, 132)
        Me.lblMats.Name = "lblMats"
        Me.lblMats.Size = New System.Drawing.Size(44, 13)
        Me.lblMats.TabIndex = 1
        Me.lblMats.Text = "Label2"
        '
        'lblWorks
        '
        Me.lblWorks.AutoSize = True
        Me.lblWorks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblWorks.Location = New System.Drawing.Point(278, 112)
        Me.lblWorks.Name = "lblWorks"
        Me.lblWorks.Size = New System.Drawing.Size(44, 13)
        Me.lblWorks.TabIndex = 1
        Me.lblWorks.Text = "Label2"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(212, 190)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Доступно:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(190, 211)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Использовать:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(203, 132)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Материалы:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(223, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Работы:"
        '
        'lblSum
        '
        Me.lblSum.AutoSize = True
        Me.lblSum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblSum.Location = New System.Drawing.Point(278, 89)
        Me.lblSum.Name = "lblSum"
        Me.lblSum.Size = New System.Drawing.Size(44, 13)
        Me.lblSum.TabIndex = 1
        Me.lblSum.Text = "Label2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(158, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Сумма заказ-наряда:"
        '
        'wipCheck
        '
        Me.wipCheck.AllowBack = False
        Me.wipCheck.AllowFinish = False
        Me.wipCheck.AllowNext = False
        Me.wipCheck.Controls.Add(Me.PhoneCheck1)
        Me.wipCheck.Name = "wipCheck"
        Me.wipCheck.Size = New System.Drawing.Size(689, 346)
        Me.wipCheck.Text = "Подтверждение..."
        '
        'PhoneCheck1
        '
        Me.PhoneCheck1.CanSMS = False
        Me.PhoneCheck1.Location = New System.Drawing.Point(89, 94)
        Me.PhoneCheck1.MessageTemplate = "Сообщите продавцу код {0} для подтверждения списания баллов"
        Me.PhoneCheck1.MonitorCallIntro = "Для подтверждения списания позвоните по номеру ниже (бесплатно)"
        Me.PhoneCheck1.MonitorSMSIntro = "Сообщите полученый код"
        Me.PhoneCheck1.Name = "PhoneCheck1"
        Me.PhoneCheck1.Reason = "Клиенту отправлено SMS сообщение с кодом подтверждения обмена бонусов на скидку"
        Me.PhoneCheck1.Size = New System.Drawing.Size(507, 232)
        Me.PhoneCheck1.TabIndex = 0
        '
        'frmNDiscountTypeBonuses
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(749, 513)
        Me.ControlBox = False
        Me.Controls.Add(Me.wizPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNDiscountTypeBonuses"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Использование бонусных баллов"
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizPrimary.ResumeLayout(False)
        Me.wipSum.ResumeLayout(False)
        Me.wipSum.PerformLayout()
        CType(Me.numSum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wipCheck.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents wizPrimary As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipSum As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents wipCheck As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents numSum As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMats As Label
    Friend WithEvents lblWorks As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblSum As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lblBalance As Label
    Friend WithEvents PhoneCheck1 As pos.PhoneCheck
End Class
