<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRunOrderWizard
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
        Me.components = New System.ComponentModel.Container
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.chkAccept = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblSumm = New System.Windows.Forms.Label
        Me.chkPrintblank = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblContract = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblClient = New System.Windows.Forms.Label
        Me.errProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label7 = New System.Windows.Forms.Label
        Me.numPrePay = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtComment = New System.Windows.Forms.TextBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.lnkContact = New System.Windows.Forms.LinkLabel
        Me.lblPrepay = New System.Windows.Forms.Label
        Me.chkNotifyOnlyComplete = New System.Windows.Forms.CheckBox
        Me.btnCard = New System.Windows.Forms.Button
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPrePay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(319, 332)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(196, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "Наличными или перечислением"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(78, 332)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(97, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chkAccept
        '
        Me.chkAccept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAccept.AutoSize = True
        Me.chkAccept.Location = New System.Drawing.Point(221, 265)
        Me.chkAccept.Name = "chkAccept"
        Me.chkAccept.Size = New System.Drawing.Size(291, 17)
        Me.chkAccept.TabIndex = 1
        Me.chkAccept.Text = "Клиент согласен со стоимостью и условиями заказа"
        Me.chkAccept.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(406, 206)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Полная стоимость:"
        '
        'lblSumm
        '
        Me.lblSumm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSumm.Font = New System.Drawing.Font("Segoe UI Light", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblSumm.Location = New System.Drawing.Point(317, 220)
        Me.lblSumm.Name = "lblSumm"
        Me.lblSumm.Size = New System.Drawing.Size(198, 42)
        Me.lblSumm.TabIndex = 3
        Me.lblSumm.Text = "0,00"
        Me.lblSumm.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkPrintblank
        '
        Me.chkPrintblank.AutoSize = True
        Me.chkPrintblank.Checked = True
        Me.chkPrintblank.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPrintblank.Location = New System.Drawing.Point(131, 150)
        Me.chkPrintblank.Name = "chkPrintblank"
        Me.chkPrintblank.Size = New System.Drawing.Size(139, 17)
        Me.chkPrintblank.TabIndex = 4
        Me.chkPrintblank.Text = "Печать бланка заказа"
        Me.chkPrintblank.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Заказчик (контакт):"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(71, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Договор:"
        '
        'lblContract
        '
        Me.lblContract.AutoSize = True
        Me.lblContract.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblContract.Location = New System.Drawing.Point(128, 18)
        Me.lblContract.Name = "lblContract"
        Me.lblContract.Size = New System.Drawing.Size(78, 13)
        Me.lblContract.TabIndex = 6
        Me.lblContract.Text = "нет данных"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(77, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Клиент:"
        '
        'lblClient
        '
        Me.lblClient.AutoSize = True
        Me.lblClient.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblClient.Location = New System.Drawing.Point(128, 40)
        Me.lblClient.Name = "lblClient"
        Me.lblClient.Size = New System.Drawing.Size(78, 13)
        Me.lblClient.TabIndex = 6
        Me.lblClient.Text = "нет данных"
        '
        'errProv
        '
        Me.errProv.ContainerControl = Me
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(52, 122)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Предоплата:"
        '
        'numPrePay
        '
        Me.numPrePay.DecimalPlaces = 2
        Me.numPrePay.Location = New System.Drawing.Point(131, 119)
        Me.numPrePay.Name = "numPrePay"
        Me.numPrePay.Size = New System.Drawing.Size(108, 21)
        Me.numPrePay.TabIndex = 8
        Me.numPrePay.ThousandsSeparator = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(245, 122)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "руб."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(47, 176)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Комментарий:"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(130, 173)
        Me.txtComment.MaxLength = 100
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(379, 21)
        Me.txtComment.TabIndex = 7
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(14, 342)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(50, 13)
        Me.LinkLabel1.TabIndex = 10
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Справка"
        '
        'lnkContact
        '
        Me.lnkContact.AutoSize = True
        Me.lnkContact.Location = New System.Drawing.Point(129, 72)
        Me.lnkContact.Name = "lnkContact"
        Me.lnkContact.Size = New System.Drawing.Size(64, 13)
        Me.lnkContact.TabIndex = 11
        Me.lnkContact.TabStop = True
        Me.lnkContact.Text = "Не указано"
        '
        'lblPrepay
        '
        Me.lblPrepay.AutoSize = True
        Me.lblPrepay.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblPrepay.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblPrepay.Location = New System.Drawing.Point(280, 122)
        Me.lblPrepay.Name = "lblPrepay"
        Me.lblPrepay.Size = New System.Drawing.Size(116, 13)
        Me.lblPrepay.TabIndex = 12
        Me.lblPrepay.Text = "100% предоплата"
        '
        'chkNotifyOnlyComplete
        '
        Me.chkNotifyOnlyComplete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNotifyOnlyComplete.AutoSize = True
        Me.chkNotifyOnlyComplete.Checked = True
        Me.chkNotifyOnlyComplete.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNotifyOnlyComplete.Location = New System.Drawing.Point(275, 288)
        Me.chkNotifyOnlyComplete.Name = "chkNotifyOnlyComplete"
        Me.chkNotifyOnlyComplete.Size = New System.Drawing.Size(237, 17)
        Me.chkNotifyOnlyComplete.TabIndex = 13
        Me.chkNotifyOnlyComplete.Text = "Уведомлять только при полной поставке"
        Me.chkNotifyOnlyComplete.UseVisualStyleBackColor = True
        '
        'btnCard
        '
        Me.btnCard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCard.Enabled = False
        Me.btnCard.Location = New System.Drawing.Point(181, 332)
        Me.btnCard.Name = "btnCard"
        Me.btnCard.Size = New System.Drawing.Size(132, 23)
        Me.btnCard.TabIndex = 14
        Me.btnCard.Text = "Оплата картой"
        Me.btnCard.UseVisualStyleBackColor = True
        '
        'frmRunOrderWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(527, 367)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCard)
        Me.Controls.Add(Me.chkNotifyOnlyComplete)
        Me.Controls.Add(Me.lblPrepay)
        Me.Controls.Add(Me.lnkContact)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.numPrePay)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblClient)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblContract)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkPrintblank)
        Me.Controls.Add(Me.lblSumm)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkAccept)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRunOrderWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Запуск в работу"
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPrePay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkAccept As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblSumm As System.Windows.Forms.Label
    Friend WithEvents chkPrintblank As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblContract As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblClient As System.Windows.Forms.Label
    Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents numPrePay As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkContact As System.Windows.Forms.LinkLabel
    Friend WithEvents lblPrepay As System.Windows.Forms.Label
    Friend WithEvents chkNotifyOnlyComplete As System.Windows.Forms.CheckBox
    Friend WithEvents btnCard As System.Windows.Forms.Button
End Class
