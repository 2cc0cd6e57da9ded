<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashProblemRegister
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
        Me.wipContract = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.treeDevisions = New System.Windows.Forms.TreeView()
        Me.wipData = New DevExpress.XtraWizard.WizardPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.numSumm = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbMode = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.calDate = New System.Windows.Forms.DateTimePicker()
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizPrimary.SuspendLayout()
        Me.wipContract.SuspendLayout()
        Me.wipData.SuspendLayout()
        CType(Me.numSumm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'wizPrimary
        '
        Me.wizPrimary.Controls.Add(Me.wipContract)
        Me.wizPrimary.Controls.Add(Me.wipData)
        Me.wizPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizPrimary.FinishText = "Добавить"
        Me.wizPrimary.Location = New System.Drawing.Point(0, 0)
        Me.wizPrimary.Name = "wizPrimary"
        Me.wizPrimary.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipContract, Me.wipData})
        Me.wizPrimary.Size = New System.Drawing.Size(646, 479)
        Me.wizPrimary.Text = "Регистрация расхождения по кассе"
        Me.wizPrimary.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipContract
        '
        Me.wipContract.Controls.Add(Me.treeDevisions)
        Me.wipContract.Name = "wipContract"
        Me.wipContract.Size = New System.Drawing.Size(586, 312)
        Me.wipContract.Text = "Укажите отдел по которому зафиксированы расхождения"
        '
        'treeDevisions
        '
        Me.treeDevisions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeDevisions.Location = New System.Drawing.Point(0, 0)
        Me.treeDevisions.Name = "treeDevisions"
        Me.treeDevisions.Size = New System.Drawing.Size(586, 312)
        Me.treeDevisions.TabIndex = 0
        '
        'wipData
        '
        Me.wipData.Controls.Add(Me.calDate)
        Me.wipData.Controls.Add(Me.Label3)
        Me.wipData.Controls.Add(Me.Label2)
        Me.wipData.Controls.Add(Me.txtComment)
        Me.wipData.Controls.Add(Me.numSumm)
        Me.wipData.Controls.Add(Me.Label1)
        Me.wipData.Controls.Add(Me.cmbMode)
        Me.wipData.Name = "wipData"
        Me.wipData.Size = New System.Drawing.Size(586, 312)
        Me.wipData.Text = "Атрибуты проблемы"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(41, 157)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Комментарий:"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(125, 154)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(416, 21)
        Me.txtComment.TabIndex = 3
        '
        'numSumm
        '
        Me.numSumm.DecimalPlaces = 2
        Me.numSumm.Location = New System.Drawing.Point(296, 127)
        Me.numSumm.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.numSumm.Name = "numSumm"
        Me.numSumm.Size = New System.Drawing.Size(120, 21)
        Me.numSumm.TabIndex = 2
        Me.numSumm.ThousandsSeparator = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(235, 130)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "на сумму:"
        '
        'cmbMode
        '
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode.FormattingEnabled = True
        Me.cmbMode.Items.AddRange(New Object() {"Недостача", "Излишки"})
        Me.cmbMode.Location = New System.Drawing.Point(125, 127)
        Me.cmbMode.Name = "cmbMode"
        Me.cmbMode.Size = New System.Drawing.Size(104, 21)
        Me.cmbMode.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(29, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Дата проблемы:"
        '
        'calDate
        '
        Me.calDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calDate.Location = New System.Drawing.Point(125, 99)
        Me.calDate.MinDate = New Date(2018, 1, 1, 0, 0, 0, 0)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New System.Drawing.Size(104, 21)
        Me.calDate.TabIndex = 5
        '
        'frmCashProblemRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(646, 479)
        Me.ControlBox = False
        Me.Controls.Add(Me.wizPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCashProblemRegister"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Регистрация проблемы по кассе"
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizPrimary.ResumeLayout(False)
        Me.wipContract.ResumeLayout(False)
        Me.wipData.ResumeLayout(False)
        Me.wipData.PerformLayout()
        CType(Me.numSumm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wizPrimary As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipContract As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents wipData As DevExpress.XtraWizard.WizardPage
    Friend WithEvents treeDevisions As System.Windows.Forms.TreeView
    Friend WithEvents numSumm As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
