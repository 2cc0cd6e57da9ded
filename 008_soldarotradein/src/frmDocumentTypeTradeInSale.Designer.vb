<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentTypeTradeInSale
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
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.rbtDirect = New System.Windows.Forms.RadioButton()
        Me.rbtTransit = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbtTransit2 = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(323, 138)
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
        Me.btnCancel.Location = New System.Drawing.Point(242, 138)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'rbtDirect
        '
        Me.rbtDirect.AutoSize = True
        Me.rbtDirect.Location = New System.Drawing.Point(22, 19)
        Me.rbtDirect.Name = "rbtDirect"
        Me.rbtDirect.Size = New System.Drawing.Size(145, 17)
        Me.rbtDirect.TabIndex = 2
        Me.rbtDirect.TabStop = True
        Me.rbtDirect.Text = "Прямая форма продажи"
        Me.rbtDirect.UseVisualStyleBackColor = True
        '
        'rbtTransit
        '
        Me.rbtTransit.AutoSize = True
        Me.rbtTransit.Location = New System.Drawing.Point(22, 76)
        Me.rbtTransit.Name = "rbtTransit"
        Me.rbtTransit.Size = New System.Drawing.Size(167, 17)
        Me.rbtTransit.TabIndex = 3
        Me.rbtTransit.TabStop = True
        Me.rbtTransit.Text = "Транзитная форма продажи"
        Me.rbtTransit.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(38, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(360, 31)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Договор будет оформлен без участия автосалона как посредника в сделке между итогов" &
    "ым покупателем и новым владельцем."
        '
        'rbtTransit2
        '
        Me.rbtTransit2.AutoSize = True
        Me.rbtTransit2.Location = New System.Drawing.Point(22, 100)
        Me.rbtTransit2.Name = "rbtTransit2"
        Me.rbtTransit2.Size = New System.Drawing.Size(227, 17)
        Me.rbtTransit2.TabIndex = 3
        Me.rbtTransit2.TabStop = True
        Me.rbtTransit2.Text = "Транзитная форма продажи с кредитом"
        Me.rbtTransit2.UseVisualStyleBackColor = True
        '
        'frmDocumentTypeTradeInSale
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(410, 173)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rbtTransit2)
        Me.Controls.Add(Me.rbtTransit)
        Me.Controls.Add(Me.rbtDirect)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDocumentTypeTradeInSale"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Форма договора"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents rbtDirect As RadioButton
    Friend WithEvents rbtTransit As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents rbtTransit2 As RadioButton
End Class
