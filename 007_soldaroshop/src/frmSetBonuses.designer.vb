<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetBonuses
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
        Me.rbtStandart = New System.Windows.Forms.RadioButton()
        Me.rbtFix = New System.Windows.Forms.RadioButton()
        Me.rbtPercent = New System.Windows.Forms.RadioButton()
        Me.numValue = New System.Windows.Forms.NumericUpDown()
        Me.numPerc = New System.Windows.Forms.NumericUpDown()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.numValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPerc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rbtStandart
        '
        Me.rbtStandart.AutoSize = True
        Me.rbtStandart.Checked = True
        Me.rbtStandart.Location = New System.Drawing.Point(17, 12)
        Me.rbtStandart.Name = "rbtStandart"
        Me.rbtStandart.Size = New System.Drawing.Size(145, 17)
        Me.rbtStandart.TabIndex = 0
        Me.rbtStandart.TabStop = True
        Me.rbtStandart.Text = "Стандартный механизм"
        Me.rbtStandart.UseVisualStyleBackColor = True
        '
        'rbtFix
        '
        Me.rbtFix.AutoSize = True
        Me.rbtFix.Location = New System.Drawing.Point(17, 39)
        Me.rbtFix.Name = "rbtFix"
        Me.rbtFix.Size = New System.Drawing.Size(110, 17)
        Me.rbtFix.TabIndex = 1
        Me.rbtFix.Text = "Фиксированные:"
        Me.rbtFix.UseVisualStyleBackColor = True
        '
        'rbtPercent
        '
        Me.rbtPercent.AutoSize = True
        Me.rbtPercent.Location = New System.Drawing.Point(17, 68)
        Me.rbtPercent.Name = "rbtPercent"
        Me.rbtPercent.Size = New System.Drawing.Size(72, 17)
        Me.rbtPercent.TabIndex = 1
        Me.rbtPercent.Text = "Процент:"
        Me.rbtPercent.UseVisualStyleBackColor = True
        '
        'numValue
        '
        Me.numValue.Enabled = False
        Me.numValue.Location = New System.Drawing.Point(131, 38)
        Me.numValue.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numValue.Name = "numValue"
        Me.numValue.Size = New System.Drawing.Size(80, 21)
        Me.numValue.TabIndex = 2
        '
        'numPerc
        '
        Me.numPerc.Enabled = False
        Me.numPerc.Location = New System.Drawing.Point(95, 68)
        Me.numPerc.Name = "numPerc"
        Me.numPerc.Size = New System.Drawing.Size(55, 21)
        Me.numPerc.TabIndex = 3
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(241, 96)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(160, 96)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmSetBonuses
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(328, 131)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.numPerc)
        Me.Controls.Add(Me.numValue)
        Me.Controls.Add(Me.rbtPercent)
        Me.Controls.Add(Me.rbtFix)
        Me.Controls.Add(Me.rbtStandart)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetBonuses"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Настройка бонусной программы"
        CType(Me.numValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPerc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rbtStandart As System.Windows.Forms.RadioButton
    Friend WithEvents rbtFix As System.Windows.Forms.RadioButton
    Friend WithEvents rbtPercent As System.Windows.Forms.RadioButton
    Friend WithEvents numValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents numPerc As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
