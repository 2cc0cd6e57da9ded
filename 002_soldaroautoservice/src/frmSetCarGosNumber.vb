''' <summary>
''' Asks for the registration number of a car that has none and saves it.
''' </summary>
Public Class frmSetCarGosNumber
    Public Shared Sub SetGosNumber(car As soldaro.pos.Cars)
        If car Is Nothing OrElse car.PreCar OrElse car.GosNumber.Trim <> "" Then Return
        Using f As New frmSetCarGosNumber
            f.lblCar.Text = $"{car.Title}, VIN {car.VIN}"
            If f.ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK Then
                car.GosNumber = f.txtNumber.Text.Trim
                If Not car.Save(Nothing) Then taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
            End If
        End Using
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If txtNumber.Text.Trim <> "" Then DialogResult = DialogResult.OK
    End Sub
End Class
