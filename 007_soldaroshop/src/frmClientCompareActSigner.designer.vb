<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientCompareActSigner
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
        Me.cmbFIO = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDolgn = New System.Windows.Forms.TextBox()
        Me.rbtUstav = New System.Windows.Forms.RadioButton()
        Me.rbtDov = New System.Windows.Forms.RadioButton()
        Me.txtDov = New System.Windows.Forms.TextBox()
        Me.calDate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.cmbFIO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(412, 159)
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
        Me.btnCancel.Location = New System.Drawing.Point(331, 159)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Закрыть"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cmbFIO
        '
        Me.cmbFIO.Location = New System.Drawing.Point(101, 15)
        Me.cmbFIO.Name = "cmbFIO"
        Me.cmbFIO.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFIO.Size = New System.Drawing.Size(386, 20)
        Me.cmbFIO.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(61, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "ФИО:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Должность:"
        '
        'txtDolgn
        '
        Me.txtDolgn.Location = New System.Drawing.Point(101, 43)
        Me.txtDolgn.MaxLength = 150
        Me.txtDolgn.Name = "txtDolgn"
        Me.txtDolgn.Size = New System.Drawing.Size(386, 21)
        Me.txtDolgn.TabIndex = 2
        '
        'rbtUstav
        '
        Me.rbtUstav.AutoSize = True
        Me.rbtUstav.Checked = True
        Me.rbtUstav.Location = New System.Drawing.Point(101, 80)
        Me.rbtUstav.Name = "rbtUstav"
        Me.rbtUstav.Size = New System.Drawing.Size(55, 17)
        Me.rbtUstav.TabIndex = 3
        Me.rbtUstav.TabStop = True
        Me.rbtUstav.Text = "Устав"
        Me.rbtUstav.UseVisualStyleBackColor = True
        '
        'rbtDov
        '
        Me.rbtDov.AutoSize = True
        Me.rbtDov.Location = New System.Drawing.Point(101, 103)
        Me.rbtDov.Name = "rbtDov"
        Me.rbtDov.Size = New System.Drawing.Size(98, 17)
        Me.rbtDov.TabIndex = 4
        Me.rbtDov.Text = "Доверенность"
        Me.rbtDov.UseVisualStyleBackColor = True
        '
        'txtDov
        '
        Me.txtDov.Enabled = False
        Me.txtDov.Location = New System.Drawing.Point(205, 102)
        Me.txtDov.Name = "txtDov"
        Me.txtDov.Size = New System.Drawing.Size(143, 21)
        Me.txtDov.TabIndex = 5
        '
        'calDate
        '
        Me.calDate.Enabled = False
        Me.calDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calDate.Location = New System.Drawing.Point(379, 101)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New System.Drawing.Size(108, 21)
        Me.calDate.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(354, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "от"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(29, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Основание:"
        '
        'frmClientCompareActSigner
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(499, 194)
        Me.ControlBox = False
        Me.Controls.Add(Me.calDate)
        Me.Controls.Add(Me.txtDov)
        Me.Controls.Add(Me.rbtDov)
        Me.Controls.Add(Me.rbtUstav)
        Me.Controls.Add(Me.txtDolgn)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbFIO)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClientCompareActSigner"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Подпись"
        CType(Me.cmbFIO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cmbFIO As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDolgn As System.Windows.Forms.TextBox
    Friend WithEvents rbtUstav As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDov As System.Windows.Forms.RadioButton
    Friend WithEvents txtDov As System.Windows.Forms.TextBox
    Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
