<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecurityTemplate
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
    'Для ее изменения используйте конструктор форм Windows. 
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lnkDevision = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.rbtSourceDev = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lnkSourceManager = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.rbtSourceManager = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rbtDestAny = New System.Windows.Forms.RadioButton()
        Me.lnkDestManager = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.rbtDestManager = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.calTill = New System.Windows.Forms.DateTimePicker()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lnkDevision
        '
        Me.lnkDevision.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkDevision.Location = New System.Drawing.Point(142, 31)
        Me.lnkDevision.Name = "lnkDevision"
        Me.lnkDevision.Size = New System.Drawing.Size(110, 13)
        Me.lnkDevision.TabIndex = 1
        Me.lnkDevision.Text = "HyperlinkLabelControl1"
        '
        'rbtSourceDev
        '
        Me.rbtSourceDev.AutoSize = True
        Me.rbtSourceDev.Location = New System.Drawing.Point(31, 29)
        Me.rbtSourceDev.Name = "rbtSourceDev"
        Me.rbtSourceDev.Size = New System.Drawing.Size(109, 17)
        Me.rbtSourceDev.TabIndex = 2
        Me.rbtSourceDev.TabStop = True
        Me.rbtSourceDev.Text = "Подразделение:"
        Me.rbtSourceDev.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Источник запроса:"
        '
        'lnkSourceManager
        '
        Me.lnkSourceManager.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkSourceManager.Location = New System.Drawing.Point(122, 52)
        Me.lnkSourceManager.Name = "lnkSourceManager"
        Me.lnkSourceManager.Size = New System.Drawing.Size(110, 13)
        Me.lnkSourceManager.TabIndex = 1
        Me.lnkSourceManager.Text = "HyperlinkLabelControl1"
        '
        'rbtSourceManager
        '
        Me.rbtSourceManager.AutoSize = True
        Me.rbtSourceManager.Location = New System.Drawing.Point(31, 50)
        Me.rbtSourceManager.Name = "rbtSourceManager"
        Me.rbtSourceManager.Size = New System.Drawing.Size(85, 17)
        Me.rbtSourceManager.TabIndex = 2
        Me.rbtSourceManager.TabStop = True
        Me.rbtSourceManager.Text = "Сотрудник:"
        Me.rbtSourceManager.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Разрешение выдает:"
        '
        'rbtDestAny
        '
        Me.rbtDestAny.AutoSize = True
        Me.rbtDestAny.Location = New System.Drawing.Point(18, 10)
        Me.rbtDestAny.Name = "rbtDestAny"
        Me.rbtDestAny.Size = New System.Drawing.Size(379, 17)
        Me.rbtDestAny.TabIndex = 2
        Me.rbtDestAny.TabStop = True
        Me.rbtDestAny.Text = "Любой сотрудник имеющий полномочия для данного подразделения"
        Me.rbtDestAny.UseVisualStyleBackColor = True
        '
        'lnkDestManager
        '
        Me.lnkDestManager.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkDestManager.Location = New System.Drawing.Point(109, 32)
        Me.lnkDestManager.Name = "lnkDestManager"
        Me.lnkDestManager.Size = New System.Drawing.Size(110, 13)
        Me.lnkDestManager.TabIndex = 1
        Me.lnkDestManager.Text = "HyperlinkLabelControl1"
        '
        'rbtDestManager
        '
        Me.rbtDestManager.AutoSize = True
        Me.rbtDestManager.Location = New System.Drawing.Point(18, 30)
        Me.rbtDestManager.Name = "rbtDestManager"
        Me.rbtDestManager.Size = New System.Drawing.Size(85, 17)
        Me.rbtDestManager.TabIndex = 2
        Me.rbtDestManager.TabStop = True
        Me.rbtDestManager.Text = "Сотрудник:"
        Me.rbtDestManager.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbtDestManager)
        Me.Panel1.Controls.Add(Me.lnkDestManager)
        Me.Panel1.Controls.Add(Me.rbtDestAny)
        Me.Panel1.Location = New System.Drawing.Point(13, 91)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(403, 51)
        Me.Panel1.TabIndex = 4
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(335, 183)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "ОК"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(254, 183)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(31, 159)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Действует до:"
        '
        'calTill
        '
        Me.calTill.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calTill.Location = New System.Drawing.Point(120, 156)
        Me.calTill.Name = "calTill"
        Me.calTill.ShowCheckBox = True
        Me.calTill.Size = New System.Drawing.Size(113, 21)
        Me.calTill.TabIndex = 7
        '
        'frmSecurityTemplate
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(422, 218)
        Me.ControlBox = False
        Me.Controls.Add(Me.calTill)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rbtSourceManager)
        Me.Controls.Add(Me.lnkSourceManager)
        Me.Controls.Add(Me.rbtSourceDev)
        Me.Controls.Add(Me.lnkDevision)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSecurityTemplate"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Шаблон запроса разрешения"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lnkDevision As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents rbtSourceDev As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lnkSourceManager As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents rbtSourceManager As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbtDestAny As System.Windows.Forms.RadioButton
    Friend WithEvents lnkDestManager As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents rbtDestManager As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents calTill As System.Windows.Forms.DateTimePicker
End Class
