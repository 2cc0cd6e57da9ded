<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateNaryadDops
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
        Me.wipContract = New DevExpress.XtraWizard.WizardPage()
        Me.ctrlCont = New soldaro.autoservice.ctrlContractSelect()
        Me.wipSchedule = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.wipCar = New DevExpress.XtraWizard.WizardPage()
        Me.ModelSelect = New soldaro.pos.ModelSelect()
        Me.chkUnregister = New System.Windows.Forms.CheckBox()
        Me.ctrlCar = New soldaro.autoservice.ctrlCarSelect()
        Me.wipClient = New DevExpress.XtraWizard.WizardPage()
        Me.ctrlClients = New soldaro.autoservice.ctrlClientSelect()
        Me.wipWorkAt = New DevExpress.XtraWizard.WizardPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rbtDevOther = New System.Windows.Forms.RadioButton()
        Me.rbtDevThis = New System.Windows.Forms.RadioButton()
        Me.treeWorkAt = New System.Windows.Forms.TreeView()
        Me.CtrlMasterSelect1 = New soldaro.autoservice.ctrlMasterSelect()
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizPrimary.SuspendLayout()
        Me.wipContract.SuspendLayout()
        Me.wipSchedule.SuspendLayout()
        Me.wipCar.SuspendLayout()
        Me.wipClient.SuspendLayout()
        Me.wipWorkAt.SuspendLayout()
        Me.SuspendLayout()
        '
        'wizPrimary
        '
        Me.wizPrimary.Controls.Add(Me.wipContract)
        Me.wizPrimary.Controls.Add(Me.wipSchedule)
        Me.wizPrimary.Controls.Add(Me.wipCar)
        Me.wizPrimary.Controls.Add(Me.wipClient)
        Me.wizPrimary.Controls.Add(Me.wipWorkAt)
        Me.wizPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizPrimary.FinishText = "Создать"
        Me.wizPrimary.Location = New System.Drawing.Point(0, 0)
        Me.wizPrimary.Name = "wizPrimary"
        Me.wizPrimary.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipClient, Me.wipContract, Me.wipCar, Me.wipWorkAt, Me.wipSchedule})
        Me.wizPrimary.Size = New System.Drawing.Size(966, 626)
        Me.wizPrimary.Text = "Создание заказ-наряда"
        Me.wizPrimary.UseAcceptButton = False
        Me.wizPrimary.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipContract
        '
        Me.wipContract.Controls.Add(Me.ctrlCont)
        Me.wipContract.Name = "wipContract"
        Me.wipContract.Size = New System.Drawing.Size(906, 459)
        Me.wipContract.Text = "Укажите договор по которому осуществляются работы"
        '
        'ctrlCont
        '
        Me.ctrlCont.AllowExtenedContracts = True
        Me.ctrlCont.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlCont.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ctrlCont.Location = New System.Drawing.Point(0, 0)
        Me.ctrlCont.Name = "ctrlCont"
        Me.ctrlCont.Size = New System.Drawing.Size(906, 459)
        Me.ctrlCont.TabIndex = 0
        '
        'wipSchedule
        '
        Me.wipSchedule.Controls.Add(Me.CtrlMasterSelect1)
        Me.wipSchedule.Name = "wipSchedule"
        Me.wipSchedule.Size = New System.Drawing.Size(906, 459)
        Me.wipSchedule.Text = "Ответственный мастер-приемщик"
        '
        'wipCar
        '
        Me.wipCar.Controls.Add(Me.ModelSelect)
        Me.wipCar.Controls.Add(Me.chkUnregister)
        Me.wipCar.Controls.Add(Me.ctrlCar)
        Me.wipCar.Name = "wipCar"
        Me.wipCar.Size = New System.Drawing.Size(906, 459)
        Me.wipCar.Text = "Автомобиль"
        '
        'ModelSelect
        '
        Me.ModelSelect.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ModelSelect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ModelSelect.Location = New System.Drawing.Point(134, 157)
        Me.ModelSelect.Name = "ModelSelect"
        Me.ModelSelect.Size = New System.Drawing.Size(554, 137)
        Me.ModelSelect.TabIndex = 4
        Me.ModelSelect.Visible = False
        '
        'chkUnregister
        '
        Me.chkUnregister.AutoSize = True
        Me.chkUnregister.Location = New System.Drawing.Point(0, 444)
        Me.chkUnregister.Name = "chkUnregister"
        Me.chkUnregister.Size = New System.Drawing.Size(218, 17)
        Me.chkUnregister.TabIndex = 3
        Me.chkUnregister.Text = "Без регистрации автомобиля клиента"
        Me.chkUnregister.UseVisualStyleBackColor = True
        Me.chkUnregister.Visible = False
        '
        'ctrlCar
        '
        Me.ctrlCar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctrlCar.Location = New System.Drawing.Point(0, 3)
        Me.ctrlCar.Name = "ctrlCar"
        Me.ctrlCar.Size = New System.Drawing.Size(906, 430)
        Me.ctrlCar.TabIndex = 0
        '
        'wipClient
        '
        Me.wipClient.Controls.Add(Me.ctrlClients)
        Me.wipClient.Name = "wipClient"
        Me.wipClient.Size = New System.Drawing.Size(906, 459)
        Me.wipClient.Text = "Укажите заказчика"
        '
        'ctrlClients
        '
        Me.ctrlClients.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlClients.Location = New System.Drawing.Point(0, 0)
        Me.ctrlClients.Name = "ctrlClients"
        Me.ctrlClients.Size = New System.Drawing.Size(906, 459)
        Me.ctrlClients.TabIndex = 0
        '
        'wipWorkAt
        '
        Me.wipWorkAt.Controls.Add(Me.Label2)
        Me.wipWorkAt.Controls.Add(Me.rbtDevOther)
        Me.wipWorkAt.Controls.Add(Me.rbtDevThis)
        Me.wipWorkAt.Controls.Add(Me.treeWorkAt)
        Me.wipWorkAt.Name = "wipWorkAt"
        Me.wipWorkAt.Size = New System.Drawing.Size(906, 459)
        Me.wipWorkAt.Text = "Место выполнения работ"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(135, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(629, 32)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Укажите место выполнения работ. Сотрудники выбранного подразделения смогут управля" & _
    "ть ходом выполнения работ по данному заказ-наряду."
        '
        'rbtDevOther
        '
        Me.rbtDevOther.AutoSize = True
        Me.rbtDevOther.Location = New System.Drawing.Point(138, 136)
        Me.rbtDevOther.Name = "rbtDevOther"
        Me.rbtDevOther.Size = New System.Drawing.Size(156, 17)
        Me.rbtDevOther.TabIndex = 1
        Me.rbtDevOther.TabStop = True
        Me.rbtDevOther.Text = "В другом подразделении:"
        Me.rbtDevOther.UseVisualStyleBackColor = True
        '
        'rbtDevThis
        '
        Me.rbtDevThis.AutoSize = True
        Me.rbtDevThis.Location = New System.Drawing.Point(138, 104)
        Me.rbtDevThis.Name = "rbtDevThis"
        Me.rbtDevThis.Size = New System.Drawing.Size(188, 17)
        Me.rbtDevThis.TabIndex = 1
        Me.rbtDevThis.TabStop = True
        Me.rbtDevThis.Text = "В текущем подразделении ({0})"
        Me.rbtDevThis.UseVisualStyleBackColor = True
        '
        'treeWorkAt
        '
        Me.treeWorkAt.Enabled = False
        Me.treeWorkAt.Location = New System.Drawing.Point(138, 159)
        Me.treeWorkAt.Name = "treeWorkAt"
        Me.treeWorkAt.Size = New System.Drawing.Size(626, 262)
        Me.treeWorkAt.TabIndex = 0
        '
        'CtrlMasterSelect1
        '
        Me.CtrlMasterSelect1.Location = New System.Drawing.Point(149, 39)
        Me.CtrlMasterSelect1.Name = "CtrlMasterSelect1"
        Me.CtrlMasterSelect1.Size = New System.Drawing.Size(609, 380)
        Me.CtrlMasterSelect1.TabIndex = 1
        '
        'frmCreateNaryadDops
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(966, 626)
        Me.ControlBox = False
        Me.Controls.Add(Me.wizPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCreateNaryadDops"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Создание наряд-заказа"
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizPrimary.ResumeLayout(False)
        Me.wipContract.ResumeLayout(False)
        Me.wipSchedule.ResumeLayout(False)
        Me.wipCar.ResumeLayout(False)
        Me.wipCar.PerformLayout()
        Me.wipClient.ResumeLayout(False)
        Me.wipWorkAt.ResumeLayout(False)
        Me.wipWorkAt.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wizPrimary As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipContract As DevExpress.XtraWizard.WizardPage
    Friend WithEvents wipSchedule As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents wipCar As DevExpress.XtraWizard.WizardPage
    Friend WithEvents wipClient As DevExpress.XtraWizard.WizardPage
    Friend WithEvents wipWorkAt As DevExpress.XtraWizard.WizardPage
    Friend WithEvents treeWorkAt As System.Windows.Forms.TreeView
    Friend WithEvents rbtDevOther As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDevThis As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ctrlClients As soldaro.autoservice.ctrlClientSelect
    Friend WithEvents ctrlCont As soldaro.autoservice.ctrlContractSelect
    Friend WithEvents ctrlCar As soldaro.autoservice.ctrlCarSelect
    Friend WithEvents ModelSelect As soldaro.pos.ModelSelect
    Friend WithEvents chkUnregister As System.Windows.Forms.CheckBox
    Friend WithEvents CtrlMasterSelect1 As ctrlMasterSelect
End Class
