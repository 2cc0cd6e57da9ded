<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientUL
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.lblFindParent = New System.Windows.Forms.Label()
        Me.calRegDate = New System.Windows.Forms.DateTimePicker()
        Me.chkActive = New Janus.Windows.EditControls.UICheckBox()
        Me.txtComment = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtAddress = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtOGRN = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtLS = New System.Windows.Forms.TextBox()
        Me.txtOKPO = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtKPP = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblKPP = New System.Windows.Forms.Label()
        Me.lblOficial = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblShot = New System.Windows.Forms.Label()
        Me.txtBIK = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.txtCorr = New System.Windows.Forms.TextBox()
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.errProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ctrlClientStatus = New soldaro.shop.ctrlClientCheckStatus()
        Me.tabPrimary = New DevExpress.XtraTab.XtraTabControl()
        Me.tapMain = New DevExpress.XtraTab.XtraTabPage()
        Me.lnkFill = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.txtINN = New System.Windows.Forms.TextBox()
        Me.chkExcludeCheck = New System.Windows.Forms.CheckBox()
        Me.tapBank = New DevExpress.XtraTab.XtraTabPage()
        CType(Me.txtBIK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapMain.SuspendLayout()
        Me.tapBank.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFindParent
        '
        Me.lblFindParent.BackColor = System.Drawing.Color.Transparent
        Me.lblFindParent.ForeColor = System.Drawing.Color.DarkRed
        Me.lblFindParent.Location = New System.Drawing.Point(142, 64)
        Me.lblFindParent.Name = "lblFindParent"
        Me.lblFindParent.Size = New System.Drawing.Size(438, 43)
        Me.lblFindParent.TabIndex = 30
        Me.lblFindParent.Text = "Не найдено головное предприятие, вы не сможете заключить договор на филиал"
        '
        'calRegDate
        '
        Me.calRegDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calRegDate.Location = New System.Drawing.Point(300, 164)
        Me.calRegDate.Name = "calRegDate"
        Me.calRegDate.Size = New System.Drawing.Size(101, 21)
        Me.calRegDate.TabIndex = 26
        '
        'chkActive
        '
        Me.chkActive.BackColor = System.Drawing.Color.Transparent
        Me.chkActive.Location = New System.Drawing.Point(143, 348)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(133, 23)
        Me.chkActive.TabIndex = 25
        Me.chkActive.Text = "Активный клиент"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(143, 384)
        Me.txtComment.MaxLength = 250
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(433, 54)
        Me.txtComment.TabIndex = 24
        '
        'txtAddress
        '
        Me.txtAddress.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.Dropdown
        Me.txtAddress.Location = New System.Drawing.Point(143, 320)
        Me.txtAddress.MaxLength = 250
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(433, 21)
        Me.txtAddress.TabIndex = 23
        '
        'txtOGRN
        '
        Me.txtOGRN.Location = New System.Drawing.Point(143, 164)
        Me.txtOGRN.Name = "txtOGRN"
        Me.txtOGRN.Size = New System.Drawing.Size(123, 21)
        Me.txtOGRN.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(59, 389)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Комментарий:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(95, 323)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(42, 13)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Адрес:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(99, 169)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "ОГРН:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(8, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(129, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Головное предприятие:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(107, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "ИНН:"
        '
        'txtLS
        '
        Me.txtLS.Location = New System.Drawing.Point(143, 222)
        Me.txtLS.MaxLength = 13
        Me.txtLS.Name = "txtLS"
        Me.txtLS.Size = New System.Drawing.Size(123, 21)
        Me.txtLS.TabIndex = 10
        '
        'txtOKPO
        '
        Me.txtOKPO.Location = New System.Drawing.Point(143, 195)
        Me.txtOKPO.MaxLength = 10
        Me.txtOKPO.Name = "txtOKPO"
        Me.txtOKPO.Size = New System.Drawing.Size(123, 21)
        Me.txtOKPO.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(57, 225)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Лицевой счет:"
        '
        'txtKPP
        '
        Me.txtKPP.Location = New System.Drawing.Point(145, 40)
        Me.txtKPP.MaxLength = 10
        Me.txtKPP.Name = "txtKPP"
        Me.txtKPP.Size = New System.Drawing.Size(123, 21)
        Me.txtKPP.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(96, 198)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "ОКПО:"
        '
        'txtFullName
        '
        Me.txtFullName.Location = New System.Drawing.Point(143, 284)
        Me.txtFullName.MaxLength = 250
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(433, 21)
        Me.txtFullName.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(273, 169)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "от"
        '
        'lblKPP
        '
        Me.lblKPP.AutoSize = True
        Me.lblKPP.BackColor = System.Drawing.Color.Transparent
        Me.lblKPP.Location = New System.Drawing.Point(107, 43)
        Me.lblKPP.Name = "lblKPP"
        Me.lblKPP.Size = New System.Drawing.Size(32, 13)
        Me.lblKPP.TabIndex = 5
        Me.lblKPP.Text = "КПП:"
        '
        'lblOficial
        '
        Me.lblOficial.BackColor = System.Drawing.Color.Transparent
        Me.lblOficial.Location = New System.Drawing.Point(28, 287)
        Me.lblOficial.Name = "lblOficial"
        Me.lblOficial.Size = New System.Drawing.Size(109, 13)
        Me.lblOficial.TabIndex = 7
        Me.lblOficial.Text = "Полное:"
        Me.lblOficial.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(143, 255)
        Me.txtName.MaxLength = 250
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(433, 21)
        Me.txtName.TabIndex = 1
        '
        'lblShot
        '
        Me.lblShot.AutoSize = True
        Me.lblShot.BackColor = System.Drawing.Color.Transparent
        Me.lblShot.Location = New System.Drawing.Point(56, 258)
        Me.lblShot.Name = "lblShot"
        Me.lblShot.Size = New System.Drawing.Size(81, 13)
        Me.lblShot.TabIndex = 0
        Me.lblShot.Text = "Сокращенное:"
        '
        'txtBIK
        '
        Me.txtBIK.Location = New System.Drawing.Point(136, 13)
        Me.txtBIK.Name = "txtBIK"
        Me.txtBIK.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtBIK.Size = New System.Drawing.Size(134, 20)
        Me.txtBIK.TabIndex = 2
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(136, 94)
        Me.txtNumber.MaxLength = 20
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(223, 21)
        Me.txtNumber.TabIndex = 1
        '
        'txtCorr
        '
        Me.txtCorr.Location = New System.Drawing.Point(136, 66)
        Me.txtCorr.MaxLength = 20
        Me.txtCorr.Name = "txtCorr"
        Me.txtCorr.Size = New System.Drawing.Size(223, 21)
        Me.txtCorr.TabIndex = 1
        '
        'txtBankName
        '
        Me.txtBankName.Location = New System.Drawing.Point(136, 39)
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Size = New System.Drawing.Size(444, 21)
        Me.txtBankName.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(94, 97)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Счет:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(64, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Корр. счет:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(13, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(117, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Наименование банка:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(99, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "БИК:"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(531, 515)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(450, 515)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'errProv
        '
        Me.errProv.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errProv.ContainerControl = Me
        '
        'ctrlClientStatus
        '
        Me.ctrlClientStatus.AutoSize = True
        Me.ctrlClientStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ctrlClientStatus.Location = New System.Drawing.Point(42, 110)
        Me.ctrlClientStatus.Name = "ctrlClientStatus"
        Me.ctrlClientStatus.Size = New System.Drawing.Size(538, 24)
        Me.ctrlClientStatus.TabIndex = 31
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Location = New System.Drawing.Point(12, 12)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedTabPage = Me.tapMain
        Me.tabPrimary.Size = New System.Drawing.Size(594, 483)
        Me.tabPrimary.TabIndex = 2
        Me.tabPrimary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapMain, Me.tapBank})
        '
        'tapMain
        '
        Me.tapMain.Controls.Add(Me.lnkFill)
        Me.tapMain.Controls.Add(Me.txtINN)
        Me.tapMain.Controls.Add(Me.chkExcludeCheck)
        Me.tapMain.Controls.Add(Me.ctrlClientStatus)
        Me.tapMain.Controls.Add(Me.lblFindParent)
        Me.tapMain.Controls.Add(Me.lblShot)
        Me.tapMain.Controls.Add(Me.txtName)
        Me.tapMain.Controls.Add(Me.calRegDate)
        Me.tapMain.Controls.Add(Me.lblOficial)
        Me.tapMain.Controls.Add(Me.chkActive)
        Me.tapMain.Controls.Add(Me.lblKPP)
        Me.tapMain.Controls.Add(Me.txtComment)
        Me.tapMain.Controls.Add(Me.Label6)
        Me.tapMain.Controls.Add(Me.txtAddress)
        Me.tapMain.Controls.Add(Me.txtFullName)
        Me.tapMain.Controls.Add(Me.txtOGRN)
        Me.tapMain.Controls.Add(Me.Label3)
        Me.tapMain.Controls.Add(Me.txtKPP)
        Me.tapMain.Controls.Add(Me.Label2)
        Me.tapMain.Controls.Add(Me.Label1)
        Me.tapMain.Controls.Add(Me.Label12)
        Me.tapMain.Controls.Add(Me.txtOKPO)
        Me.tapMain.Controls.Add(Me.Label5)
        Me.tapMain.Controls.Add(Me.txtLS)
        Me.tapMain.Controls.Add(Me.Label13)
        Me.tapMain.Controls.Add(Me.Label4)
        Me.tapMain.Name = "tapMain"
        Me.tapMain.Size = New System.Drawing.Size(592, 458)
        Me.tapMain.Text = "Реквизиты"
        '
        'lnkFill
        '
        Me.lnkFill.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkFill.Location = New System.Drawing.Point(276, 16)
        Me.lnkFill.Name = "lnkFill"
        Me.lnkFill.Size = New System.Drawing.Size(54, 13)
        Me.lnkFill.TabIndex = 34
        Me.lnkFill.Text = "Заполнить"
        '
        'txtINN
        '
        Me.txtINN.Location = New System.Drawing.Point(145, 13)
        Me.txtINN.Name = "txtINN"
        Me.txtINN.Size = New System.Drawing.Size(123, 21)
        Me.txtINN.TabIndex = 33
        '
        'chkExcludeCheck
        '
        Me.chkExcludeCheck.AutoSize = True
        Me.chkExcludeCheck.Location = New System.Drawing.Point(143, 138)
        Me.chkExcludeCheck.Name = "chkExcludeCheck"
        Me.chkExcludeCheck.Size = New System.Drawing.Size(148, 17)
        Me.chkExcludeCheck.TabIndex = 32
        Me.chkExcludeCheck.Text = "Исключить из контроля"
        Me.chkExcludeCheck.UseVisualStyleBackColor = True
        '
        'tapBank
        '
        Me.tapBank.Controls.Add(Me.txtBIK)
        Me.tapBank.Controls.Add(Me.txtNumber)
        Me.tapBank.Controls.Add(Me.Label7)
        Me.tapBank.Controls.Add(Me.txtCorr)
        Me.tapBank.Controls.Add(Me.Label8)
        Me.tapBank.Controls.Add(Me.txtBankName)
        Me.tapBank.Controls.Add(Me.Label10)
        Me.tapBank.Controls.Add(Me.Label9)
        Me.tapBank.Name = "tapBank"
        Me.tapBank.Size = New System.Drawing.Size(592, 458)
        Me.tapBank.Text = "Банковские реквизиты"
        '
        'frmClientUL
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(618, 550)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClientUL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Юридическое лицо"
        CType(Me.txtBIK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapMain.ResumeLayout(False)
        Me.tapMain.PerformLayout()
        Me.tapBank.ResumeLayout(False)
        Me.tapBank.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblShot As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtKPP As System.Windows.Forms.TextBox
    Friend WithEvents txtFullName As System.Windows.Forms.TextBox
    Friend WithEvents lblKPP As System.Windows.Forms.Label
    Friend WithEvents lblOficial As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtComment As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkActive As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtOKPO As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents calRegDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtOGRN As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLS As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBIK As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtCorr As System.Windows.Forms.TextBox
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblFindParent As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tabPrimary As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapMain As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ctrlClientStatus As soldaro.shop.ctrlClientCheckStatus
    Friend WithEvents tapBank As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents chkExcludeCheck As System.Windows.Forms.CheckBox
    Friend WithEvents lnkFill As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents txtINN As System.Windows.Forms.TextBox
End Class
