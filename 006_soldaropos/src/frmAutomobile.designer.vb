<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAutomobile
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtVIN = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblNumberValidate = New System.Windows.Forms.Label()
        Me.txtGosNumber = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lnkModel = New System.Windows.Forms.LinkLabel()
        Me.txtDocName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbKPP = New System.Windows.Forms.ComboBox()
        Me.cmbFuel = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.numYear = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lnkSelled = New System.Windows.Forms.LinkLabel()
        Me.errProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tabPrimary = New DevExpress.XtraTab.XtraTabControl()
        Me.tapMain = New DevExpress.XtraTab.XtraTabPage()
        Me.tapHistory = New DevExpress.XtraTab.XtraTabPage()
        Me.CtrlHistory1 = New soldaro.pos.ctrlHistory()
        CType(Me.txtGosNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapMain.SuspendLayout()
        Me.tapHistory.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(74, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "VIN:"
        '
        'txtVIN
        '
        Me.txtVIN.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtVIN.Location = New System.Drawing.Point(111, 87)
        Me.txtVIN.MaxLength = 17
        Me.txtVIN.Name = "txtVIN"
        Me.txtVIN.Size = New System.Drawing.Size(125, 22)
        Me.txtVIN.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(36, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Гос. номер:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(24, 317)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Комментарий:"
        '
        'txtComment
        '
        Me.txtComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComment.Location = New System.Drawing.Point(111, 314)
        Me.txtComment.MaxLength = 250
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(504, 21)
        Me.txtComment.TabIndex = 7
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Location = New System.Drawing.Point(111, 340)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(77, 17)
        Me.chkActive.TabIndex = 8
        Me.chkActive.Text = "Активный"
        Me.chkActive.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(583, 416)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(502, 416)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblNumberValidate
        '
        Me.lblNumberValidate.AutoSize = True
        Me.lblNumberValidate.Location = New System.Drawing.Point(242, 14)
        Me.lblNumberValidate.Name = "lblNumberValidate"
        Me.lblNumberValidate.Size = New System.Drawing.Size(19, 13)
        Me.lblNumberValidate.TabIndex = 13
        Me.lblNumberValidate.Text = "..."
        '
        'txtGosNumber
        '
        Me.txtGosNumber.Location = New System.Drawing.Point(111, 11)
        Me.txtGosNumber.Name = "txtGosNumber"
        Me.txtGosNumber.Size = New System.Drawing.Size(125, 20)
        Me.txtGosNumber.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(108, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(225, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Обязательно пробел перед кодом региона"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(242, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(52, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Модель:"
        '
        'lnkModel
        '
        Me.lnkModel.Location = New System.Drawing.Point(108, 116)
        Me.lnkModel.Name = "lnkModel"
        Me.lnkModel.Size = New System.Drawing.Size(465, 30)
        Me.lnkModel.TabIndex = 2
        Me.lnkModel.TabStop = True
        Me.lnkModel.Text = "не выбрана"
        '
        'txtDocName
        '
        Me.txtDocName.Location = New System.Drawing.Point(111, 153)
        Me.txtDocName.Name = "txtDocName"
        Me.txtDocName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDocName.Properties.MaxLength = 150
        Me.txtDocName.Size = New System.Drawing.Size(504, 20)
        Me.txtDocName.TabIndex = 3
        '
        'cmbKPP
        '
        Me.cmbKPP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKPP.FormattingEnabled = True
        Me.cmbKPP.Location = New System.Drawing.Point(111, 271)
        Me.cmbKPP.Name = "cmbKPP"
        Me.cmbKPP.Size = New System.Drawing.Size(149, 21)
        Me.cmbKPP.TabIndex = 6
        '
        'cmbFuel
        '
        Me.cmbFuel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFuel.FormattingEnabled = True
        Me.cmbFuel.Location = New System.Drawing.Point(111, 244)
        Me.cmbFuel.Name = "cmbFuel"
        Me.cmbFuel.Size = New System.Drawing.Size(149, 21)
        Me.cmbFuel.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(73, 274)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "КПП:"
        '
        'numYear
        '
        Me.numYear.Location = New System.Drawing.Point(111, 202)
        Me.numYear.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.numYear.Name = "numYear"
        Me.numYear.Size = New System.Drawing.Size(64, 21)
        Me.numYear.TabIndex = 4
        Me.numYear.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(52, 247)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Топливо:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(29, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Год выпуска:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(108, 177)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(130, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "По данным техпаспорта"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 156)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "По документам:"
        '
        'lnkSelled
        '
        Me.lnkSelled.AutoSize = True
        Me.lnkSelled.Location = New System.Drawing.Point(108, 53)
        Me.lnkSelled.Name = "lnkSelled"
        Me.lnkSelled.Size = New System.Drawing.Size(96, 13)
        Me.lnkSelled.TabIndex = 25
        Me.lnkSelled.TabStop = True
        Me.lnkSelled.Text = "Смена владельца"
        '
        'errProv
        '
        Me.errProv.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errProv.ContainerControl = Me
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Location = New System.Drawing.Point(12, 12)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedTabPage = Me.tapMain
        Me.tabPrimary.Size = New System.Drawing.Size(646, 398)
        Me.tabPrimary.TabIndex = 26
        Me.tabPrimary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapMain, Me.tapHistory})
        '
        'tapMain
        '
        Me.tapMain.Controls.Add(Me.txtGosNumber)
        Me.tapMain.Controls.Add(Me.lnkSelled)
        Me.tapMain.Controls.Add(Me.Label6)
        Me.tapMain.Controls.Add(Me.txtDocName)
        Me.tapMain.Controls.Add(Me.Label7)
        Me.tapMain.Controls.Add(Me.cmbKPP)
        Me.tapMain.Controls.Add(Me.Label4)
        Me.tapMain.Controls.Add(Me.cmbFuel)
        Me.tapMain.Controls.Add(Me.Label5)
        Me.tapMain.Controls.Add(Me.Label9)
        Me.tapMain.Controls.Add(Me.Label2)
        Me.tapMain.Controls.Add(Me.numYear)
        Me.tapMain.Controls.Add(Me.Label1)
        Me.tapMain.Controls.Add(Me.Label8)
        Me.tapMain.Controls.Add(Me.txtVIN)
        Me.tapMain.Controls.Add(Me.Label3)
        Me.tapMain.Controls.Add(Me.txtComment)
        Me.tapMain.Controls.Add(Me.Label10)
        Me.tapMain.Controls.Add(Me.chkActive)
        Me.tapMain.Controls.Add(Me.Label11)
        Me.tapMain.Controls.Add(Me.lblNumberValidate)
        Me.tapMain.Controls.Add(Me.lnkModel)
        Me.tapMain.Name = "tapMain"
        Me.tapMain.Size = New System.Drawing.Size(644, 373)
        Me.tapMain.Text = "Сведения"
        '
        'tapHistory
        '
        Me.tapHistory.Controls.Add(Me.CtrlHistory1)
        Me.tapHistory.Name = "tapHistory"
        Me.tapHistory.Padding = New System.Windows.Forms.Padding(3)
        Me.tapHistory.Size = New System.Drawing.Size(644, 373)
        Me.tapHistory.Text = "История"
        '
        'CtrlHistory1
        '
        Me.CtrlHistory1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlHistory1.Location = New System.Drawing.Point(3, 3)
        Me.CtrlHistory1.Name = "CtrlHistory1"
        Me.CtrlHistory1.Size = New System.Drawing.Size(638, 367)
        Me.CtrlHistory1.TabIndex = 0
        '
        'frmAutomobile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(670, 451)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAutomobile"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Автомобиль"
        CType(Me.txtGosNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapMain.ResumeLayout(False)
        Me.tapMain.PerformLayout()
        Me.tapHistory.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtVIN As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblNumberValidate As System.Windows.Forms.Label
    Friend WithEvents txtGosNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lnkModel As System.Windows.Forms.LinkLabel
    Friend WithEvents txtDocName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbKPP As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFuel As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents numYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lnkSelled As System.Windows.Forms.LinkLabel
    Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents tabPrimary As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapMain As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapHistory As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CtrlHistory1 As soldaro.pos.ctrlHistory
End Class
