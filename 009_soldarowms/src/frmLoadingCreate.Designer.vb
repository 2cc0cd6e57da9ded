<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoadingCreate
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
        Me.wipSelectTask = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.WizardPage1 = New DevExpress.XtraWizard.WizardPage()
        Me.CompletionWizardPage1 = New DevExpress.XtraWizard.CompletionWizardPage()
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizPrimary.SuspendLayout()
        Me.SuspendLayout()
        '
        'wizPrimary
        '
        Me.wizPrimary.Controls.Add(Me.wipSelectTask)
        Me.wizPrimary.Controls.Add(Me.WizardPage1)
        Me.wizPrimary.Controls.Add(Me.CompletionWizardPage1)
        Me.wizPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizPrimary.Location = New System.Drawing.Point(0, 0)
        Me.wizPrimary.Name = "wizPrimary"
        Me.wizPrimary.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipSelectTask, Me.WizardPage1, Me.CompletionWizardPage1})
        Me.wizPrimary.Size = New System.Drawing.Size(819, 594)
        Me.wizPrimary.Text = "Погрузка"
        Me.wizPrimary.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipSelectTask
        '
        Me.wipSelectTask.Name = "wipSelectTask"
        Me.wipSelectTask.Size = New System.Drawing.Size(759, 426)
        Me.wipSelectTask.Text = "Выбор погрузки"
        '
        'WizardPage1
        '
        Me.WizardPage1.Name = "WizardPage1"
        Me.WizardPage1.Size = New System.Drawing.Size(759, 426)
        '
        'CompletionWizardPage1
        '
        Me.CompletionWizardPage1.Name = "CompletionWizardPage1"
        Me.CompletionWizardPage1.Size = New System.Drawing.Size(759, 426)
        '
        'frmLoadingCreate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(819, 594)
        Me.ControlBox = False
        Me.Controls.Add(Me.wizPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLoadingCreate"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Задача погрузки"
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizPrimary.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents wizPrimary As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipSelectTask As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents WizardPage1 As DevExpress.XtraWizard.WizardPage
    Friend WithEvents CompletionWizardPage1 As DevExpress.XtraWizard.CompletionWizardPage
End Class
