<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateAutomobile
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
        Me.wipVINNumber = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.chkNoVIN = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtVIN = New System.Windows.Forms.TextBox()
        Me.lblVINCheck = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtGosNumber = New DevExpress.XtraEditors.TextEdit()
        Me.lblNumberValidate = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.wip = New DevExpress.XtraWizard.WizardPage()
        Me.lblFixModelName = New System.Windows.Forms.Label()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.txtDocName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbKPP = New System.Windows.Forms.ComboBox()
        Me.cmbFuel = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.numYear = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ctrlModel = New ModelSelect()
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizPrimary.SuspendLayout()
        Me.wipVINNumber.SuspendLayout()
        CType(Me.txtGosNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wip.SuspendLayout()
        CType(Me.txtDocName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'wizPrimary
        '
        Me.wizPrimary.Controls.Add(Me.wipVINNumber)
        Me.wizPrimary.Controls.Add(Me.wip)
        Me.wizPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizPrimary.FinishText = "Создать"
        Me.wizPrimary.Location = New System.Drawing.Point(0, 0)
        Me.wizPrimary.Name = "wizPrimary"
        Me.wizPrimary.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipVINNumber, Me.wip})
        Me.wizPrimary.Size = New System.Drawing.Size(766, 531)
        Me.wizPrimary.Text = "Регистрация автомобиля клиента"
        Me.wizPrimary.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipVINNumber
        '
        Me.wipVINNumber.Controls.Add(Me.chkNoVIN)
        Me.wipVINNumber.Controls.Add(Me.Label2)
        Me.wipVINNumber.Controls.Add(Me.txtVIN)
        Me.wipVINNumber.Controls.Add(Me.lblVINCheck)
        Me.wipVINNumber.Controls.Add(Me.Label4)
        Me.wipVINNumber.Controls.Add(Me.txtGosNumber)
        Me.wipVINNumber.Controls.Add(Me.lblNumberValidate)
        Me.wipVINNumber.Controls.Add(Me.Label6)
        Me.wipVINNumber.Name = "wipVINNumber"
        Me.wipVINNumber.Size = New System.Drawing.Size(706, 364)
        Me.wipVINNumber.Text = "Регистрационные данные автомобиля"
        '
        'chkNoVIN
        '
        Me.chkNoVIN.AutoSize = True
        Me.chkNoVIN.Location = New System.Drawing.Point(278, 214)
        Me.chkNoVIN.Name = "chkNoVIN"
        Me.chkNoVIN.Size = New System.Drawing.Size(132, 17)
        Me.chkNoVIN.TabIndex = 7
        Me.chkNoVIN.Text = "VIN код отсутствует"
        Me.chkNoVIN.UseVisualStyleBackColor = True
        Me.chkNoVIN.Visible = False
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(275, 158)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(225, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Обязательно пробел перед кодом региона"
        '
        'txtVIN
        '
        Me.txtVIN.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtVIN.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtVIN.Location = New System.Drawing.Point(278, 184)
        Me.txtVIN.MaxLength = 17
        Me.txtVIN.Name = "txtVIN"
        Me.txtVIN.Size = New System.Drawing.Size(125, 22)
        Me.txtVIN.TabIndex = 1
        '
        'lblVINCheck
        '
        Me.lblVINCheck.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblVINCheck.AutoSize = True
        Me.lblVINCheck.ForeColor = System.Drawing.Color.Gray
        Me.lblVINCheck.Location = New System.Drawing.Point(409, 187)
        Me.lblVINCheck.Name = "lblVINCheck"
        Me.lblVINCheck.Size = New System.Drawing.Size(13, 13)
        Me.lblVINCheck.TabIndex = 6
        Me.lblVINCheck.Text = "0"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(206, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "VIN/FRAME:"
        '
        'txtGosNumber
        '
        Me.txtGosNumber.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtGosNumber.Location = New System.Drawing.Point(278, 135)
        Me.txtGosNumber.Name = "txtGosNumber"
        Me.txtGosNumber.Size = New System.Drawing.Size(125, 20)
        Me.txtGosNumber.TabIndex = 0
        '
        'lblNumberValidate
        '
        Me.lblNumberValidate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNumberValidate.AutoSize = True
        Me.lblNumberValidate.Location = New System.Drawing.Point(409, 138)
        Me.lblNumberValidate.Name = "lblNumberValidate"
        Me.lblNumberValidate.Size = New System.Drawing.Size(19, 13)
        Me.lblNumberValidate.TabIndex = 3
        Me.lblNumberValidate.Text = "..."
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(207, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Гос. номер:"
        '
        'wip
        '
        Me.wip.Controls.Add(Me.lblFixModelName)
        Me.wip.Controls.Add(Me.lblModel)
        Me.wip.Controls.Add(Me.txtDocName)
        Me.wip.Controls.Add(Me.cmbKPP)
        Me.wip.Controls.Add(Me.cmbFuel)
        Me.wip.Controls.Add(Me.Label9)
        Me.wip.Controls.Add(Me.numYear)
        Me.wip.Controls.Add(Me.Label8)
        Me.wip.Controls.Add(Me.Label5)
        Me.wip.Controls.Add(Me.Label10)
        Me.wip.Controls.Add(Me.Label3)
        Me.wip.Controls.Add(Me.ctrlModel)
        Me.wip.Name = "wip"
        Me.wip.Size = New System.Drawing.Size(706, 364)
        Me.wip.Text = "Укажите марку и модель автомобиля"
        '
        'lblFixModelName
        '
        Me.lblFixModelName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblFixModelName.Location = New System.Drawing.Point(141, 33)
        Me.lblFixModelName.Name = "lblFixModelName"
        Me.lblFixModelName.Size = New System.Drawing.Size(489, 91)
        Me.lblFixModelName.TabIndex = 8
        Me.lblFixModelName.Text = "Модель:"
        Me.lblFixModelName.Visible = False
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.Location = New System.Drawing.Point(85, 33)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(50, 13)
        Me.lblModel.TabIndex = 8
        Me.lblModel.Text = "Модель:"
        Me.lblModel.Visible = False
        '
        'txtDocName
        '
        Me.txtDocName.Location = New System.Drawing.Point(141, 170)
        Me.txtDocName.Name = "txtDocName"
        Me.txtDocName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDocName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDocName.Properties.MaxLength = 150
        Me.txtDocName.Size = New System.Drawing.Size(489, 20)
        Me.txtDocName.TabIndex = 1
        '
        'cmbKPP
        '
        Me.cmbKPP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKPP.FormattingEnabled = True
        Me.cmbKPP.Location = New System.Drawing.Point(141, 299)
        Me.cmbKPP.Name = "cmbKPP"
        Me.cmbKPP.Size = New System.Drawing.Size(149, 21)
        Me.cmbKPP.TabIndex = 4
        '
        'cmbFuel
        '
        Me.cmbFuel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFuel.FormattingEnabled = True
        Me.cmbFuel.Location = New System.Drawing.Point(141, 272)
        Me.cmbFuel.Name = "cmbFuel"
        Me.cmbFuel.Size = New System.Drawing.Size(149, 21)
        Me.cmbFuel.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(103, 302)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "КПП:"
        '
        'numYear
        '
        Me.numYear.Location = New System.Drawing.Point(141, 230)
        Me.numYear.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.numYear.Name = "numYear"
        Me.numYear.Size = New System.Drawing.Size(64, 21)
        Me.numYear.TabIndex = 2
        Me.numYear.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(82, 275)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Топливо:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(59, 232)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Год выпуска:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(138, 194)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(130, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "По данным техпаспорта"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(46, 173)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "По документам:"
        '
        'ctrlModel
        '
        Me.ctrlModel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ctrlModel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ctrlModel.Location = New System.Drawing.Point(49, 31)
        Me.ctrlModel.Name = "ctrlModel"
        Me.ctrlModel.Size = New System.Drawing.Size(583, 137)
        Me.ctrlModel.TabIndex = 0
        '
        'frmCreateAutomobile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(766, 531)
        Me.ControlBox = False
        Me.Controls.Add(Me.wizPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCreateAutomobile"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Регистрация автомобиля"
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizPrimary.ResumeLayout(False)
        Me.wipVINNumber.ResumeLayout(False)
        Me.wipVINNumber.PerformLayout()
        CType(Me.txtGosNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wip.ResumeLayout(False)
        Me.wip.PerformLayout()
        CType(Me.txtDocName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wizPrimary As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipVINNumber As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents wip As DevExpress.XtraWizard.WizardPage
    Friend WithEvents txtGosNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNumberValidate As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtVIN As System.Windows.Forms.TextBox
    Friend WithEvents lblVINCheck As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ctrlModel As ModelSelect
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbKPP As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFuel As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents numYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDocName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkNoVIN As System.Windows.Forms.CheckBox
    Friend WithEvents lblFixModelName As System.Windows.Forms.Label
    Friend WithEvents lblModel As System.Windows.Forms.Label
End Class
