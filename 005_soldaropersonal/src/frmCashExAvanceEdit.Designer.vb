<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCashExAvanceEdit
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lblManager = New Label With {.Location = New Point(110, 13), .AutoSize = True}
        Me.numSumm = New NumericUpDown With {.Location = New Point(110, 38), .Width = 120, .Maximum = 1000000, .DecimalPlaces = 2}
        Me.txtComment = New TextBox With {.Location = New Point(110, 66), .Width = 290}
        Me.btnOK = New Button With {.Text = "OK", .Location = New Point(244, 96)}
        Me.btnCancel = New Button With {.Text = "Отмена", .Location = New Point(325, 96), .DialogResult = DialogResult.Cancel}
        Me.Controls.AddRange({New Label With {.Text = "Сотрудник", .Location = New Point(10, 13), .AutoSize = True},
                              New Label With {.Text = "Сумма", .Location = New Point(10, 41), .AutoSize = True},
                              New Label With {.Text = "Комментарий", .Location = New Point(10, 69), .AutoSize = True},
                              lblManager, numSumm, txtComment, btnOK, btnCancel})
        Me.AcceptButton = btnOK : Me.CancelButton = btnCancel
        Me.ClientSize = New Size(412, 130)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Аванс"
    End Sub

    Friend WithEvents lblManager As Label
    Friend WithEvents numSumm As NumericUpDown
    Friend WithEvents txtComment As TextBox
    Friend WithEvents btnOK, btnCancel As Button
End Class
