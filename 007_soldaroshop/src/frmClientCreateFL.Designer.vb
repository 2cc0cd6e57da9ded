<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientCreateFL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientCreateFL))
        Me.wizPrimary = New DevExpress.XtraWizard.WizardControl()
        Me.wipPhone = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.lnkNoPhone = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.MaskedTextBox()
        Me.wipAnketa = New DevExpress.XtraWizard.WizardPage()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.picAddress = New System.Windows.Forms.PictureBox()
        Me.picBirth = New System.Windows.Forms.PictureBox()
        Me.picSex = New System.Windows.Forms.PictureBox()
        Me.chkNoSecond = New System.Windows.Forms.CheckBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.rbtZh = New System.Windows.Forms.RadioButton()
        Me.rbtM = New System.Windows.Forms.RadioButton()
        Me.lnkAdrress = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.picSecond = New System.Windows.Forms.PictureBox()
        Me.picFirst = New System.Windows.Forms.PictureBox()
        Me.picLast = New System.Windows.Forms.PictureBox()
        Me.calBirth = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSecondName = New System.Windows.Forms.TextBox()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblRegDesc = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.wipCheck = New DevExpress.XtraWizard.WizardPage()
        Me.PhoneCheck1 = New soldaro.pos.PhoneCheck()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.itmFIO = New Xceed.Grid.Column()
        Me.itmPhone = New Xceed.Grid.Column()
        Me.itmAddress = New Xceed.Grid.Column()
        Me.itmSel = New Xceed.Grid.Column()
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizPrimary.SuspendLayout()
        Me.wipPhone.SuspendLayout()
        Me.wipAnketa.SuspendLayout()
        CType(Me.picAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBirth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSecond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFirst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLast, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wipCheck.SuspendLayout()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'wizPrimary
        '
        Me.wizPrimary.Controls.Add(Me.wipPhone)
        Me.wizPrimary.Controls.Add(Me.wipAnketa)
        Me.wizPrimary.Controls.Add(Me.wipCheck)
        Me.wizPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizPrimary.FinishText = "ОК"
        Me.wizPrimary.Location = New System.Drawing.Point(0, 0)
        Me.wizPrimary.Name = "wizPrimary"
        Me.wizPrimary.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipPhone, Me.wipAnketa, Me.wipCheck})
        Me.wizPrimary.Size = New System.Drawing.Size(764, 524)
        Me.wizPrimary.Text = "Регистрация физического лица"
        Me.wizPrimary.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipPhone
        '
        Me.wipPhone.Controls.Add(Me.lnkNoPhone)
        Me.wipPhone.Controls.Add(Me.Label1)
        Me.wipPhone.Controls.Add(Me.txtPhone)
        Me.wipPhone.Name = "wipPhone"
        Me.wipPhone.Size = New System.Drawing.Size(704, 357)
        Me.wipPhone.Text = "Номер телефона"
        '
        'lnkNoPhone
        '
        Me.lnkNoPhone.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkNoPhone.Location = New System.Drawing.Point(244, 213)
        Me.lnkNoPhone.Name = "lnkNoPhone"
        Me.lnkNoPhone.Size = New System.Drawing.Size(188, 13)
        Me.lnkNoPhone.TabIndex = 4
        Me.lnkNoPhone.Text = "У клиента нет мобильного телефона"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(214, 130)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(247, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Введите номер мобильного телефона клиента."
        '
        'txtPhone
        '
        Me.txtPhone.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtPhone.Font = New System.Drawing.Font("Consolas", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPhone.Location = New System.Drawing.Point(230, 158)
        Me.txtPhone.Mask = "(###) ###-##-##"
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(214, 32)
        Me.txtPhone.TabIndex = 2
        '
        'wipAnketa
        '
        Me.wipAnketa.Controls.Add(Me.txtComment)
        Me.wipAnketa.Controls.Add(Me.picAddress)
        Me.wipAnketa.Controls.Add(Me.picBirth)
        Me.wipAnketa.Controls.Add(Me.picSex)
        Me.wipAnketa.Controls.Add(Me.chkNoSecond)
        Me.wipAnketa.Controls.Add(Me.txtEmail)
        Me.wipAnketa.Controls.Add(Me.rbtZh)
        Me.wipAnketa.Controls.Add(Me.rbtM)
        Me.wipAnketa.Controls.Add(Me.lnkAdrress)
        Me.wipAnketa.Controls.Add(Me.picSecond)
        Me.wipAnketa.Controls.Add(Me.picFirst)
        Me.wipAnketa.Controls.Add(Me.picLast)
        Me.wipAnketa.Controls.Add(Me.calBirth)
        Me.wipAnketa.Controls.Add(Me.Label7)
        Me.wipAnketa.Controls.Add(Me.Label14)
        Me.wipAnketa.Controls.Add(Me.Label8)
        Me.wipAnketa.Controls.Add(Me.Label6)
        Me.wipAnketa.Controls.Add(Me.txtSecondName)
        Me.wipAnketa.Controls.Add(Me.txtFirstName)
        Me.wipAnketa.Controls.Add(Me.Label13)
        Me.wipAnketa.Controls.Add(Me.Label5)
        Me.wipAnketa.Controls.Add(Me.txtLastName)
        Me.wipAnketa.Controls.Add(Me.Label4)
        Me.wipAnketa.Controls.Add(Me.lblRegDesc)
        Me.wipAnketa.Controls.Add(Me.Label2)
        Me.wipAnketa.Name = "wipAnketa"
        Me.wipAnketa.Size = New System.Drawing.Size(704, 357)
        Me.wipAnketa.Text = "Регистрация нового клиента"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(244, 293)
        Me.txtComment.MaxLength = 250
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(365, 21)
        Me.txtComment.TabIndex = 44
        '
        'picAddress
        '
        Me.picAddress.Image = CType(resources.GetObject("picAddress.Image"), System.Drawing.Image)
        Me.picAddress.Location = New System.Drawing.Point(223, 215)
        Me.picAddress.Name = "picAddress"
        Me.picAddress.Size = New System.Drawing.Size(16, 16)
        Me.picAddress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddress.TabIndex = 36
        Me.picAddress.TabStop = False
        '
        'picBirth
        '
        Me.picBirth.Image = CType(resources.GetObject("picBirth.Image"), System.Drawing.Image)
        Me.picBirth.Location = New System.Drawing.Point(223, 185)
        Me.picBirth.Name = "picBirth"
        Me.picBirth.Size = New System.Drawing.Size(16, 16)
        Me.picBirth.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBirth.TabIndex = 35
        Me.picBirth.TabStop = False
        '
        'picSex
        '
        Me.picSex.Image = CType(resources.GetObject("picSex.Image"), System.Drawing.Image)
        Me.picSex.Location = New System.Drawing.Point(223, 150)
        Me.picSex.Name = "picSex"
        Me.picSex.Size = New System.Drawing.Size(16, 16)
        Me.picSex.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSex.TabIndex = 34
        Me.picSex.TabStop = False
        '
        'chkNoSecond
        '
        Me.chkNoSecond.AutoSize = True
        Me.chkNoSecond.Location = New System.Drawing.Point(414, 121)
        Me.chkNoSecond.Name = "chkNoSecond"
        Me.chkNoSecond.Size = New System.Drawing.Size(95, 17)
        Me.chkNoSecond.TabIndex = 23
        Me.chkNoSecond.Text = "Нет отчества"
        Me.chkNoSecond.UseVisualStyleBackColor = True
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(245, 254)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(163, 21)
        Me.txtEmail.TabIndex = 31
        '
        'rbtZh
        '
        Me.rbtZh.AutoSize = True
        Me.rbtZh.Location = New System.Drawing.Point(287, 150)
        Me.rbtZh.Name = "rbtZh"
        Me.rbtZh.Size = New System.Drawing.Size(35, 17)
        Me.rbtZh.TabIndex = 25
        Me.rbtZh.TabStop = True
        Me.rbtZh.Text = "Ж"
        Me.rbtZh.UseVisualStyleBackColor = True
        '
        'rbtM
        '
        Me.rbtM.AutoSize = True
        Me.rbtM.Location = New System.Drawing.Point(245, 150)
        Me.rbtM.Name = "rbtM"
        Me.rbtM.Size = New System.Drawing.Size(33, 17)
        Me.rbtM.TabIndex = 24
        Me.rbtM.TabStop = True
        Me.rbtM.Text = "М"
        Me.rbtM.UseVisualStyleBackColor = True
        '
        'lnkAdrress
        '
        Me.lnkAdrress.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lnkAdrress.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkAdrress.Location = New System.Drawing.Point(244, 215)
        Me.lnkAdrress.Name = "lnkAdrress"
        Me.lnkAdrress.Size = New System.Drawing.Size(365, 13)
        Me.lnkAdrress.TabIndex = 27
        Me.lnkAdrress.Text = "не указан"
        '
        'picSecond
        '
        Me.picSecond.Image = CType(resources.GetObject("picSecond.Image"), System.Drawing.Image)
        Me.picSecond.Location = New System.Drawing.Point(223, 121)
        Me.picSecond.Name = "picSecond"
        Me.picSecond.Size = New System.Drawing.Size(16, 16)
        Me.picSecond.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSecond.TabIndex = 28
        Me.picSecond.TabStop = False
        '
        'picFirst
        '
        Me.picFirst.Image = CType(resources.GetObject("picFirst.Image"), System.Drawing.Image)
        Me.picFirst.Location = New System.Drawing.Point(223, 93)
        Me.picFirst.Name = "picFirst"
        Me.picFirst.Size = New System.Drawing.Size(16, 16)
        Me.picFirst.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFirst.TabIndex = 29
        Me.picFirst.TabStop = False
        '
        'picLast
        '
        Me.picLast.Image = CType(resources.GetObject("picLast.Image"), System.Drawing.Image)
        Me.picLast.Location = New System.Drawing.Point(223, 67)
        Me.picLast.Name = "picLast"
        Me.picLast.Size = New System.Drawing.Size(16, 16)
        Me.picLast.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLast.TabIndex = 30
        Me.picLast.TabStop = False
        '
        'calBirth
        '
        Me.calBirth.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBirth.Location = New System.Drawing.Point(244, 183)
        Me.calBirth.Name = "calBirth"
        Me.calBirth.Size = New System.Drawing.Size(111, 21)
        Me.calBirth.TabIndex = 26
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(139, 296)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "Комментарий:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(175, 257)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 13)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "E-mail:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(174, 215)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 13)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "Адрес:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(126, 185)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 13)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "Дата рождения:"
        '
        'txtSecondName
        '
        Me.txtSecondName.Location = New System.Drawing.Point(245, 118)
        Me.txtSecondName.Name = "txtSecondName"
        Me.txtSecondName.Size = New System.Drawing.Size(163, 21)
        Me.txtSecondName.TabIndex = 22
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(245, 91)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(163, 21)
        Me.txtFirstName.TabIndex = 21
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(187, 152)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(30, 13)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "Пол:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(157, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Отчество:"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(245, 64)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(163, 21)
        Me.txtLastName.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(187, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Имя:"
        '
        'lblRegDesc
        '
        Me.lblRegDesc.Location = New System.Drawing.Point(3, 9)
        Me.lblRegDesc.Name = "lblRegDesc"
        Me.lblRegDesc.Size = New System.Drawing.Size(698, 21)
        Me.lblRegDesc.TabIndex = 32
        Me.lblRegDesc.Text = "Клиент с указанным номером не найден. Необходимо заполнить анкету."
        Me.lblRegDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(162, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Фамилия:"
        '
        'wipCheck
        '
        Me.wipCheck.Controls.Add(Me.PhoneCheck1)
        Me.wipCheck.Name = "wipCheck"
        Me.wipCheck.Size = New System.Drawing.Size(704, 357)
        Me.wipCheck.Text = "Проверка номера"
        '
        'PhoneCheck1
        '
        Me.PhoneCheck1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PhoneCheck1.CanSMS = False
        Me.PhoneCheck1.Location = New System.Drawing.Point(92, 93)
        Me.PhoneCheck1.MessageTemplate = "{0} - код подтверждения регистрации"
        Me.PhoneCheck1.MonitorCallIntro = "Для подтверждения согласия участия в бонусной программе позвоните по номеру ниже " &
    "(бесплатно)"
        Me.PhoneCheck1.MonitorSMSIntro = "Сообщите полученый код"
        Me.PhoneCheck1.Name = "PhoneCheck1"
        Me.PhoneCheck1.Reason = "Клиенту отправлено SMS сообщение с кодом подтверждения номера"
        Me.PhoneCheck1.Size = New System.Drawing.Size(507, 232)
        Me.PhoneCheck1.TabIndex = 0
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.[Default]
        '
        'itmFIO
        '
        Me.itmFIO.Title = "Клиент"
        Me.itmFIO.VisibleIndex = 1
        Me.itmFIO.Width = 212
        Me.itmFIO.Initialize("itmFIO", GetType(String))
        '
        'itmPhone
        '
        Me.itmPhone.Title = "Телефон"
        Me.itmPhone.VisibleIndex = 2
        Me.itmPhone.Initialize("itmPhone", GetType(String))
        '
        'itmAddress
        '
        Me.itmAddress.Title = "Адрес"
        Me.itmAddress.VisibleIndex = 3
        Me.itmAddress.Width = 247
        Me.itmAddress.Initialize("itmAddress", GetType(String))
        '
        'itmSel
        '
        Me.itmSel.Title = "Выбрать"
        Me.itmSel.VisibleIndex = 0
        Me.itmSel.Width = 50
        Me.itmSel.Initialize("itmSel", GetType(Boolean))
        '
        'frmClientCreateFL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(764, 524)
        Me.ControlBox = False
        Me.Controls.Add(Me.wizPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClientCreateFL"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Регистрация"
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizPrimary.ResumeLayout(False)
        Me.wipPhone.ResumeLayout(False)
        Me.wipPhone.PerformLayout()
        Me.wipAnketa.ResumeLayout(False)
        Me.wipAnketa.PerformLayout()
        CType(Me.picAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBirth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSecond, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFirst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLast, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wipCheck.ResumeLayout(False)
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wizPrimary As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipPhone As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents wipAnketa As DevExpress.XtraWizard.WizardPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents picAddress As System.Windows.Forms.PictureBox
    Friend WithEvents picBirth As System.Windows.Forms.PictureBox
    Friend WithEvents picSex As System.Windows.Forms.PictureBox
    Friend WithEvents chkNoSecond As System.Windows.Forms.CheckBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents rbtZh As System.Windows.Forms.RadioButton
    Friend WithEvents rbtM As System.Windows.Forms.RadioButton
    Friend WithEvents lnkAdrress As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents picSecond As System.Windows.Forms.PictureBox
    Friend WithEvents picFirst As System.Windows.Forms.PictureBox
    Friend WithEvents picLast As System.Windows.Forms.PictureBox
    Friend WithEvents calBirth As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSecondName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblRegDesc As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents wipCheck As DevExpress.XtraWizard.WizardPage
    Friend WithEvents PhoneCheck1 As soldaro.pos.PhoneCheck
    Friend WithEvents itmFIO As Xceed.Grid.Column
    Friend WithEvents itmPhone As Xceed.Grid.Column
    Friend WithEvents itmAddress As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmSel As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents lnkNoPhone As DevExpress.XtraEditors.HyperlinkLabelControl
End Class
