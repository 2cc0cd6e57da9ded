<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlContractPrimary
    Inherits System.Windows.Forms.UserControl

    'Пользовательский элемент управления (UserControl) переопределяет метод Dispose для очистки списка компонентов.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlContractPrimary))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.calBegin = New System.Windows.Forms.DateTimePicker()
        Me.calEnd = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDolgn = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbOsnova = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblCreated = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblSigned = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDov = New System.Windows.Forms.TextBox()
        Me.lblDovDate = New System.Windows.Forms.Label()
        Me.calDov = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lnkFirm = New System.Windows.Forms.LinkLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblOutputed = New System.Windows.Forms.Label()
        Me.errProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.lnkGetter = New System.Windows.Forms.LinkLabel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtInNumber = New System.Windows.Forms.TextBox()
        Me.txtOwner = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbDocsMode = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtMail = New System.Windows.Forms.TextBox()
        Me.lnkSetGetter = New System.Windows.Forms.LinkLabel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lnlClient = New System.Windows.Forms.LinkLabel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtGroup = New DevExpress.XtraEditors.ComboBoxEdit()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOwner.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(69, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Номер:"
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(117, 31)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.ReadOnly = True
        Me.txtNumber.Size = New System.Drawing.Size(100, 21)
        Me.txtNumber.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(74, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Дата:"
        '
        'calBegin
        '
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBegin.Location = New System.Drawing.Point(117, 58)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.Size = New System.Drawing.Size(100, 21)
        Me.calBegin.TabIndex = 1
        '
        'calEnd
        '
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(240, 58)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.ShowCheckBox = True
        Me.calEnd.Size = New System.Drawing.Size(113, 21)
        Me.calEnd.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(223, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "-"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(26, 240)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Руководитель:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(42, 267)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Должность:"
        '
        'txtDolgn
        '
        Me.txtDolgn.Location = New System.Drawing.Point(116, 264)
        Me.txtDolgn.MaxLength = 200
        Me.txtDolgn.Name = "txtDolgn"
        Me.txtDolgn.Size = New System.Drawing.Size(361, 21)
        Me.txtDolgn.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(44, 295)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Основание:"
        '
        'cmbOsnova
        '
        Me.cmbOsnova.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbOsnova.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOsnova.FormattingEnabled = True
        Me.cmbOsnova.Items.AddRange(New Object() {"Устав", "Доверенность", "Приказ", "Распоряжение", "Положение"})
        Me.cmbOsnova.Location = New System.Drawing.Point(116, 292)
        Me.cmbOsnova.Name = "cmbOsnova"
        Me.cmbOsnova.Size = New System.Drawing.Size(208, 21)
        Me.cmbOsnova.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(62, 406)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Создан:"
        '
        'lblCreated
        '
        Me.lblCreated.AutoSize = True
        Me.lblCreated.Location = New System.Drawing.Point(113, 406)
        Me.lblCreated.Name = "lblCreated"
        Me.lblCreated.Size = New System.Drawing.Size(24, 13)
        Me.lblCreated.TabIndex = 10
        Me.lblCreated.Text = "н/д"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(55, 423)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Передан:"
        '
        'lblSigned
        '
        Me.lblSigned.AutoSize = True
        Me.lblSigned.Location = New System.Drawing.Point(113, 441)
        Me.lblSigned.Name = "lblSigned"
        Me.lblSigned.Size = New System.Drawing.Size(24, 13)
        Me.lblSigned.TabIndex = 12
        Me.lblSigned.Text = "н/д"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(68, 325)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Номер:"
        '
        'txtDov
        '
        Me.txtDov.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDov.Location = New System.Drawing.Point(116, 322)
        Me.txtDov.MaxLength = 200
        Me.txtDov.Name = "txtDov"
        Me.txtDov.Size = New System.Drawing.Size(208, 21)
        Me.txtDov.TabIndex = 8
        '
        'lblDovDate
        '
        Me.lblDovDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDovDate.AutoSize = True
        Me.lblDovDate.Location = New System.Drawing.Point(330, 325)
        Me.lblDovDate.Name = "lblDovDate"
        Me.lblDovDate.Size = New System.Drawing.Size(37, 13)
        Me.lblDovDate.TabIndex = 6
        Me.lblDovDate.Text = "Дата:"
        '
        'calDov
        '
        Me.calDov.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.calDov.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calDov.Location = New System.Drawing.Point(373, 322)
        Me.calDov.Name = "calDov"
        Me.calDov.Size = New System.Drawing.Size(103, 21)
        Me.calDov.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(17, 204)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(93, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Проводки через:"
        '
        'lnkFirm
        '
        Me.lnkFirm.AutoSize = True
        Me.lnkFirm.Location = New System.Drawing.Point(115, 204)
        Me.lnkFirm.Name = "lnkFirm"
        Me.lnkFirm.Size = New System.Drawing.Size(66, 13)
        Me.lnkFirm.TabIndex = 4
        Me.lnkFirm.TabStop = True
        Me.lnkFirm.Text = "не выбрано"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(50, 441)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Подписан:"
        '
        'lblOutputed
        '
        Me.lblOutputed.AutoSize = True
        Me.lblOutputed.Location = New System.Drawing.Point(113, 423)
        Me.lblOutputed.Name = "lblOutputed"
        Me.lblOutputed.Size = New System.Drawing.Size(24, 13)
        Me.lblOutputed.TabIndex = 11
        Me.lblOutputed.Text = "н/д"
        '
        'errProv
        '
        Me.errProv.ContainerControl = Me
        Me.errProv.Icon = CType(resources.GetObject("errProv.Icon"), System.Drawing.Icon)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(27, 94)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Наименование:"
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.Location = New System.Drawing.Point(117, 91)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(170, 21)
        Me.txtTitle.TabIndex = 3
        '
        'lnkGetter
        '
        Me.lnkGetter.AutoEllipsis = True
        Me.lnkGetter.Location = New System.Drawing.Point(115, 160)
        Me.lnkGetter.Name = "lnkGetter"
        Me.lnkGetter.Size = New System.Drawing.Size(362, 44)
        Me.lnkGetter.TabIndex = 4
        Me.lnkGetter.TabStop = True
        Me.lnkGetter.Text = "не выбрано"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(293, 94)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Вх. номер:"
        '
        'txtInNumber
        '
        Me.txtInNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInNumber.Location = New System.Drawing.Point(359, 91)
        Me.txtInNumber.Name = "txtInNumber"
        Me.txtInNumber.Size = New System.Drawing.Size(118, 21)
        Me.txtInNumber.TabIndex = 3
        '
        'txtOwner
        '
        Me.txtOwner.Location = New System.Drawing.Point(116, 238)
        Me.txtOwner.Name = "txtOwner"
        Me.txtOwner.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtOwner.Size = New System.Drawing.Size(361, 20)
        Me.txtOwner.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(41, 353)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Документы:"
        '
        'cmbDocsMode
        '
        Me.cmbDocsMode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDocsMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocsMode.FormattingEnabled = True
        Me.cmbDocsMode.Items.AddRange(New Object() {"Счет-фактура, накладная ТОРГ-12", "Универсальный передаточный документ"})
        Me.cmbDocsMode.Location = New System.Drawing.Point(116, 350)
        Me.cmbDocsMode.Name = "cmbDocsMode"
        Me.cmbDocsMode.Size = New System.Drawing.Size(360, 21)
        Me.cmbDocsMode.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(71, 380)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 13)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "E-mail:"
        '
        'txtMail
        '
        Me.txtMail.Location = New System.Drawing.Point(115, 377)
        Me.txtMail.MaxLength = 100
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(361, 21)
        Me.txtMail.TabIndex = 15
        '
        'lnkSetGetter
        '
        Me.lnkSetGetter.Location = New System.Drawing.Point(5, 160)
        Me.lnkSetGetter.Name = "lnkSetGetter"
        Me.lnkSetGetter.Size = New System.Drawing.Size(106, 13)
        Me.lnkSetGetter.TabIndex = 18
        Me.lnkSetGetter.TabStop = True
        Me.lnkSetGetter.Text = "Грузополучатель:"
        Me.lnkSetGetter.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(38, 120)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Покупатель:"
        '
        'lnlClient
        '
        Me.lnlClient.AutoEllipsis = True
        Me.lnlClient.Location = New System.Drawing.Point(116, 120)
        Me.lnlClient.Name = "lnlClient"
        Me.lnlClient.Size = New System.Drawing.Size(362, 40)
        Me.lnlClient.TabIndex = 4
        Me.lnlClient.TabStop = True
        Me.lnlClient.Text = "не выбрано"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(64, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Группа:"
        '
        'txtGroup
        '
        Me.txtGroup.Location = New System.Drawing.Point(117, 4)
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtGroup.Size = New System.Drawing.Size(361, 20)
        Me.txtGroup.TabIndex = 19
        '
        'ctrlContractPrimary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtGroup)
        Me.Controls.Add(Me.lnkSetGetter)
        Me.Controls.Add(Me.txtMail)
        Me.Controls.Add(Me.cmbDocsMode)
        Me.Controls.Add(Me.txtOwner)
        Me.Controls.Add(Me.txtInNumber)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.lnlClient)
        Me.Controls.Add(Me.lnkGetter)
        Me.Controls.Add(Me.lnkFirm)
        Me.Controls.Add(Me.calDov)
        Me.Controls.Add(Me.txtDov)
        Me.Controls.Add(Me.lblDovDate)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbOsnova)
        Me.Controls.Add(Me.txtDolgn)
        Me.Controls.Add(Me.calEnd)
        Me.Controls.Add(Me.calBegin)
        Me.Controls.Add(Me.txtNumber)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblOutputed)
        Me.Controls.Add(Me.lblSigned)
        Me.Controls.Add(Me.lblCreated)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "ctrlContractPrimary"
        Me.Size = New System.Drawing.Size(494, 477)
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOwner.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents txtNumber As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents calBegin As DateTimePicker
    Friend WithEvents calEnd As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtDolgn As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents cmbOsnova As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents lblCreated As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents lblSigned As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtDov As TextBox
    Friend WithEvents lblDovDate As Label
    Friend WithEvents calDov As DateTimePicker
    Friend WithEvents Label10 As Label
    Friend WithEvents lnkFirm As LinkLabel
    Friend WithEvents Label11 As Label
    Friend WithEvents lblOutputed As Label
    Friend WithEvents errProv As ErrorProvider
    Friend WithEvents txtTitle As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents lnkGetter As LinkLabel
    Friend WithEvents txtInNumber As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtOwner As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDocsMode As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents txtMail As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents lnkSetGetter As LinkLabel
    Friend WithEvents lnlClient As LinkLabel
    Friend WithEvents Label13 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents txtGroup As DevExpress.XtraEditors.ComboBoxEdit
End Class
