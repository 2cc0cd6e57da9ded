<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPretendent
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.txtName = New TextBox With {.Location = New Point(130, 10), .Width = 280}
        Me.txtPhone = New TextBox With {.Location = New Point(130, 38), .Width = 280}
        Me.dtBirth = New DateTimePicker With {.Location = New Point(130, 66), .Width = 150, .ShowCheckBox = True, .Format = DateTimePickerFormat.Short}
        Me.numProf = New NumericUpDown With {.Location = New Point(130, 94), .Width = 60, .Maximum = 10}
        Me.numComm = New NumericUpDown With {.Location = New Point(130, 122), .Width = 60, .Maximum = 10}
        Me.numTotal = New NumericUpDown With {.Location = New Point(130, 150), .Width = 60, .Maximum = 10}
        Me.txtComment = New TextBox With {.Location = New Point(130, 178), .Size = New Size(280, 80), .Multiline = True}
        Me.btnOK = New Button With {.Text = "OK", .Location = New Point(254, 268)}
        Me.btnCancel = New Button With {.Text = "Отмена", .Location = New Point(335, 268), .DialogResult = DialogResult.Cancel}
        Dim y = 13
        For Each t In {"Имя", "Телефон", "Дата рождения", "Профессионализм", "Коммуникабельность", "Общая оценка", "Комментарий"}
            Me.Controls.Add(New Label With {.Text = t, .Location = New Point(10, y), .AutoSize = True})
            y += 28
        Next
        Me.Controls.AddRange({txtName, txtPhone, dtBirth, numProf, numComm, numTotal, txtComment, btnOK, btnCancel})
        Me.AcceptButton = btnOK : Me.CancelButton = btnCancel
        Me.ClientSize = New Size(422, 302)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Претендент"
    End Sub

    Friend WithEvents txtName, txtPhone, txtComment As TextBox
    Friend WithEvents dtBirth As DateTimePicker
    Friend WithEvents numProf, numComm, numTotal As NumericUpDown
    Friend WithEvents btnOK, btnCancel As Button
End Class
