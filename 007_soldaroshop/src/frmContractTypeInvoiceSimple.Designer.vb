<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContractTypeInvoiceSimple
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
        components = New ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmContractTypeInvoiceSimple))
        ToolStrip1 = New ToolStrip()
        btnClose = New ToolStripButton()
        ToolStripSeparator1 = New ToolStripSeparator()
        btnSave = New ToolStripButton()
        Label1 = New Label()
        txtTitle = New TextBox()
        Label2 = New Label()
        txtInNumber = New TextBox()
        calBegin = New DateTimePicker()
        Label3 = New Label()
        Label4 = New Label()
        calEnd = New DateTimePicker()
        Label5 = New Label()
        lnkRS = New LinkLabel()
        errProv = New ErrorProvider(components)
        Label6 = New Label()
        lnkPayer = New LinkLabel()
        Label7 = New Label()
        lnkGetter = New LinkLabel()
        TabControl1 = New TabControl()
        tabPrimary = New TabPage()
        Label9 = New Label()
        cmbGroup = New DevExpress.XtraEditors.ComboBoxEdit()
        tabRealization = New TabPage()
        chkDocMode = New CheckBox()
        cmbDoc = New ComboBox()
        Label8 = New Label()
        rbtByDocument = New RadioButton()
        rbtByComplete = New RadioButton()
        CtrlContractAttachments1 = New ctrlContractAttachments()
        ToolStrip1.SuspendLayout()
        CType(errProv, ComponentModel.ISupportInitialize).BeginInit()
        TabControl1.SuspendLayout()
        tabPrimary.SuspendLayout()
        CType((cmbGroup.Properties), ComponentModel.ISupportInitialize).BeginInit()
        tabRealization.SuspendLayout()
        SuspendLayout()
        ' 
        ' ToolStrip1
        ' 
        ToolStrip1.Items.AddRange(New ToolStripItem() {btnClose, ToolStripSeparator1, btnSave})
        ToolStrip1.Location = New Point(3, 3)
        ToolStrip1.Name = "ToolStrip1"
        ToolStrip1.Size = New Size(716, 25)
        ToolStrip1.TabIndex = 0
        ToolStrip1.Text = "ToolStrip1"
        ' 
        ' btnClose
        ' 
        btnClose.Name = "btnClose"
        btnClose.Size = New Size(57, 22)
        btnClose.Text = "Закрыть"
        ' 
        ' ToolStripSeparator1
        ' 
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New Size(6, 25)
        ' 
        ' btnSave
        ' 
        btnSave.Image = CType(resources.GetObject("btnSave.Image"), Image)
        btnSave.Name = "btnSave"
        btnSave.Size = New Size(85, 22)
        btnSave.Text = "Сохранить"
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(40, 15)
        Label1.Name = "Label1"
        Label1.Size = New Size(84, 13)
        Label1.TabIndex = 1
        Label1.Text = "Наименование:"
        ' 
        ' txtTitle
        ' 
        txtTitle.Location = New Point(361, 11)
        txtTitle.Name = "txtTitle"
        txtTitle.Size = New Size(256, 21)
        txtTitle.TabIndex = 2
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New Point(28, 45)
        Label2.Name = "Label2"
        Label2.Size = New Size(96, 13)
        Label2.TabIndex = 1
        Label2.Text = "Входящий номер:"
        ' 
        ' txtInNumber
        ' 
        txtInNumber.Location = New Point(130, 42)
        txtInNumber.Name = "txtInNumber"
        txtInNumber.Size = New Size(112, 21)
        txtInNumber.TabIndex = 2
        ' 
        ' calBegin
        ' 
        calBegin.Format = DateTimePickerFormat.[Short]
        calBegin.Location = New Point(270, 42)
        calBegin.Name = "calBegin"
        calBegin.Size = New Size(94, 21)
        calBegin.TabIndex = 3
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New Point(245, 45)
        Label3.Name = "Label3"
        Label3.Size = New Size(19, 13)
        Label3.TabIndex = 1
        Label3.Text = "от"
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Location = New Point(37, 75)
        Label4.Name = "Label4"
        Label4.Size = New Size(87, 13)
        Label4.TabIndex = 1
        Label4.Text = "Срок действия:"
        ' 
        ' calEnd
        ' 
        calEnd.Checked = False
        calEnd.Format = DateTimePickerFormat.[Short]
        calEnd.Location = New Point(130, 69)
        calEnd.Name = "calEnd"
        calEnd.ShowCheckBox = True
        calEnd.Size = New Size(112, 21)
        calEnd.TabIndex = 3
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Location = New Point(31, 101)
        Label5.Name = "Label5"
        Label5.Size = New Size(93, 13)
        Label5.TabIndex = 1
        Label5.Text = "Проводки через:"
        ' 
        ' lnkRS
        ' 
        lnkRS.AutoSize = True
        lnkRS.Location = New Point(127, 101)
        lnkRS.Name = "lnkRS"
        lnkRS.Size = New Size(57, 13)
        lnkRS.TabIndex = 4
        lnkRS.TabStop = True
        lnkRS.Text = "не указан"
        ' 
        ' errProv
        ' 
        errProv.BlinkStyle = ErrorBlinkStyle.NeverBlink
        errProv.ContainerControl = Me
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Location = New Point(54, 125)
        Label6.Name = "Label6"
        Label6.Size = New Size(68, 13)
        Label6.TabIndex = 1
        Label6.Text = "Поставщик:"
        ' 
        ' lnkPayer
        ' 
        lnkPayer.AutoEllipsis = True
        lnkPayer.Location = New Point(126, 125)
        lnkPayer.Name = "lnkPayer"
        lnkPayer.Size = New Size(569, 36)
        lnkPayer.TabIndex = 5
        lnkPayer.TabStop = True
        lnkPayer.Text = "не указан"
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Location = New Point(15, 161)
        Label7.Name = "Label7"
        Label7.Size = New Size(106, 13)
        Label7.TabIndex = 1
        Label7.Text = "Грузоотправитель:"
        ' 
        ' lnkGetter
        ' 
        lnkGetter.AutoEllipsis = True
        lnkGetter.Location = New Point(126, 161)
        lnkGetter.Name = "lnkGetter"
        lnkGetter.Size = New Size(569, 36)
        lnkGetter.TabIndex = 5
        lnkGetter.TabStop = True
        lnkGetter.Text = "не указан"
        ' 
        ' TabControl1
        ' 
        TabControl1.Controls.Add(tabPrimary)
        TabControl1.Controls.Add(tabRealization)
        TabControl1.Dock = DockStyle.Fill
        TabControl1.Location = New Point(3, 28)
        TabControl1.Name = "TabControl1"
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New Size(716, 244)
        TabControl1.TabIndex = 6
        ' 
        ' tabPrimary
        ' 
        tabPrimary.Controls.Add(CtrlContractAttachments1)
        tabPrimary.Controls.Add(Label9)
        tabPrimary.Controls.Add(cmbGroup)
        tabPrimary.Controls.Add(Label1)
        tabPrimary.Controls.Add(lnkGetter)
        tabPrimary.Controls.Add(Label2)
        tabPrimary.Controls.Add(lnkPayer)
        tabPrimary.Controls.Add(Label4)
        tabPrimary.Controls.Add(lnkRS)
        tabPrimary.Controls.Add(Label5)
        tabPrimary.Controls.Add(calEnd)
        tabPrimary.Controls.Add(Label6)
        tabPrimary.Controls.Add(calBegin)
        tabPrimary.Controls.Add(Label3)
        tabPrimary.Controls.Add(txtInNumber)
        tabPrimary.Controls.Add(Label7)
        tabPrimary.Controls.Add(txtTitle)
        tabPrimary.Location = New Point(4, 22)
        tabPrimary.Name = "tabPrimary"
        tabPrimary.Padding = New Padding(3)
        tabPrimary.Size = New Size(708, 218)
        tabPrimary.TabIndex = 0
        tabPrimary.Text = "Общее"
        tabPrimary.UseVisualStyleBackColor = True
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Location = New Point(344, 16)
        Label9.Name = "Label9"
        Label9.Size = New Size(11, 13)
        Label9.TabIndex = 7
        Label9.Text = "-"
        ' 
        ' cmbGroup
        ' 
        cmbGroup.Location = New Point(129, 12)
        cmbGroup.Name = "cmbGroup"
        cmbGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbGroup.Size = New Size(209, 20)
        cmbGroup.TabIndex = 6
        ' 
        ' tabRealization
        ' 
        tabRealization.Controls.Add(chkDocMode)
        tabRealization.Controls.Add(cmbDoc)
        tabRealization.Controls.Add(Label8)
        tabRealization.Controls.Add(rbtByDocument)
        tabRealization.Controls.Add(rbtByComplete)
        tabRealization.Location = New Point(4, 22)
        tabRealization.Name = "tabRealization"
        tabRealization.Padding = New Padding(3)
        tabRealization.Size = New Size(708, 218)
        tabRealization.TabIndex = 1
        tabRealization.Text = "Реализация"
        tabRealization.UseVisualStyleBackColor = True
        ' 
        ' chkDocMode
        ' 
        chkDocMode.AutoSize = True
        chkDocMode.Location = New Point(174, 77)
        chkDocMode.Name = "chkDocMode"
        chkDocMode.Size = New Size(216, 17)
        chkDocMode.TabIndex = 3
        chkDocMode.Text = "УПД вместо счет-фактуры и ТОРГ-12"
        chkDocMode.UseVisualStyleBackColor = True
        ' 
        ' cmbDoc
        ' 
        cmbDoc.DropDownStyle = ComboBoxStyle.DropDownList
        cmbDoc.Enabled = False
        cmbDoc.FormattingEnabled = True
        cmbDoc.Location = New Point(322, 35)
        cmbDoc.Name = "cmbDoc"
        cmbDoc.Size = New Size(369, 21)
        cmbDoc.TabIndex = 2
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Location = New Point(16, 13)
        Label8.Name = "Label8"
        Label8.Size = New Size(152, 13)
        Label8.TabIndex = 1
        Label8.Text = "Формирование проводок по:"
        ' 
        ' rbtByDocument
        ' 
        rbtByDocument.AutoSize = True
        rbtByDocument.Location = New Point(174, 36)
        rbtByDocument.Name = "rbtByDocument"
        rbtByDocument.Size = New Size(142, 17)
        rbtByDocument.TabIndex = 0
        rbtByDocument.Text = "По выдаче документа:"
        rbtByDocument.UseVisualStyleBackColor = True
        ' 
        ' rbtByComplete
        ' 
        rbtByComplete.AutoSize = True
        rbtByComplete.Checked = True
        rbtByComplete.Location = New Point(174, 13)
        rbtByComplete.Name = "rbtByComplete"
        rbtByComplete.Size = New Size(105, 17)
        rbtByComplete.TabIndex = 0
        rbtByComplete.TabStop = True
        rbtByComplete.Text = "По проведению"
        rbtByComplete.UseVisualStyleBackColor = True
        ' 
        ' CtrlContractAttachments1
        ' 
        CtrlContractAttachments1.AutoSize = True
        CtrlContractAttachments1.Location = New Point(57, 190)
        CtrlContractAttachments1.Name = "CtrlContractAttachments1"
        CtrlContractAttachments1.Size = New Size(143, 19)
        CtrlContractAttachments1.TabIndex = 8
        ' 
        ' frmContractTypeInvoiceSimple
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(722, 275)
        ControlBox = False
        Controls.Add(TabControl1)
        Controls.Add(ToolStrip1)
        Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(204))
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmContractTypeInvoiceSimple"
        Padding = New Padding(3)
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
        Text = "Поставка обрудования и материалов"
        ToolStrip1.ResumeLayout(False)
        ToolStrip1.PerformLayout()
        CType(errProv, ComponentModel.ISupportInitialize).EndInit()
        TabControl1.ResumeLayout(False)
        tabPrimary.ResumeLayout(False)
        tabPrimary.PerformLayout()
        CType((cmbGroup.Properties), ComponentModel.ISupportInitialize).EndInit()
        tabRealization.ResumeLayout(False)
        tabRealization.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btnClose As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btnSave As ToolStripButton
    Friend WithEvents Label1 As Label
    Friend WithEvents txtTitle As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtInNumber As TextBox
    Friend WithEvents calBegin As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents calEnd As DateTimePicker
    Friend WithEvents Label5 As Label
    Friend WithEvents lnkRS As LinkLabel
    Friend WithEvents errProv As ErrorProvider
    Friend WithEvents lnkPayer As LinkLabel
    Friend WithEvents Label6 As Label
    Friend WithEvents lnkGetter As LinkLabel
    Friend WithEvents Label7 As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents tabPrimary As TabPage
    Friend WithEvents tabRealization As TabPage
    Friend WithEvents rbtByDocument As RadioButton
    Friend WithEvents rbtByComplete As RadioButton
    Friend WithEvents cmbDoc As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents chkDocMode As CheckBox
    Friend WithEvents Label9 As Label
    Friend WithEvents cmbGroup As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents CtrlContractAttachments1 As ctrlContractAttachments
End Class
