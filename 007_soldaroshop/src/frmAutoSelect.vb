''' <summary>
''' Modal picker that returns a stock auto for an order once it has been converted into a customer
''' car. SelectAuto stores the order and shows the dialog; the AutoSelected handler checks the
''' linked modification, calls CreateCar, and sets OK only on success.
''' </summary>
Public Class frmAutoSelect

    Private c_order As Order
    Private c_selected As Autos

    Public Function SelectAuto(ByVal ord As Order) As Autos
        c_order = ord
        ctrlAuto.HideTestDrive(True)
        ctrlAuto.ReloadItems()
        ' Closing via btnClose leaves DialogResult as Cancel, so Nothing is returned.
        If ShowDialog(lordetra.ui.UI.PrimaryWindow) = System.Windows.Forms.DialogResult.OK Then Return c_selected
        Return Nothing
    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub ctrlAuto_AutoSelected(sender As Object, auto As Autos) Handles ctrlAuto.AutoSelected
        c_selected = auto
        Dim cmp As New AutoComplects(c_selected.Complect, Nothing)
        ' Zero means the complect has no linked client car model, so conversion is refused and the
        ' dialog stays open.
        If cmp.CarModification = 0 Then
            lordetra.ui.UI.Error("Для выбранной модели не указана связанная модель в справочнике марок и моделей клиентских автомобилей. Без указанной связки не возможно автоматически сконвертировать товарный автомбиль в клиентский. Необходимо в прайс-листе сделать привязку.", Nothing)
        Else
            Dim cv As New pos.frmConvertToCar
            Dim nC As pos.Cars = cv.CreateCar(c_selected.VIN, c_selected.Year, c_order.Getter, cmp.CarModification)
            If nC Is Nothing Then Exit Sub
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
End Class
