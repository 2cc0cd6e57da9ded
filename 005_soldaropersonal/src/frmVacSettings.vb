''' <summary>The receipt notice about vacancies (space "VacSettings"): the warehouses whose receipts carry it, the text before and after its QR code, and the code.</summary>
Public Class frmVacSettings
    Private ReadOnly c_fields As New Dictionary(Of String, TextBox)

    Private Sub frmVacSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        c_fields.Add("PrintInfoInWarehouses", txtWarehouses)
        c_fields.Add("MsgBeforeQR", txtBefore)
        c_fields.Add("QRcode", txtQR)
        c_fields.Add("MsgAfterQR", txtAfter)
        For Each f In c_fields
            f.Value.Text = Settings.GetValueString(f.Key, "VacSettings")
        Next
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        txtWarehouses.Text = String.Join(",", txtWarehouses.Text.Split({","c, " "c}, StringSplitOptions.RemoveEmptyEntries))
        For Each f In c_fields
            Settings.SetValueString(f.Key, f.Value.Text, "VacSettings")
        Next
        DialogResult = DialogResult.OK
    End Sub
End Class
