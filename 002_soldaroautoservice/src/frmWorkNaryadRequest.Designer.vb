<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkNaryadRequest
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMemo = New System.Windows.Forms.TextBox()
        Me.lblLength = New DevExpress.XtraEditors.LabelControl()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lnkMaster = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtAnswer = New System.Windows.Forms.TextBox()
        Me.lblAnswerLen = New DevExpress.XtraEditors.LabelControl()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Заявка со слов клиента:"
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(12, 30)
        Me.txtMemo.MaxLength = 2000
        Me.txtMemo.Multiline = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(594, 164)
        Me.txtMemo.TabIndex = 1
        '
        'lblLength
        '
        Me.lblLength.AllowHtmlString = True
        Me.lblLength.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.lblLength.Location = New System.Drawing.Point(15, 200)
        Me.lblLength.Name = "lblLength"
        Me.lblLength.Size = New System.Drawing.Size(52, 13)
        Me.lblLength.TabIndex = 2
        Me.lblLength.Text = "<b>0</b> из <b>2000</b>"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(531, 213)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(450, 213)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 221)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Ответственный:"
        '
        'lnkMaster
        '
        Me.lnkMaster.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkMaster.Location = New System.Drawing.Point(110, 221)
        Me.lnkMaster.Name = "lnkMaster"
        Me.lnkMaster.Size = New System.Drawing.Size(50, 13)
        Me.lnkMaster.TabIndex = 5
        Me.lnkMaster.Text = "не указан"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 245)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Отзыв мастера:"
        '
        'txtAnswer
        '
        Me.txtAnswer.Location = New System.Drawing.Point(12, 264)
        Me.txtAnswer.MaxLength = 2000
        Me.txtAnswer.Multiline = True
        Me.txtAnswer.Name = "txtAnswer"
        Me.txtAnswer.Size = New System.Drawing.Size(594, 164)
        Me.txtAnswer.TabIndex = 1
        '
        'lblAnswerLen
        '
        Me.lblAnswerLen.AllowHtmlString = True
        Me.lblAnswerLen.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.lblAnswerLen.Location = New System.Drawing.Point(12, 434)
        Me.lblAnswerLen.Name = "lblAnswerLen"
        Me.lblAnswerLen.Size = New System.Drawing.Size(52, 13)
        Me.lblAnswerLen.TabIndex = 2
        Me.lblAnswerLen.Text = "<b>0</b> из <b>2000</b>"
        '
        'frmWorkNaryadRequest
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(618, 248)
        Me.ControlBox = False
        Me.Controls.Add(Me.lnkMaster)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblAnswerLen)
        Me.Controls.Add(Me.lblLength)
        Me.Controls.Add(Me.txtAnswer)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtMemo)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWorkNaryadRequest"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Заявка на обслуживание"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents lblLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lnkMaster As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAnswer As System.Windows.Forms.TextBox
    Friend WithEvents lblAnswerLen As DevExpress.XtraEditors.LabelControl

End Class
