<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExternalSFCorrect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExternalSFCorrect))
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lnkSource = New System.Windows.Forms.LinkLabel()
        Me.chkCorrect = New System.Windows.Forms.CheckBox()
        Me.numCorrect = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.calCorrect = New System.Windows.Forms.DateTimePicker()
        Me.ctrlNalogs = New soldaro.buh.ctrlInvoiceNalogs()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CtrlExternalAttachments1 = New soldaro.buh.ctrlExternalAttachments()
        Me.toolPrimary.SuspendLayout()
        CType(Me.numCorrect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator2, Me.btnAccept, Me.btnUnAccept})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(643, 25)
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
        Me.calDate.Location = New System.Drawing.Point(313, 35)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New System.Drawing.Size(141, 21)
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
        Me.lnkContract.Location = New System.Drawing.Point(144, 119)
        Me.lnkContract.Name = "lnkContract"
        Me.lnkContract.Size = New System.Drawing.Size(466, 39)
        Me.lnkContract.TabIndex = 4
        Me.lnkContract.TabStop = True
        Me.lnkContract.Text = "не указан"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(62, 346)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Комментарий:"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(146, 343)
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
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(79, 167)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Исходный:"
        '
        'lnkSource
        '
        Me.lnkSource.AutoSize = True
        Me.lnkSource.Location = New System.Drawing.Point(144, 167)
        Me.lnkSource.Name = "lnkSource"
        Me.lnkSource.Size = New System.Drawing.Size(57, 13)
        Me.lnkSource.TabIndex = 9
        Me.lnkSource.TabStop = True
        Me.lnkSource.Text = "не указан"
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
        Me.calCorrect.Location = New System.Drawing.Point(313, 86)
        Me.calCorrect.Name = "calCorrect"
        Me.calCorrect.Size = New System.Drawing.Size(141, 21)
        Me.calCorrect.TabIndex = 3
        '
        'ctrlNalogs
        '
        Me.ctrlNalogs.CanMinus = False
        Me.ctrlNalogs.Location = New System.Drawing.Point(146, 188)
        Me.ctrlNalogs.Name = "ctrlNalogs"
        Me.ctrlNalogs.OnlyNoNDS = False
        Me.ctrlNalogs.Size = New System.Drawing.Size(491, 149)
        Me.ctrlNalogs.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(98, 190)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Сумма:"
        '
        'CtrlExternalAttachments1
        '
        Me.CtrlExternalAttachments1.AutoSize = True
        Me.CtrlExternalAttachments1.Location = New System.Drawing.Point(74, 370)
        Me.CtrlExternalAttachments1.Name = "CtrlExternalAttachments1"
        Me.CtrlExternalAttachments1.Size = New System.Drawing.Size(145, 21)
        Me.CtrlExternalAttachments1.TabIndex = 16
        '
        'frmExternalSFCorrect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(649, 401)
        Me.ControlBox = False
        Me.Controls.Add(Me.CtrlExternalAttachments1)
        Me.Controls.Add(Me.ctrlNalogs)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.numCorrect)
        Me.Controls.Add(Me.chkCorrect)
        Me.Controls.Add(Me.lnkSource)
        Me.Controls.Add(Me.chkEDO)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.lnkContract)
        Me.Controls.Add(Me.calCorrect)
        Me.Controls.Add(Me.calDate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtIN)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExternalSFCorrect"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Корректировочный счет-фактура"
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
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lnkSource As System.Windows.Forms.LinkLabel
    Friend WithEvents chkCorrect As System.Windows.Forms.CheckBox
    Friend WithEvents numCorrect As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents calCorrect As System.Windows.Forms.DateTimePicker
    Friend WithEvents ctrlNalogs As ctrlInvoiceNalogs
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CtrlExternalAttachments1 As ctrlExternalAttachments

End Class
