<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEquaringAddPaymentToContract
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lnkContract = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lnkDevision = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numSum = New System.Windows.Forms.NumericUpDown()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lnkBalance = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbKKM = New System.Windows.Forms.ComboBox()
        Me.chkComFromClient = New System.Windows.Forms.CheckBox()
        CType(Me.numSum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lnkContract
        '
        Me.lnkContract.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkContract.Location = New System.Drawing.Point(95, 17)
        Me.lnkContract.Name = "lnkContract"
        Me.lnkContract.Size = New System.Drawing.Size(65, 13)
        Me.lnkContract.TabIndex = 0
        Me.lnkContract.Text = "не выбран..."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(35, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Договор:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Терминал:"
        '
        'lnkDevision
        '
        Me.lnkDevision.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkDevision.Location = New System.Drawing.Point(95, 100)
        Me.lnkDevision.Name = "lnkDevision"
        Me.lnkDevision.Size = New System.Drawing.Size(65, 13)
        Me.lnkDevision.TabIndex = 0
        Me.lnkDevision.Text = "не выбран..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(47, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Сумма:"
        '
        'numSum
        '
        Me.numSum.DecimalPlaces = 2
        Me.numSum.Location = New System.Drawing.Point(95, 127)
        Me.numSum.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numSum.Name = "numSum"
        Me.numSum.Size = New System.Drawing.Size(93, 21)
        Me.numSum.TabIndex = 2
        Me.numSum.ThousandsSeparator = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(299, 202)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "Оплата"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(218, 202)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(43, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Баланс:"
        '
        'lnkBalance
        '
        Me.lnkBalance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkBalance.Location = New System.Drawing.Point(95, 42)
        Me.lnkBalance.Name = "lnkBalance"
        Me.lnkBalance.Size = New System.Drawing.Size(22, 13)
        Me.lnkBalance.TabIndex = 0
        Me.lnkBalance.Text = "0,00"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(47, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "ККМ:"
        '
        'cmbKKM
        '
        Me.cmbKKM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKKM.FormattingEnabled = True
        Me.cmbKKM.Location = New System.Drawing.Point(95, 70)
        Me.cmbKKM.Name = "cmbKKM"
        Me.cmbKKM.Size = New System.Drawing.Size(279, 21)
        Me.cmbKKM.TabIndex = 4
        '
        'chkComFromClient
        '
        Me.chkComFromClient.AutoSize = True
        Me.chkComFromClient.Location = New System.Drawing.Point(95, 158)
        Me.chkComFromClient.Name = "chkComFromClient"
        Me.chkComFromClient.Size = New System.Drawing.Size(183, 17)
        Me.chkComFromClient.TabIndex = 5
        Me.chkComFromClient.Text = "Удержать комиссию с клиента"
        Me.chkComFromClient.UseVisualStyleBackColor = True
        '
        'frmEquaringAddPaymentToContract
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(386, 237)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkComFromClient)
        Me.Controls.Add(Me.cmbKKM)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.numSum)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lnkBalance)
        Me.Controls.Add(Me.lnkDevision)
        Me.Controls.Add(Me.lnkContract)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEquaringAddPaymentToContract"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Добавить платеж по договору"
        CType(Me.numSum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lnkContract As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lnkDevision As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents Label3 As Label
    Friend WithEvents numSum As NumericUpDown
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents lnkBalance As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents Label5 As Label
    Friend WithEvents cmbKKM As ComboBox
    Friend WithEvents chkComFromClient As CheckBox
End Class
