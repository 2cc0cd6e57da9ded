<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExternalKSFReturn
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExternalKSFReturn))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnAccept = New System.Windows.Forms.ToolStripButton
        Me.btnUnAccept = New System.Windows.Forms.ToolStripButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtIN = New System.Windows.Forms.TextBox
        Me.calDate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lnkContract = New System.Windows.Forms.LinkLabel
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtComment = New System.Windows.Forms.TextBox
        Me.chkEDO = New System.Windows.Forms.CheckBox
        Me.chkCorrect = New System.Windows.Forms.CheckBox
        Me.numCorrect = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.calCorrect = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lnkReturn = New System.Windows.Forms.LinkLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.lnkSource = New System.Windows.Forms.LinkLabel
        Me.Label9 = New System.Windows.Forms.Label
        Me.lnkKSF = New System.Windows.Forms.LinkLabel
        Me.CtrlExternalAttachments1 = New soldaro.buh.ctrlExternalAttachments
        Me.ctrlNalogs = New soldaro.buh.ctrlInvoiceNalogs
        Me.calApply = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.toolPrimary.SuspendLayout()
        CType(Me.numCorrect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator2, Me.btnAccept, Me.btnUnAccept})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(644, 25)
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
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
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
        Me.btnAccept.Image = CType(resources.GetObject("btnAccept.Image"), System.Drawing.Image)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(135, 22)
        Me.btnAccept.Text = "Провести документ"
        '
        'btnUnAccept
        '
        Me.btnUnAccept.Image = CType(resources.GetObject("btnUnAccept.Image"), System.Drawing.Image)
        Me.btnUnAccept.Name = "btnUnAccept"
        Me.btnUnAccept.Size = New System.Drawing.Size(136, 22)
        Me.btnUnAccept.Text = "Снять с проведения"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(44, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Входящий номер:"
        '
        'txtIN
        '
        Me.txtIN.Location = New System.Drawing.Point(146, 35)
        Me.txtIN.MaxLength = 50
        Me.txtIN.Name = "txtIN"
        Me.txtIN.Size = New System.Drawing.Size(136, 21)
        Me.txtIN.TabIndex = 2
        '
        'calDate
        '
        Me.calDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calDate.Location = New System.Drawing.Point(313, 35)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New System.Drawing.Size(101, 21)
        Me.calDate.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(288, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "от"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(87, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Договор:"
        '
        'lnkContract
        '
        Me.lnkContract.AutoEllipsis = True
        Me.lnkContract.Location = New System.Drawing.Point(143, 119)
        Me.lnkContract.Name = "lnkContract"
        Me.lnkContract.Size = New System.Drawing.Size(466, 32)
        Me.lnkContract.TabIndex = 4
        Me.lnkContract.TabStop = True
        Me.lnkContract.Text = "не указан"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(62, 387)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Комментарий:"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(146, 384)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(491, 21)
        Me.txtComment.TabIndex = 6
        '
        'chkEDO
        '
        Me.chkEDO.AutoSize = True
        Me.chkEDO.Location = New System.Drawing.Point(146, 62)
        Me.chkEDO.Name = "chkEDO"
        Me.chkEDO.Size = New System.Drawing.Size(131, 17)
        Me.chkEDO.TabIndex = 7
        Me.chkEDO.Text = "Получен электронно"
        Me.chkEDO.UseVisualStyleBackColor = True
        '
        'chkCorrect
        '
        Me.chkCorrect.AutoSize = True
        Me.chkCorrect.Location = New System.Drawing.Point(29, 88)
        Me.chkCorrect.Name = "chkCorrect"
        Me.chkCorrect.Size = New System.Drawing.Size(112, 17)
        Me.chkCorrect.TabIndex = 10
        Me.chkCorrect.Text = "Исправление №:"
        Me.chkCorrect.UseVisualStyleBackColor = True
        '
        'numCorrect
        '
        Me.numCorrect.Enabled = False
        Me.numCorrect.Location = New System.Drawing.Point(147, 86)
        Me.numCorrect.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numCorrect.Name = "numCorrect"
        Me.numCorrect.Size = New System.Drawing.Size(135, 21)
        Me.numCorrect.TabIndex = 11
        Me.numCorrect.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(288, 92)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "от"
        '
        'calCorrect
        '
        Me.calCorrect.Enabled = False
        Me.calCorrect.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calCorrect.Location = New System.Drawing.Point(313, 86)
        Me.calCorrect.Name = "calCorrect"
        Me.calCorrect.Size = New System.Drawing.Size(101, 21)
        Me.calCorrect.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(98, 241)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Сумма:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(88, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Возврат:"
        '
        'lnkReturn
        '
        Me.lnkReturn.AutoSize = True
        Me.lnkReturn.Location = New System.Drawing.Point(143, 151)
        Me.lnkReturn.Name = "lnkReturn"
        Me.lnkReturn.Size = New System.Drawing.Size(57, 13)
        Me.lnkReturn.TabIndex = 17
        Me.lnkReturn.TabStop = True
        Me.lnkReturn.Text = "не указан"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(78, 174)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Исходный:"
        '
        'lnkSource
        '
        Me.lnkSource.AutoSize = True
        Me.lnkSource.Location = New System.Drawing.Point(143, 174)
        Me.lnkSource.Name = "lnkSource"
        Me.lnkSource.Size = New System.Drawing.Size(60, 13)
        Me.lnkSource.TabIndex = 18
        Me.lnkSource.TabStop = True
        Me.lnkSource.Text = "не выбран"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(107, 202)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "КСФ:"
        '
        'lnkKSF
        '
        Me.lnkKSF.AutoSize = True
        Me.lnkKSF.Location = New System.Drawing.Point(143, 202)
        Me.lnkKSF.Name = "lnkKSF"
        Me.lnkKSF.Size = New System.Drawing.Size(24, 13)
        Me.lnkKSF.TabIndex = 19
        Me.lnkKSF.TabStop = True
        Me.lnkKSF.Text = "н/д"
        '
        'CtrlExternalAttachments1
        '
        Me.CtrlExternalAttachments1.AutoSize = True
        Me.CtrlExternalAttachments1.Location = New System.Drawing.Point(74, 411)
        Me.CtrlExternalAttachments1.Name = "CtrlExternalAttachments1"
        Me.CtrlExternalAttachments1.Size = New System.Drawing.Size(145, 21)
        Me.CtrlExternalAttachments1.TabIndex = 16
        '
        'ctrlNalogs
        '
        Me.ctrlNalogs.CanMinus = False
        Me.ctrlNalogs.Location = New System.Drawing.Point(146, 238)
        Me.ctrlNalogs.Name = "ctrlNalogs"
        Me.ctrlNalogs.OnlyNoNDS = False
        Me.ctrlNalogs.Size = New System.Drawing.Size(491, 140)
        Me.ctrlNalogs.TabIndex = 15
        '
        'calApply
        '
        Me.calApply.Checked = False
        Me.calApply.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calApply.Location = New System.Drawing.Point(542, 32)
        Me.calApply.Name = "calApply"
        Me.calApply.ShowCheckBox = True
        Me.calApply.Size = New System.Drawing.Size(95, 21)
        Me.calApply.TabIndex = 21
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(480, 35)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "К зачету:"
        '
        'frmExternalKSFReturn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(650, 438)
        Me.ControlBox = False
        Me.Controls.Add(Me.calApply)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lnkKSF)
        Me.Controls.Add(Me.lnkSource)
        Me.Controls.Add(Me.lnkReturn)
        Me.Controls.Add(Me.CtrlExternalAttachments1)
        Me.Controls.Add(Me.ctrlNalogs)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.numCorrect)
        Me.Controls.Add(Me.chkCorrect)
        Me.Controls.Add(Me.chkEDO)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.lnkContract)
        Me.Controls.Add(Me.calCorrect)
        Me.Controls.Add(Me.calDate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtIN)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExternalKSFReturn"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Корректировочный счет-фактура по возврату поставщику"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.numCorrect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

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
    Friend WithEvents chkCorrect As System.Windows.Forms.CheckBox
    Friend WithEvents numCorrect As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents calCorrect As System.Windows.Forms.DateTimePicker
    Friend WithEvents ctrlNalogs As soldaro.buh.ctrlInvoiceNalogs
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CtrlExternalAttachments1 As soldaro.buh.ctrlExternalAttachments
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lnkReturn As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lnkSource As System.Windows.Forms.LinkLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lnkKSF As System.Windows.Forms.LinkLabel
    Friend WithEvents calApply As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
