<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentTypeUPD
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
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lnkAuthority = New System.Windows.Forms.LinkLabel()
        Me.rbtDov = New System.Windows.Forms.RadioButton()
        Me.rbtStamp = New System.Windows.Forms.RadioButton()
        Me.errProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(400, 121)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(319, 121)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lnkAuthority
        '
        Me.lnkAuthority.AutoEllipsis = True
        Me.lnkAuthority.Location = New System.Drawing.Point(114, 37)
        Me.lnkAuthority.Name = "lnkAuthority"
        Me.lnkAuthority.Size = New System.Drawing.Size(361, 39)
        Me.lnkAuthority.TabIndex = 3
        Me.lnkAuthority.TabStop = True
        Me.lnkAuthority.Text = "не указана"
        '
        'rbtDov
        '
        Me.rbtDov.AutoSize = True
        Me.rbtDov.Checked = True
        Me.rbtDov.Location = New System.Drawing.Point(12, 35)
        Me.rbtDov.Name = "rbtDov"
        Me.rbtDov.Size = New System.Drawing.Size(102, 17)
        Me.rbtDov.TabIndex = 4
        Me.rbtDov.TabStop = True
        Me.rbtDov.Text = "Доверенность:"
        Me.rbtDov.UseVisualStyleBackColor = True
        '
        'rbtStamp
        '
        Me.rbtStamp.AutoSize = True
        Me.rbtStamp.Location = New System.Drawing.Point(12, 12)
        Me.rbtStamp.Name = "rbtStamp"
        Me.rbtStamp.Size = New System.Drawing.Size(267, 17)
        Me.rbtStamp.TabIndex = 4
        Me.rbtStamp.Text = "Печать организации c подписью руководителя"
        Me.rbtStamp.UseVisualStyleBackColor = True
        '
        'errProv
        '
        Me.errProv.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errProv.ContainerControl = Me
        '
        'txtNumber
        '
        Me.txtNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumber.Location = New System.Drawing.Point(137, 79)
        Me.txtNumber.MaxLength = 200
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(338, 21)
        Me.txtNumber.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Платежный документ:"
        '
        'frmDocumentTypeUPD
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(487, 156)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtNumber)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rbtStamp)
        Me.Controls.Add(Me.rbtDov)
        Me.Controls.Add(Me.lnkAuthority)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmDocumentTypeUPD"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Параметры документа"
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lnkAuthority As System.Windows.Forms.LinkLabel
    Friend WithEvents rbtDov As System.Windows.Forms.RadioButton
    Friend WithEvents rbtStamp As System.Windows.Forms.RadioButton
    Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
