<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmVacSettings
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.txtWarehouses = New TextBox With {.Location = New Point(12, 25), .Width = 400}
        Me.txtBefore = New TextBox With {.Location = New Point(12, 70), .Size = New Size(400, 60), .Multiline = True}
        Me.txtQR = New TextBox With {.Location = New Point(12, 150), .Width = 400}
        Me.txtAfter = New TextBox With {.Location = New Point(12, 195), .Size = New Size(400, 60), .Multiline = True}
        Me.btnOK = New Button With {.Text = "OK", .Location = New Point(256, 265)}
        Me.btnCancel = New Button With {.Text = "Отмена", .Location = New Point(337, 265), .DialogResult = DialogResult.Cancel}
        Me.Controls.AddRange({New Label With {.Text = "Склады (коды через запятую), чеки которых печатают объявление", .Location = New Point(12, 8), .AutoSize = True},
                              New Label With {.Text = "Текст перед QR-кодом", .Location = New Point(12, 53), .AutoSize = True},
                              New Label With {.Text = "QR-код", .Location = New Point(12, 133), .AutoSize = True},
                              New Label With {.Text = "Текст после QR-кода", .Location = New Point(12, 178), .AutoSize = True},
                              txtWarehouses, txtBefore, txtQR, txtAfter, btnOK, btnCancel})
        Me.AcceptButton = btnOK : Me.CancelButton = btnCancel
        Me.ClientSize = New Size(424, 300)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Параметры вакансий"
    End Sub

    Friend WithEvents txtWarehouses, txtBefore, txtQR, txtAfter As TextBox
    Friend WithEvents btnOK, btnCancel As Button
End Class
