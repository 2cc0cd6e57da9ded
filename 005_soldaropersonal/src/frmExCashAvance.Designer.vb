<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmExCashAvance
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.cmbManager = New ComboBox With {.Location = New Point(110, 10), .Width = 290, .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.cmbPeriod = New ComboBox With {.Location = New Point(110, 38), .Width = 160, .DropDownStyle = ComboBoxStyle.DropDownList, .FormattingEnabled = True}
        Me.numSumm = New NumericUpDown With {.Location = New Point(110, 66), .Width = 120, .Maximum = 1000000, .DecimalPlaces = 2}
        Me.txtComment = New TextBox With {.Location = New Point(110, 94), .Width = 290}
        Me.chkNoCash = New CheckBox With {.Location = New Point(110, 122), .AutoSize = True, .Text = "Без кассы", .Enabled = False}
        Me.btnOK = New Button With {.Text = "Выдать", .Location = New Point(244, 150)}
        Me.btnCancel = New Button With {.Text = "Отмена", .Location = New Point(325, 150), .DialogResult = DialogResult.Cancel}
        Dim y = 13
        For Each t In {"Сотрудник", "Период", "Сумма", "Комментарий"}
            Me.Controls.Add(New Label With {.Text = t, .Location = New Point(10, y), .AutoSize = True})
            y += 28
        Next
        Me.Controls.AddRange({cmbManager, cmbPeriod, numSumm, txtComment, chkNoCash, btnOK, btnCancel})
        Me.AcceptButton = btnOK : Me.CancelButton = btnCancel
        Me.ClientSize = New Size(412, 184)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Выдача аванса"
    End Sub

    Friend WithEvents cmbManager, cmbPeriod As ComboBox
    Friend WithEvents numSumm As NumericUpDown
    Friend WithEvents txtComment As TextBox
    Friend WithEvents chkNoCash As CheckBox
    Friend WithEvents btnOK, btnCancel As Button
End Class
