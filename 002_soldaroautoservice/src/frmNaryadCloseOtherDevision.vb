''' <summary>
''' Offers two ways to close a work order: under the contract of the given other division, or under
''' the current division's sale contract. SelectContract fills in both radio options, shows the form
''' modally and returns the chosen contract ID. btnOK_Click stores that ID before closing with OK.
''' Cancelling returns 0.
''' </summary>
Public Class frmNaryadCloseOtherDevision
    Dim c_selected As Integer = 0
    Dim c_dev As shop.Devision
    Dim c_cont As shop.Contract
    Public Function SelectContract(ByVal cont As shop.Contract, ByVal dev As shop.Devision) As Integer
        c_dev = dev
        c_cont = cont
        Dim w As New pos.Warehouse(c_dev.Warehouse, Nothing)
        With grpMode.Properties.Items(0)
            ' Description works as a format template whose {0} becomes "warehouse / division".
            ' After one call the placeholder is gone, so a second call on the same instance leaves
            ' the text unchanged.
            .Description = String.Format(.Description, String.Format("{0} / {1}", w.Name, c_dev.Name))
            .Value = cont.ID
        End With
        w = New pos.Warehouse(shop.DevisionServices.CurrentDevision.Warehouse, Nothing)
        With grpMode.Properties.Items(1)
            .Description = String.Format(.Description, String.Format("{0} / {1}", w.Name, shop.DevisionServices.CurrentDevision.Name))
            .Value = shop.DevisionServices.CurrentDevision.SaleContract
            ' A zero contract ID could not be told apart from the 0 returned on cancel, so that
            ' option is disabled.
            If shop.DevisionServices.CurrentDevision.SaleContract = 0 Then .Enabled = False
        End With
        If ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return c_selected
        Else
            Return 0
        End If
    End Function
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If grpMode.EditValue Is Nothing Then
            taa.ui.UI.Warning("Укажите вариант закрытия наряд-заказа", Nothing)
        Else
            ' EditValue holds the Value of the selected item, which is one of the two contract IDs
            ' set in SelectContract.
            c_selected = grpMode.EditValue
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If

    End Sub
End Class
