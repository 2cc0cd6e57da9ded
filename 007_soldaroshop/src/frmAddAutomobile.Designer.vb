<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddAutomobile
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
        Me.components = New System.ComponentModel.Container()
        Me.wizPrimary = New DevExpress.XtraWizard.WizardControl()
        Me.wipVIN = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.lblVinProblem = New System.Windows.Forms.Label()
        Me.lblProblem = New System.Windows.Forms.Label()
        Me.lnkModel = New System.Windows.Forms.LinkLabel()
        Me.lblNumberError = New System.Windows.Forms.Label()
        Me.lblMark = New System.Windows.Forms.Label()
        Me.txtVIN = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.wipAdditionalSettings = New DevExpress.XtraWizard.WizardPage()
        Me.chkBlock = New System.Windows.Forms.CheckBox()
        Me.chkIsTest = New System.Windows.Forms.CheckBox()
        Me.txtQuickSearch = New System.Windows.Forms.TextBox()
        Me.chkAutoNew = New System.Windows.Forms.CheckBox()
        Me.numPrice = New System.Windows.Forms.NumericUpDown()
        Me.cmbYear = New System.Windows.Forms.ComboBox()
        Me.cmbComplectation = New System.Windows.Forms.ComboBox()
        Me.cmbColor = New System.Windows.Forms.ComboBox()
        Me.txtEngine = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblAutomobile = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.errProv = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizPrimary.SuspendLayout()
        Me.wipVIN.SuspendLayout()
        Me.wipAdditionalSettings.SuspendLayout()
        CType(Me.numPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'wizPrimary
        '
        Me.wizPrimary.Controls.Add(Me.wipVIN)
        Me.wizPrimary.Controls.Add(Me.wipAdditionalSettings)
        Me.wizPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizPrimary.FinishText = "OK"
        Me.wizPrimary.Location = New System.Drawing.Point(0, 0)
        Me.wizPrimary.Name = "wizPrimary"
        Me.wizPrimary.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipVIN, Me.wipAdditionalSettings})
        Me.wizPrimary.Size = New System.Drawing.Size(736, 504)
        Me.wizPrimary.Text = "Регистрация автомобиля"
        Me.wizPrimary.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipVIN
        '
        Me.wipVIN.AllowNext = False
        Me.wipVIN.Controls.Add(Me.lblVinProblem)
        Me.wipVIN.Controls.Add(Me.lblProblem)
        Me.wipVIN.Controls.Add(Me.lnkModel)
        Me.wipVIN.Controls.Add(Me.lblNumberError)
        Me.wipVIN.Controls.Add(Me.lblMark)
        Me.wipVIN.Controls.Add(Me.txtVIN)
        Me.wipVIN.Controls.Add(Me.Label1)
        Me.wipVIN.Name = "wipVIN"
        Me.wipVIN.Size = New System.Drawing.Size(676, 337)
        Me.wipVIN.Text = "Введите VIN-код автомобиля"
        '
        'lblVinProblem
        '
        Me.lblVinProblem.ForeColor = System.Drawing.Color.Firebrick
        Me.lblVinProblem.Location = New System.Drawing.Point(437, 137)
        Me.lblVinProblem.Name = "lblVinProblem"
        Me.lblVinProblem.Size = New System.Drawing.Size(187, 64)
        Me.lblVinProblem.TabIndex = 7
        Me.lblVinProblem.Text = "Описание проблемы VIN кода"
        Me.lblVinProblem.Visible = False
        '
        'lblProblem
        '
        Me.lblProblem.Location = New System.Drawing.Point(239, 183)
        Me.lblProblem.Name = "lblProblem"
        Me.lblProblem.Size = New System.Drawing.Size(195, 120)
        Me.lblProblem.TabIndex = 6
        Me.lblProblem.Text = "Label2"
        Me.lblProblem.Visible = False
        '
        'lnkModel
        '
        Me.lnkModel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lnkModel.AutoSize = True
        Me.lnkModel.Enabled = False
        Me.lnkModel.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkModel.Location = New System.Drawing.Point(239, 161)
        Me.lnkModel.Name = "lnkModel"
        Me.lnkModel.Size = New System.Drawing.Size(112, 13)
        Me.lnkModel.TabIndex = 1
        Me.lnkModel.TabStop = True
        Me.lnkModel.Text = "Неизвестная модель"
        '
        'lblNumberError
        '
        Me.lblNumberError.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNumberError.AutoSize = True
        Me.lblNumberError.ForeColor = System.Drawing.Color.DimGray
        Me.lblNumberError.Location = New System.Drawing.Point(336, 107)
        Me.lblNumberError.Name = "lblNumberError"
        Me.lblNumberError.Size = New System.Drawing.Size(132, 13)
        Me.lblNumberError.TabIndex = 4
        Me.lblNumberError.Text = "Не верный номер кузова"
        Me.lblNumberError.Visible = False
        '
        'lblMark
        '
        Me.lblMark.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMark.AutoSize = True
        Me.lblMark.ForeColor = System.Drawing.Color.DimGray
        Me.lblMark.Location = New System.Drawing.Point(187, 107)
        Me.lblMark.Name = "lblMark"
        Me.lblMark.Size = New System.Drawing.Size(105, 13)
        Me.lblMark.TabIndex = 4
        Me.lblMark.Text = "Неизвестная марка"
        '
        'txtVIN
        '
        Me.txtVIN.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtVIN.AsciiOnly = True
        Me.txtVIN.Font = New System.Drawing.Font("Consolas", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtVIN.Location = New System.Drawing.Point(190, 126)
        Me.txtVIN.Mask = "aaa-aaaaaaa-a000000"
        Me.txtVIN.Name = "txtVIN"
        Me.txtVIN.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtVIN.Size = New System.Drawing.Size(241, 32)
        Me.txtVIN.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(156, 134)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "VIN:"
        '
        'wipAdditionalSettings
        '
        Me.wipAdditionalSettings.Controls.Add(Me.chkBlock)
        Me.wipAdditionalSettings.Controls.Add(Me.chkIsTest)
        Me.wipAdditionalSettings.Controls.Add(Me.txtQuickSearch)
        Me.wipAdditionalSettings.Controls.Add(Me.chkAutoNew)
        Me.wipAdditionalSettings.Controls.Add(Me.numPrice)
        Me.wipAdditionalSettings.Controls.Add(Me.cmbYear)
        Me.wipAdditionalSettings.Controls.Add(Me.cmbComplectation)
        Me.wipAdditionalSettings.Controls.Add(Me.cmbColor)
        Me.wipAdditionalSettings.Controls.Add(Me.txtEngine)
        Me.wipAdditionalSettings.Controls.Add(Me.Label8)
        Me.wipAdditionalSettings.Controls.Add(Me.Label7)
        Me.wipAdditionalSettings.Controls.Add(Me.Label3)
        Me.wipAdditionalSettings.Controls.Add(Me.Label4)
        Me.wipAdditionalSettings.Controls.Add(Me.Label6)
        Me.wipAdditionalSettings.Controls.Add(Me.lblAutomobile)
        Me.wipAdditionalSettings.Controls.Add(Me.Label5)
        Me.wipAdditionalSettings.Controls.Add(Me.Label2)
        Me.wipAdditionalSettings.Name = "wipAdditionalSettings"
        Me.wipAdditionalSettings.Size = New System.Drawing.Size(676, 337)
        Me.wipAdditionalSettings.Text = "Дополнительные атрибуты автомобиля"
        '
        'chkBlock
        '
        Me.chkBlock.AutoSize = True
        Me.chkBlock.Location = New System.Drawing.Point(190, 244)
        Me.chkBlock.Name = "chkBlock"
        Me.chkBlock.Size = New System.Drawing.Size(110, 17)
        Me.chkBlock.TabIndex = 7
        Me.chkBlock.Text = "Запрет продажи"
        Me.chkBlock.UseVisualStyleBackColor = True
        '
        'chkIsTest
        '
        Me.chkIsTest.AutoSize = True
        Me.chkIsTest.Location = New System.Drawing.Point(190, 221)
        Me.chkIsTest.Name = "chkIsTest"
        Me.chkIsTest.Size = New System.Drawing.Size(84, 17)
        Me.chkIsTest.TabIndex = 7
        Me.chkIsTest.Text = "Тест-драйв"
        Me.chkIsTest.UseVisualStyleBackColor = True
        '
        'txtQuickSearch
        '
        Me.txtQuickSearch.Location = New System.Drawing.Point(483, 154)
        Me.txtQuickSearch.Name = "txtQuickSearch"
        Me.txtQuickSearch.Size = New System.Drawing.Size(58, 21)
        Me.txtQuickSearch.TabIndex = 6
        '
        'chkAutoNew
        '
        Me.chkAutoNew.AutoSize = True
        Me.chkAutoNew.Checked = True
        Me.chkAutoNew.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoNew.Location = New System.Drawing.Point(190, 284)
        Me.chkAutoNew.Name = "chkAutoNew"
        Me.chkAutoNew.Size = New System.Drawing.Size(287, 17)
        Me.chkAutoNew.TabIndex = 5
        Me.chkAutoNew.Text = "Добавить еще один автомобиль после завершения"
        Me.chkAutoNew.UseVisualStyleBackColor = True
        '
        'numPrice
        '
        Me.numPrice.DecimalPlaces = 2
        Me.numPrice.Location = New System.Drawing.Point(190, 184)
        Me.numPrice.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.numPrice.Name = "numPrice"
        Me.numPrice.Size = New System.Drawing.Size(120, 21)
        Me.numPrice.TabIndex = 4
        Me.numPrice.ThousandsSeparator = True
        '
        'cmbYear
        '
        Me.cmbYear.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.FormattingEnabled = True
        Me.cmbYear.Location = New System.Drawing.Point(190, 100)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(86, 21)
        Me.cmbYear.TabIndex = 1
        '
        'cmbComplectation
        '
        Me.cmbComplectation.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbComplectation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComplectation.FormattingEnabled = True
        Me.cmbComplectation.Location = New System.Drawing.Point(190, 73)
        Me.cmbComplectation.Name = "cmbComplectation"
        Me.cmbComplectation.Size = New System.Drawing.Size(287, 21)
        Me.cmbComplectation.TabIndex = 0
        '
        'cmbColor
        '
        Me.cmbColor.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColor.FormattingEnabled = True
        Me.cmbColor.Location = New System.Drawing.Point(190, 154)
        Me.cmbColor.Name = "cmbColor"
        Me.cmbColor.Size = New System.Drawing.Size(287, 21)
        Me.cmbColor.TabIndex = 3
        '
        'txtEngine
        '
        Me.txtEngine.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtEngine.Location = New System.Drawing.Point(190, 127)
        Me.txtEngine.Name = "txtEngine"
        Me.txtEngine.Size = New System.Drawing.Size(140, 21)
        Me.txtEngine.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(316, 183)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "руб."
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(147, 183)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Цена:"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(147, 157)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Цвет:"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(112, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Автомобиль:"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(154, 103)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Год:"
        '
        'lblAutomobile
        '
        Me.lblAutomobile.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAutomobile.AutoSize = True
        Me.lblAutomobile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblAutomobile.Location = New System.Drawing.Point(187, 51)
        Me.lblAutomobile.Name = "lblAutomobile"
        Me.lblAutomobile.Size = New System.Drawing.Size(172, 13)
        Me.lblAutomobile.TabIndex = 0
        Me.lblAutomobile.Text = "не выбрана марка и модель"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(100, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Комплектация:"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(85, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Номер двигателя:"
        '
        'errProv
        '
        Me.errProv.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errProv.ContainerControl = Me
        '
        'frmAddAutomobile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(736, 504)
        Me.ControlBox = False
        Me.Controls.Add(Me.wizPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddAutomobile"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Добавить автомобиль"
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizPrimary.ResumeLayout(False)
        Me.wipVIN.ResumeLayout(False)
        Me.wipVIN.PerformLayout()
        Me.wipAdditionalSettings.ResumeLayout(False)
        Me.wipAdditionalSettings.PerformLayout()
        CType(Me.numPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wizPrimary As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipVIN As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents wipAdditionalSettings As DevExpress.XtraWizard.WizardPage
    Friend WithEvents Label1 As Label
    Friend WithEvents txtVIN As MaskedTextBox
    Friend WithEvents lblMark As Label
    Friend WithEvents lnkModel As LinkLabel
    Friend WithEvents lblProblem As Label
    Friend WithEvents lblNumberError As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents cmbColor As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents lblVinProblem As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents lblAutomobile As Label
    Friend WithEvents errProv As ErrorProvider
    Friend WithEvents cmbComplectation As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cmbYear As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtEngine As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents numPrice As NumericUpDown
    Friend WithEvents Label8 As Label
    Friend WithEvents chkAutoNew As CheckBox
    Friend WithEvents txtQuickSearch As TextBox
    Friend WithEvents chkBlock As CheckBox
    Friend WithEvents chkIsTest As CheckBox
End Class
