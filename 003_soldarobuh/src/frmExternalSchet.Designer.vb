<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExternalSchet
    Inherits System.Windows.Forms.Form

    'Form переопределяет dispose для очистки списка компонентов.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExternalSchet))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAccept = New System.Windows.Forms.ToolStripButton()
        Me.btnUnAccept = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIN = New System.Windows.Forms.TextBox()
        Me.calDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lnkContract = New System.Windows.Forms.LinkLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.chkEDO = New System.Windows.Forms.CheckBox()
        Me.calApply = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ctrlNalogs = New ctrlInvoiceNalogs()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CtrlExternalAttachments1 = New ctrlExternalAttachments()
        Me.toolPrimary.SuspendLayout()
        Me.SuspendLayout
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator2, Me.btnAccept, Me.btnUnAccept})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(617, 25)
        Me.toolPrimary.TabIndex = 0
        Me.toolPrimary.Text = "ToolStrip1"
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(57, 22)
        Me.btnClose.Text = "Закрыть"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"),System.Drawing.Image)
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(23, 22)
        Me.btnSave.Text = "Сохранить"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnAccept
        '
        Me.btnAccept.Image = CType(resources.GetObject("btnAccept.Image"),System.Drawing.Image)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(135, 22)
        Me.btnAccept.Text = "Провести документ"
        '
        'btnUnAccept
        '
        Me.btnUnAccept.Image = CType(resources.GetObject("btnUnAccept.Image"),System.Drawing.Image)
        Me.btnUnAccept.Name = "btnUnAccept"
        Me.btnUnAccept.Size = New System.Drawing.Size(136, 22)
        Me.btnUnAccept.Text = "Снять с проведения"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(17, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Входящий номер:"
        '
        'txtIN
        '
        Me.txtIN.Location = New System.Drawing.Point(119, 37)
        Me.txtIN.MaxLength = 50
        Me.txtIN.Name = "txtIN"
        Me.txtIN.Size = New System.Drawing.Size(136, 21)
        Me.txtIN.TabIndex = 2
        '
        'calDate
        '
        Me.calDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calDate.Location = New System.Drawing.Point(286, 37)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New System.Drawing.Size(93, 21)
        Me.calDate.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(261, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "от"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(59, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Договор:"
        '
        'lnkContract
        '
        Me.lnkContract.AutoEllipsis = true
        Me.lnkContract.Location = New System.Drawing.Point(116, 112)
        Me.lnkContract.Name = "lnkContract"
        Me.lnkContract.Size = New System.Drawing.Size(494, 34)
        Me.lnkContract.TabIndex = 4
        Me.lnkContract.TabStop = true
        Me.lnkContract.Text = "не указан"
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Location = New System.Drawing.Point(35, 307)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Комментарий:"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(119, 304)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(491, 21)
        Me.txtComment.TabIndex = 6
        '
        'chkEDO
        '
        Me.chkEDO.AutoSize = true
        Me.chkEDO.Location = New System.Drawing.Point(119, 87)
        Me.chkEDO.Name = "chkEDO"
        Me.chkEDO.Size = New System.Drawing.Size(131, 17)
        Me.chkEDO.TabIndex = 7
        Me.chkEDO.Text = "Получен электронно"
        Me.chkEDO.UseVisualStyleBackColor = true
        '
        'calApply
        '
        Me.calApply.Checked = false
        Me.calApply.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calApply.Location = New System.Drawing.Point(515, 34)
        Me.calApply.Name = "calApply"
        Me.calApply.ShowCheckBox = true
        Me.calApply.Size = New System.Drawing.Size(95, 21)
        Me.calApply.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Location = New System.Drawing.Point(453, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "К зачету:"
        '
        'ctrlNalogs
        '
        Me.ctrlNalogs.CanMinus = false
        Me.ctrlNalogs.Location = New System.Drawing.Point(119, 149)
        Me.ctrlNalogs.Name = "ctrlNalogs"
        Me.ctrlNalogs.OnlyNoNDS = false
        Me.ctrlNalogs.Size = New System.Drawing.Size(491, 149)
        Me.ctrlNalogs.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Location = New System.Drawing.Point(71, 151)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Сумма:"
        '
        'CtrlExternalAttachments1
        '
        Me.CtrlExternalAttachments1.AutoSize = true
        Me.CtrlExternalAttachments1.Location = New System.Drawing.Point(47, 331)
        Me.CtrlExternalAttachments1.Name = "CtrlExternalAttachments1"
        Me.CtrlExternalAttachments1.Size = New System.Drawing.Size(145, 21)
        Me.CtrlExternalAttachments1.TabIndex = 16
        '
        'frmExternalSchet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(623, 360)
        Me.ControlBox = false
        Me.Controls.Add(Me.CtrlExternalAttachments1)
        Me.Controls.Add(Me.ctrlNalogs)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.calApply)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.chkEDO)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.lnkContract)
        Me.Controls.Add(Me.calDate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtIN)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmExternalSchet"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Входящий счет на оплату"
        Me.toolPrimary.ResumeLayout(false)
        Me.toolPrimary.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIN As System.Windows.Forms.TextBox
    Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lnkContract As System.Windows.Forms.LinkLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkEDO As System.Windows.Forms.CheckBox
    Friend WithEvents btnAccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUnAccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents calApply As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ctrlNalogs As ctrlInvoiceNalogs
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CtrlExternalAttachments1 As ctrlExternalAttachments
End Class
