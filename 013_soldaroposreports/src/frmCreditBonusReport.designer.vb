<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreditBonusReport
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
        btnOK = New Button()
        btnCancel = New Button()
        Label1 = New Label()
        lnkCredit = New LinkLabel()
        Label2 = New Label()
        calEnd = New DateTimePicker()
        calBegin = New DateTimePicker()
        SuspendLayout()
        ' 
        ' btnOK
        ' 
        btnOK.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnOK.Location = New Point(330, 93)
        btnOK.Name = "btnOK"
        btnOK.Size = New Size(75, 23)
        btnOK.TabIndex = 0
        btnOK.Text = "OK"
        btnOK.UseVisualStyleBackColor = True
        ' 
        ' btnCancel
        ' 
        btnCancel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnCancel.Location = New Point(249, 93)
        btnCancel.Name = "btnCancel"
        btnCancel.Size = New Size(75, 23)
        btnCancel.TabIndex = 0
        btnCancel.Text = "Отмена"
        btnCancel.UseVisualStyleBackColor = True
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(23, 24)
        Label1.Name = "Label1"
        Label1.Size = New Size(54, 13)
        Label1.TabIndex = 1
        Label1.Text = "Договор:"
        ' 
        ' lnkCredit
        ' 
        lnkCredit.AutoSize = True
        lnkCredit.Location = New Point(83, 24)
        lnkCredit.Name = "lnkCredit"
        lnkCredit.Size = New Size(57, 13)
        lnkCredit.TabIndex = 2
        lnkCredit.TabStop = True
        lnkCredit.Text = "не указан"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New Point(31, 52)
        Label2.Name = "Label2"
        Label2.Size = New Size(49, 13)
        Label2.TabIndex = 5
        Label2.Text = "Период:"
        ' 
        ' calEnd
        ' 
        calEnd.Location = New Point(257, 49)
        calEnd.Name = "calEnd"
        calEnd.Size = New Size(146, 21)
        calEnd.TabIndex = 3
        ' 
        ' calBegin
        ' 
        calBegin.Location = New Point(86, 49)
        calBegin.Name = "calBegin"
        calBegin.Size = New Size(146, 21)
        calBegin.TabIndex = 4
        ' 
        ' frmCreditBonusReport
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(417, 128)
        ControlBox = False
        Controls.Add(Label2)
        Controls.Add(calEnd)
        Controls.Add(calBegin)
        Controls.Add(lnkCredit)
        Controls.Add(Label1)
        Controls.Add(btnCancel)
        Controls.Add(btnOK)
        DoubleBuffered = True
        Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(204))
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmCreditBonusReport"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Акт по агентским вознагражденям"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents lnkCredit As LinkLabel
    Friend WithEvents Label2 As Label
    Friend WithEvents calEnd As DateTimePicker
    Friend WithEvents calBegin As DateTimePicker
End Class
