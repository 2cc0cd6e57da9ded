<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContractTypeBalanced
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lnkClient = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lnkRS = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtInNumber = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbMoves = New System.Windows.Forms.ComboBox()
        Me.calDate = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CtrlContractAttachments1 = New soldaro.shop.ctrlContractAttachments()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Наименование:"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(114, 54)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(327, 21)
        Me.txtTitle.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(366, 322)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(285, 322)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(60, 137)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Клиент:"
        '
        'lnkClient
        '
        Me.lnkClient.Location = New System.Drawing.Point(111, 137)
        Me.lnkClient.Name = "lnkClient"
        Me.lnkClient.Size = New System.Drawing.Size(330, 43)
        Me.lnkClient.TabIndex = 4
        Me.lnkClient.TabStop = True
        Me.lnkClient.Text = "Клиент"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 246)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Проводки через:"
        '
        'lnkRS
        '
        Me.lnkRS.AutoSize = True
        Me.lnkRS.Location = New System.Drawing.Point(111, 246)
        Me.lnkRS.Name = "lnkRS"
        Me.lnkRS.Size = New System.Drawing.Size(88, 13)
        Me.lnkRS.TabIndex = 4
        Me.lnkRS.TabStop = True
        Me.lnkRS.Text = "Расчетный счет"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(48, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Вх. номер:"
        '
        'txtInNumber
        '
        Me.txtInNumber.Location = New System.Drawing.Point(114, 81)
        Me.txtInNumber.Name = "txtInNumber"
        Me.txtInNumber.Size = New System.Drawing.Size(100, 21)
        Me.txtInNumber.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(47, 282)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Проводки:"
        '
        'cmbMoves
        '
        Me.cmbMoves.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMoves.FormattingEnabled = True
        Me.cmbMoves.Items.AddRange(New Object() {"Нет", "Только товар заглушка", "Любые списания"})
        Me.cmbMoves.Location = New System.Drawing.Point(114, 279)
        Me.cmbMoves.Name = "cmbMoves"
        Me.cmbMoves.Size = New System.Drawing.Size(327, 21)
        Me.cmbMoves.TabIndex = 6
        '
        'calDate
        '
        Me.calDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calDate.Location = New System.Drawing.Point(241, 81)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New System.Drawing.Size(97, 21)
        Me.calDate.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(220, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "от"
        '
        'CtrlContractAttachments1
        '
        Me.CtrlContractAttachments1.AutoSize = True
        Me.CtrlContractAttachments1.Location = New System.Drawing.Point(44, 103)
        Me.CtrlContractAttachments1.Name = "CtrlContractAttachments1"
        Me.CtrlContractAttachments1.Size = New System.Drawing.Size(143, 19)
        Me.CtrlContractAttachments1.TabIndex = 8
        '
        'frmContractTypeBalanced
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(453, 357)
        Me.ControlBox = False
        Me.Controls.Add(Me.CtrlContractAttachments1)
        Me.Controls.Add(Me.calDate)
        Me.Controls.Add(Me.cmbMoves)
        Me.Controls.Add(Me.txtInNumber)
        Me.Controls.Add(Me.lnkRS)
        Me.Controls.Add(Me.lnkClient)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContractTypeBalanced"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Балансовый договор"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lnkClient As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lnkRS As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtInNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbMoves As System.Windows.Forms.ComboBox
    Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CtrlContractAttachments1 As soldaro.shop.ctrlContractAttachments
End Class
