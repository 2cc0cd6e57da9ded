<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCardOperationMoney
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
        Me.wipMode = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbtAcq = New System.Windows.Forms.RadioButton()
        Me.rbtNal = New System.Windows.Forms.RadioButton()
        Me.wipSum = New DevExpress.XtraWizard.WizardPage()
        Me.numSum = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.wipKKM = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.wipAcquaring = New DevExpress.XtraWizard.WizardPage()
        Me.ProgressPanel1 = New DevExpress.XtraWaitForm.ProgressPanel()
        Me.wrkDo = New System.ComponentModel.BackgroundWorker()
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizPrimary.SuspendLayout()
        Me.wipMode.SuspendLayout()
        Me.wipSum.SuspendLayout()
        CType(Me.numSum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wipAcquaring.SuspendLayout()
        Me.SuspendLayout()
        '
        'wizPrimary
        '
        Me.wizPrimary.Controls.Add(Me.wipMode)
        Me.wizPrimary.Controls.Add(Me.wipSum)
        Me.wizPrimary.Controls.Add(Me.wipKKM)
        Me.wizPrimary.Controls.Add(Me.wipAcquaring)
        Me.wizPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizPrimary.Location = New System.Drawing.Point(3, 3)
        Me.wizPrimary.Name = "wizPrimary"
        Me.wizPrimary.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipMode, Me.wipSum, Me.wipAcquaring, Me.wipKKM})
        Me.wizPrimary.Size = New System.Drawing.Size(632, 435)
        Me.wizPrimary.Text = "Пополнение счета деньгами"
        Me.wizPrimary.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipMode
        '
        Me.wipMode.Controls.Add(Me.Label1)
        Me.wipMode.Controls.Add(Me.rbtAcq)
        Me.wipMode.Controls.Add(Me.rbtNal)
        Me.wipMode.Name = "wipMode"
        Me.wipMode.Size = New System.Drawing.Size(572, 268)
        Me.wipMode.Text = "Вид оплаты"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(81, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(407, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Укажите вариант оплаты, которым необходимо выполнить пополнение счета"
        '
        'rbtAcq
        '
        Me.rbtAcq.AutoSize = True
        Me.rbtAcq.Enabled = False
        Me.rbtAcq.Location = New System.Drawing.Point(216, 141)
        Me.rbtAcq.Name = "rbtAcq"
        Me.rbtAcq.Size = New System.Drawing.Size(117, 17)
        Me.rbtAcq.TabIndex = 1
        Me.rbtAcq.Text = "Банковская карта"
        Me.rbtAcq.UseVisualStyleBackColor = True
        '
        'rbtNal
        '
        Me.rbtNal.AutoSize = True
        Me.rbtNal.Checked = True
        Me.rbtNal.Location = New System.Drawing.Point(216, 119)
        Me.rbtNal.Name = "rbtNal"
        Me.rbtNal.Size = New System.Drawing.Size(76, 17)
        Me.rbtNal.TabIndex = 0
        Me.rbtNal.TabStop = True
        Me.rbtNal.Text = "Наличные"
        Me.rbtNal.UseVisualStyleBackColor = True
        '
        'wipSum
        '
        Me.wipSum.Controls.Add(Me.numSum)
        Me.wipSum.Controls.Add(Me.Label3)
        Me.wipSum.Controls.Add(Me.Label2)
        Me.wipSum.Name = "wipSum"
        Me.wipSum.Size = New System.Drawing.Size(572, 268)
        Me.wipSum.Text = "Сумма пополнения"
        '
        'numSum
        '
        Me.numSum.DecimalPlaces = 2
        Me.numSum.Location = New System.Drawing.Point(224, 115)
        Me.numSum.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.numSum.Name = "numSum"
        Me.numSum.Size = New System.Drawing.Size(87, 21)
        Me.numSum.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(317, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "руб."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(176, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Сумма:"
        '
        'wipKKM
        '
        Me.wipKKM.AllowBack = False
        Me.wipKKM.AllowCancel = False
        Me.wipKKM.Name = "wipKKM"
        Me.wipKKM.Size = New System.Drawing.Size(572, 268)
        Me.wipKKM.Text = "Сводка"
        '
        'wipAcquaring
        '
        Me.wipAcquaring.AllowBack = False
        Me.wipAcquaring.AllowCancel = False
        Me.wipAcquaring.AllowFinish = False
        Me.wipAcquaring.AllowNext = False
        Me.wipAcquaring.Controls.Add(Me.ProgressPanel1)
        Me.wipAcquaring.Name = "wipAcquaring"
        Me.wipAcquaring.Size = New System.Drawing.Size(572, 268)
        Me.wipAcquaring.Text = "Проведение..."
        '
        'ProgressPanel1
        '
        Me.ProgressPanel1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ProgressPanel1.Appearance.Options.UseBackColor = True
        Me.ProgressPanel1.AppearanceCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ProgressPanel1.AppearanceCaption.Options.UseFont = True
        Me.ProgressPanel1.AppearanceDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ProgressPanel1.AppearanceDescription.Options.UseFont = True
        Me.ProgressPanel1.BarAnimationElementThickness = 2
        Me.ProgressPanel1.Caption = "Выполнение операции"
        Me.ProgressPanel1.Description = "Следуйте указаниям на банковском терминале"
        Me.ProgressPanel1.Location = New System.Drawing.Point(137, 86)
        Me.ProgressPanel1.Name = "ProgressPanel1"
        Me.ProgressPanel1.Size = New System.Drawing.Size(317, 66)
        Me.ProgressPanel1.TabIndex = 0
        Me.ProgressPanel1.Text = "ProgressPanel1"
        '
        'wrkDo
        '
        '
        'frmCardOperationMoney
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(638, 441)
        Me.ControlBox = False
        Me.Controls.Add(Me.wizPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCardOperationMoney"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Пополнение счета"
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizPrimary.ResumeLayout(False)
        Me.wipMode.ResumeLayout(False)
        Me.wipMode.PerformLayout()
        Me.wipSum.ResumeLayout(False)
        Me.wipSum.PerformLayout()
        CType(Me.numSum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wipAcquaring.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wizPrimary As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipMode As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbtAcq As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNal As System.Windows.Forms.RadioButton
    Friend WithEvents wipSum As DevExpress.XtraWizard.WizardPage
    Friend WithEvents wipKKM As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents numSum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents wipAcquaring As DevExpress.XtraWizard.WizardPage
    Friend WithEvents ProgressPanel1 As DevExpress.XtraWaitForm.ProgressPanel
    Friend WithEvents wrkDo As System.ComponentModel.BackgroundWorker
End Class
