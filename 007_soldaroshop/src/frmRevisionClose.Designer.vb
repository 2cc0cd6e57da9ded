<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRevisionClose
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
        Me.WelcomeWizardPage1 = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.rbtAsRevision = New System.Windows.Forms.RadioButton()
        Me.rbtSetAsInvoice = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.wipPlaces = New DevExpress.XtraWizard.WizardPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rbtPlaceNone = New System.Windows.Forms.RadioButton()
        Me.rbtPlaceEntry = New System.Windows.Forms.RadioButton()
        Me.rbtPlaceReplaceAll = New System.Windows.Forms.RadioButton()
        Me.CompletionWizardPage1 = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.prgMain = New System.Windows.Forms.ProgressBar()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.wrkProgress = New System.ComponentModel.BackgroundWorker()
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardControl1.SuspendLayout()
        Me.WelcomeWizardPage1.SuspendLayout()
        Me.wipPlaces.SuspendLayout()
        Me.CompletionWizardPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WizardControl1
        '
        Me.WizardControl1.Controls.Add(Me.WelcomeWizardPage1)
        Me.WizardControl1.Controls.Add(Me.wipPlaces)
        Me.WizardControl1.Controls.Add(Me.CompletionWizardPage1)
        Me.WizardControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardControl1.Location = New System.Drawing.Point(0, 0)
        Me.WizardControl1.Name = "WizardControl1"
        Me.WizardControl1.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WelcomeWizardPage1, Me.wipPlaces, Me.CompletionWizardPage1})
        Me.WizardControl1.Size = New System.Drawing.Size(755, 537)
        Me.WizardControl1.Text = "Закрытие ревизии"
        Me.WizardControl1.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'WelcomeWizardPage1
        '
        Me.WelcomeWizardPage1.Controls.Add(Me.CheckBox1)
        Me.WelcomeWizardPage1.Controls.Add(Me.rbtAsRevision)
        Me.WelcomeWizardPage1.Controls.Add(Me.rbtSetAsInvoice)
        Me.WelcomeWizardPage1.Controls.Add(Me.Label1)
        Me.WelcomeWizardPage1.Name = "WelcomeWizardPage1"
        Me.WelcomeWizardPage1.Size = New System.Drawing.Size(695, 375)
        Me.WelcomeWizardPage1.Text = "Размещение остатков"
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Location = New System.Drawing.Point(198, 183)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(323, 17)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "Обновить политики поставок для перемещенных позиций"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'rbtAsRevision
        '
        Me.rbtAsRevision.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rbtAsRevision.AutoSize = True
        Me.rbtAsRevision.Checked = True
        Me.rbtAsRevision.Location = New System.Drawing.Point(175, 160)
        Me.rbtAsRevision.Name = "rbtAsRevision"
        Me.rbtAsRevision.Size = New System.Drawing.Size(351, 17)
        Me.rbtAsRevision.TabIndex = 1
        Me.rbtAsRevision.TabStop = True
        Me.rbtAsRevision.Text = "Переместить в отделы, согласно размещению (рекомендуется)"
        Me.rbtAsRevision.UseVisualStyleBackColor = True
        '
        'rbtSetAsInvoice
        '
        Me.rbtSetAsInvoice.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rbtSetAsInvoice.AutoSize = True
        Me.rbtSetAsInvoice.Enabled = False
        Me.rbtSetAsInvoice.Location = New System.Drawing.Point(175, 206)
        Me.rbtSetAsInvoice.Name = "rbtSetAsInvoice"
        Me.rbtSetAsInvoice.Size = New System.Drawing.Size(240, 17)
        Me.rbtSetAsInvoice.TabIndex = 1
        Me.rbtSetAsInvoice.Text = "Переместить согласно политики поставки"
        Me.rbtSetAsInvoice.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(83, 126)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(531, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "В ревизии задействованы остатки с нескольких складов. Где разместить остатки по " & _
    "итогам ревизии?"
        '
        'wipPlaces
        '
        Me.wipPlaces.Controls.Add(Me.Label2)
        Me.wipPlaces.Controls.Add(Me.rbtPlaceNone)
        Me.wipPlaces.Controls.Add(Me.rbtPlaceEntry)
        Me.wipPlaces.Controls.Add(Me.rbtPlaceReplaceAll)
        Me.wipPlaces.Name = "wipPlaces"
        Me.wipPlaces.Size = New System.Drawing.Size(695, 375)
        Me.wipPlaces.Text = "Сведения о размещении"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(114, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(464, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Что сделать со сведениями о размещении товаров полученных по результатам ревизии?"
        '
        'rbtPlaceNone
        '
        Me.rbtPlaceNone.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rbtPlaceNone.AutoSize = True
        Me.rbtPlaceNone.Location = New System.Drawing.Point(190, 207)
        Me.rbtPlaceNone.Name = "rbtPlaceNone"
        Me.rbtPlaceNone.Size = New System.Drawing.Size(95, 17)
        Me.rbtPlaceNone.TabIndex = 0
        Me.rbtPlaceNone.TabStop = True
        Me.rbtPlaceNone.Text = "Не обновлять"
        Me.rbtPlaceNone.UseVisualStyleBackColor = True
        '
        'rbtPlaceEntry
        '
        Me.rbtPlaceEntry.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rbtPlaceEntry.AutoSize = True
        Me.rbtPlaceEntry.Location = New System.Drawing.Point(190, 184)
        Me.rbtPlaceEntry.Name = "rbtPlaceEntry"
        Me.rbtPlaceEntry.Size = New System.Drawing.Size(261, 17)
        Me.rbtPlaceEntry.TabIndex = 0
        Me.rbtPlaceEntry.TabStop = True
        Me.rbtPlaceEntry.Text = "Обновить только задействованные в ревизии"
        Me.rbtPlaceEntry.UseVisualStyleBackColor = True
        '
        'rbtPlaceReplaceAll
        '
        Me.rbtPlaceReplaceAll.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rbtPlaceReplaceAll.AutoSize = True
        Me.rbtPlaceReplaceAll.Checked = True
        Me.rbtPlaceReplaceAll.Location = New System.Drawing.Point(190, 161)
        Me.rbtPlaceReplaceAll.Name = "rbtPlaceReplaceAll"
        Me.rbtPlaceReplaceAll.Size = New System.Drawing.Size(302, 17)
        Me.rbtPlaceReplaceAll.TabIndex = 0
        Me.rbtPlaceReplaceAll.TabStop = True
        Me.rbtPlaceReplaceAll.Text = "Полностью заменить сведения о размещении товаров"
        Me.rbtPlaceReplaceAll.UseVisualStyleBackColor = True
        '
        'CompletionWizardPage1
        '
        Me.CompletionWizardPage1.AllowBack = False
        Me.CompletionWizardPage1.AllowCancel = False
        Me.CompletionWizardPage1.AllowFinish = False
        Me.CompletionWizardPage1.AllowNext = False
        Me.CompletionWizardPage1.Controls.Add(Me.prgMain)
        Me.CompletionWizardPage1.Controls.Add(Me.lblStatus)
        Me.CompletionWizardPage1.Name = "CompletionWizardPage1"
        Me.CompletionWizardPage1.Size = New System.Drawing.Size(695, 375)
        Me.CompletionWizardPage1.Text = "Пожалуйста, подождите..."
        '
        'prgMain
        '
        Me.prgMain.Location = New System.Drawing.Point(63, 184)
        Me.prgMain.Name = "prgMain"
        Me.prgMain.Size = New System.Drawing.Size(565, 18)
        Me.prgMain.TabIndex = 1
        Me.prgMain.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStatus.Location = New System.Drawing.Point(3, 163)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(689, 18)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Text = "..."
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'wrkProgress
        '
        '
        'frmRevisionClose
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(755, 537)
        Me.ControlBox = False
        Me.Controls.Add(Me.WizardControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRevisionClose"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Закрытие ревизии"
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardControl1.ResumeLayout(False)
        Me.WelcomeWizardPage1.ResumeLayout(False)
        Me.WelcomeWizardPage1.PerformLayout()
        Me.wipPlaces.ResumeLayout(False)
        Me.wipPlaces.PerformLayout()
        Me.CompletionWizardPage1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WizardControl1 As DevExpress.XtraWizard.WizardControl
    Friend WithEvents WelcomeWizardPage1 As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents wipPlaces As DevExpress.XtraWizard.WizardPage
    Friend WithEvents CompletionWizardPage1 As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents rbtAsRevision As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents rbtSetAsInvoice As System.Windows.Forms.RadioButton
    Friend WithEvents rbtPlaceNone As System.Windows.Forms.RadioButton
    Friend WithEvents rbtPlaceEntry As System.Windows.Forms.RadioButton
    Friend WithEvents rbtPlaceReplaceAll As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents wrkProgress As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents prgMain As System.Windows.Forms.ProgressBar
End Class
