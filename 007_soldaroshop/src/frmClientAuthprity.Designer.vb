<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientAuthprity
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
        components = New System.ComponentModel.Container()
        btnOK = New System.Windows.Forms.Button()
        btnCancel = New System.Windows.Forms.Button()
        Label1 = New System.Windows.Forms.Label()
        txtNumber = New System.Windows.Forms.TextBox()
        calDate = New System.Windows.Forms.DateTimePicker()
        Label2 = New System.Windows.Forms.Label()
        calTill = New System.Windows.Forms.DateTimePicker()
        Label3 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        errprov = New System.Windows.Forms.ErrorProvider(components)
        chkAutoClose = New System.Windows.Forms.CheckBox()
        tip = New System.Windows.Forms.ToolTip(components)
        lblClosedAt = New System.Windows.Forms.Label()
        lnkContact = New System.Windows.Forms.LinkLabel()
        cmbDolgn = New DevExpress.XtraEditors.ComboBoxEdit()
        lnkChangeDov = New System.Windows.Forms.LinkLabel()
        Label4 = New System.Windows.Forms.Label()
        lnkAtt = New DevExpress.XtraEditors.HyperlinkLabelControl()
        CType(errprov, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbDolgn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' btnOK
        ' 
        btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        btnOK.Location = New System.Drawing.Point(526, 199)
        btnOK.Name = "btnOK"
        btnOK.Size = New System.Drawing.Size(75, 23)
        btnOK.TabIndex = 7
        btnOK.Text = "OK"
        btnOK.UseVisualStyleBackColor = True
        ' 
        ' btnCancel
        ' 
        btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        btnCancel.Location = New System.Drawing.Point(445, 199)
        btnCancel.Name = "btnCancel"
        btnCancel.Size = New System.Drawing.Size(75, 23)
        btnCancel.TabIndex = 8
        btnCancel.Text = "Отмена"
        btnCancel.UseVisualStyleBackColor = True
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(17, 27)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(96, 13)
        Label1.TabIndex = 1
        Label1.Text = "Входящий номер:"
        ' 
        ' txtNumber
        ' 
        txtNumber.Location = New System.Drawing.Point(119, 24)
        txtNumber.Name = "txtNumber"
        txtNumber.Size = New System.Drawing.Size(95, 21)
        txtNumber.TabIndex = 0
        ' 
        ' calDate
        ' 
        calDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        calDate.Location = New System.Drawing.Point(119, 51)
        calDate.Name = "calDate"
        calDate.Size = New System.Drawing.Size(95, 21)
        calDate.TabIndex = 1
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(77, 55)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(36, 13)
        Label2.TabIndex = 1
        Label2.Text = "Срок:"
        ' 
        ' calTill
        ' 
        calTill.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        calTill.Location = New System.Drawing.Point(237, 51)
        calTill.Name = "calTill"
        calTill.Size = New System.Drawing.Size(95, 21)
        calTill.TabIndex = 2
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(220, 54)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(11, 13)
        Label3.TabIndex = 1
        Label3.Text = "-"
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(45, 148)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(68, 13)
        Label5.TabIndex = 5
        Label5.Text = "Должность:"
        ' 
        ' errprov
        ' 
        errprov.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        errprov.ContainerControl = Me
        ' 
        ' chkAutoClose
        ' 
        chkAutoClose.AutoSize = True
        chkAutoClose.Location = New System.Drawing.Point(119, 78)
        chkAutoClose.Name = "chkAutoClose"
        chkAutoClose.Size = New System.Drawing.Size(260, 17)
        chkAutoClose.TabIndex = 3
        chkAutoClose.Text = "Закрыть с отгрузкой (разовая доверенность)"
        tip.SetToolTip(chkAutoClose, "Доверенность будет закрыта после первой отгрузки (форма ТОРГ-12)")
        chkAutoClose.UseVisualStyleBackColor = True
        ' 
        ' lblClosedAt
        ' 
        lblClosedAt.AutoSize = True
        lblClosedAt.Location = New System.Drawing.Point(119, 100)
        lblClosedAt.Name = "lblClosedAt"
        lblClosedAt.Size = New System.Drawing.Size(19, 13)
        lblClosedAt.TabIndex = 9
        lblClosedAt.Text = "..."
        ' 
        ' lnkContact
        ' 
        lnkContact.AutoSize = True
        lnkContact.Location = New System.Drawing.Point(116, 123)
        lnkContact.Name = "lnkContact"
        lnkContact.Size = New System.Drawing.Size(58, 13)
        lnkContact.TabIndex = 10
        lnkContact.TabStop = True
        lnkContact.Text = "Не указан"
        ' 
        ' cmbDolgn
        ' 
        cmbDolgn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmbDolgn.Location = New System.Drawing.Point(119, 145)
        cmbDolgn.Name = "cmbDolgn"
        cmbDolgn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbDolgn.Properties.MaxLength = 250
        cmbDolgn.Size = New System.Drawing.Size(482, 20)
        cmbDolgn.TabIndex = 11
        ' 
        ' lnkChangeDov
        ' 
        lnkChangeDov.AutoSize = True
        lnkChangeDov.Location = New System.Drawing.Point(38, 123)
        lnkChangeDov.Name = "lnkChangeDov"
        lnkChangeDov.Size = New System.Drawing.Size(75, 13)
        lnkChangeDov.TabIndex = 12
        lnkChangeDov.TabStop = True
        lnkChangeDov.Text = "Доверенный:"
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(52, 178)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(61, 13)
        Label4.TabIndex = 13
        Label4.Text = "Вложения:"
        ' 
        ' lnkAtt
        ' 
        lnkAtt.Cursor = Cursors.Hand
        lnkAtt.Location = New System.Drawing.Point(119, 178)
        lnkAtt.Name = "lnkAtt"
        lnkAtt.Size = New System.Drawing.Size(70, 13)
        lnkAtt.TabIndex = 14
        lnkAtt.Text = "без вложений"
        ' 
        ' frmClientAuthprity
        ' 
        AcceptButton = btnOK
        AutoScaleDimensions = New System.Drawing.SizeF(6F, 13F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        CancelButton = btnCancel
        ClientSize = New System.Drawing.Size(613, 234)
        ControlBox = False
        Controls.Add(lnkAtt)
        Controls.Add(Label4)
        Controls.Add(lnkChangeDov)
        Controls.Add(cmbDolgn)
        Controls.Add(lnkContact)
        Controls.Add(lblClosedAt)
        Controls.Add(chkAutoClose)
        Controls.Add(Label5)
        Controls.Add(calTill)
        Controls.Add(calDate)
        Controls.Add(txtNumber)
        Controls.Add(Label3)
        Controls.Add(Label2)
        Controls.Add(Label1)
        Controls.Add(btnCancel)
        Controls.Add(btnOK)
        Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(204))
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Name = "frmClientAuthprity"
        ShowInTaskbar = False
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Text = "Доверенность контрагента"
        CType(errprov, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbDolgn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents calTill As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents errprov As System.Windows.Forms.ErrorProvider
    Friend WithEvents chkAutoClose As System.Windows.Forms.CheckBox
    Friend WithEvents tip As System.Windows.Forms.ToolTip
    Friend WithEvents lblClosedAt As System.Windows.Forms.Label
    Friend WithEvents lnkContact As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbDolgn As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lnkChangeDov As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAtt As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
