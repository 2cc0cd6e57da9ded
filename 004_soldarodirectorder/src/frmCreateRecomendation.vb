' Records a request for a good that has no vendor link yet. CreateRecomendation refuses linked
' goods, stores the good and shows the dialog modally. The OK handler validates the input, inserts
' a row tagged with the current division and its warehouse, and returns OK only when the insert
' succeeds.
Imports taa.ui

Public Class frmCreateRecomendation
    Private c_good As Guid

    Public Function CreateRecomendation(rec As Guid) As Boolean
        ' btnOK_Click reads this field, so it must be set before ShowDialog.
        c_good = rec
        Dim cnt As Integer = CInt(Session.ExecuteScalar("select count(*) from outvoice.[dbo].[VendorGoodLinks] where [lnkVendorGood] = '" + rec.ToString + "'", False, Nothing))
        If cnt > 0 Then
            UI.Error("Выбранная позиция уже находится в номенклатуре. Данная функция доступна только для новых позиций.", Nothing)
            Return False
        End If

        ' Returns True only when btnOK_Click set DialogResult after a successful insert.
        Return ShowDialog() = Windows.Forms.DialogResult.OK
    End Function

#Region "Обработка основных событий формы"
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        If numCount.Value = 0 Then
            UI.Error("Укажите необходимое количество", Nothing)
            Exit Sub
        End If

        ' Trimming keeps padding from counting; for example, "  ab  " has 2 characters and is
        ' rejected.
        If txtComment.Text.Trim.Length < 5 Then
            UI.Error("Укажите причину потребности в новой позиции.", Nothing)
            Exit Sub
        End If

        Dim data As New services.SQL.classSQLCollection
        With data
            .Add("recGood", c_good, False)
            .Add("recCount", numCount.Value, False)
            .Add("recDescription", txtComment.Text, False)
            .Add("recWarehouse", shop.DevisionServices.CurrentDevision.Warehouse, False)
            .Add("recDevision", shop.DevisionServices.CurrentDevision.ID, False)
        End With
        ' A result above zero is treated as success; otherwise the dialog stays open.
        If GoodVendorGoodsModule.GoodSession.Execute("insert into IndividualRecomendations " + data.InsertData, False, Nothing) > 0 Then
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Else
            UI.Error("Не удалось добавить рекомендацию из-за ошибки", Nothing)
        End If
    End Sub
#End Region

End Class
