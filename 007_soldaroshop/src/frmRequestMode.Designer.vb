<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRequestMode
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
        Me.rbtGarantSell = New System.Windows.Forms.RadioButton()
        Me.rbtPre = New System.Windows.Forms.RadioButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(390, 112)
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
        Me.btnCancel.Location = New System.Drawing.Point(309, 112)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'rbtGarantSell
        '
        Me.rbtGarantSell.AutoSize = True
        Me.rbtGarantSell.Enabled = False
        Me.rbtGarantSell.Location = New System.Drawing.Point(25, 20)
        Me.rbtGarantSell.Name = "rbtGarantSell"
        Me.rbtGarantSell.Size = New System.Drawing.Size(221, 17)
        Me.rbtGarantSell.TabIndex = 1
        Me.rbtGarantSell.Text = "Заказ будет гарантировано выкуплен"
        Me.rbtGarantSell.UseVisualStyleBackColor = True
        '
        'rbtPre
        '
        Me.rbtPre.AutoSize = True
        Me.rbtPre.Location = New System.Drawing.Point(25, 85)
        Me.rbtPre.Name = "rbtPre"
        Me.rbtPre.Size = New System.Drawing.Size(231, 17)
        Me.rbtPre.TabIndex = 1
        Me.rbtPre.Text = "Зарезервировать для ожидания оплаты"
        Me.rbtPre.UseVisualStyleBackColor = True
        '
        'LabelControl1
        '
        Me.LabelControl1.AllowHtmlString = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Enabled = False
        Me.LabelControl1.Location = New System.Drawing.Point(44, 42)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(422, 26)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "<b>Внимание!</b> Резервируемый товар будет дополнительно заказан от поставщика. О" &
    "тказ клиента приедет к появлению излишков на складе."
        '
        'frmRequestMode
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(477, 147)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.rbtPre)
        Me.Controls.Add(Me.rbtGarantSell)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRequestMode"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Режим резервирования"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents rbtGarantSell As System.Windows.Forms.RadioButton
    Friend WithEvents rbtPre As System.Windows.Forms.RadioButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
End Class
