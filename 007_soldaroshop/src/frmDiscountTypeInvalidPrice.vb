' Wizard dialog that records an invalid-price discount on one goods line of an order.
' CreateDiscount first requires the order's division to have a non-empty "inventarisations" value,
' then fills the grid and shows the dialog modally. Moving forward from the entry page stores the
' selected line and caps the price spinner at that line's price. Finish saves a discount for the
' difference and hands it back through c_res, which CreateDiscount returns only on OK.
Imports DevExpress.XtraWizard
Imports System.Data.SqlClient
Imports lordetra.ui

Public Class frmDiscountTypeInvalidPrice
    Private c_order As Order
    ''' <summary>
    ''' Stays Nothing unless a save succeeds, so a cancelled dialog returns Nothing.
    ''' </summary>
    Private c_res As OrderDiscounts = Nothing
    Private c_dev As Devision
    Private c_entry As OrderEntry

    Friend Function CreateDiscount(ByVal order As Order) As OrderDiscounts
        c_order = order
        c_dev = Devisions(c_order.Devision)
        If c_dev.GetEx("inventarisations", "") = "" Then
            UI.Error(String.Format("Для отдела <b>{0}</b> не определен договор результатов инвентаризации. Обратитесь к руководителю.", c_dev.Name), Nothing)
            Return Nothing
        End If
        Me.LoadItems()
        If Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK Then
            Return c_res
        Else
            Return Nothing
        End If
    End Function

    Private Sub LoadItems()
        For Each item As OrderEntry In c_order.Items
            ' Only entries of the Good type are listed, so other entries cannot be chosen.
            If item.GoodData.Type = Good.Types.Good Then
                With grdItems.DataRows.AddNew
                    .Tag = item
                    .Cells("itmCode").Value = item.Code
                    .Cells("itmArt").Value = item.Art
                    .Cells("itmName").Value = item.Name
                    .Cells("itmPrice").Value = item.DiscountedPrice
                    .EndEdit()
                End With
            End If
        Next
    End Sub

    Private Sub wipEntry_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipEntry.PageValidating
        If e.Direction = Direction.Forward Then
            If grdItems.SelectedRows.Count = 0 Then
                e.Valid = False
                e.ErrorText = "Не выбрано ниодной позиции"
                e.ErrorIconType = MessageBoxIcon.Exclamation
            Else
                ' Only the first selected row is used.
                c_entry = CType(grdItems.SelectedRows(0).Tag, OrderEntry)
                ' The typed tag price can therefore only equal or lower the current discounted
                ' price.
                numSum.Maximum = CDec(c_entry.DiscountedPrice)
                numSum.Value = numSum.Maximum
            End If
        End If
    End Sub

    Private Sub wizPrimary_FinishClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles wizPrimary.FinishClick
        ' A value left at the minimum is rejected, and cancelling keeps the wizard open.
        If numSum.Value = numSum.Minimum Then
            e.Cancel = True
            UI.Warning("Не верная цена с ценника", Nothing)
            Exit Sub
        End If
        Dim _discount As New OrderDiscounts(0, Nothing)
        With _discount
            .Type = OrderDiscounts.Types.InvalidPrice
            .Date = c_order.Date
            .Description = c_entry.Name
            .Devision = c_order.Devision
            .Entry = c_entry.ID
            .Order = c_order.ID
            ' The per-unit difference is rounded before multiplying by count, e.g. (120.50 -
            ' 99.99) = 20.51, times 3 = 61.53.
            .Sum = Math.Round(c_entry.DiscountedPrice - CDbl(numSum.Value), 2, MidpointRounding.AwayFromZero) * c_entry.Count
            .SetEx("tagprice", CStr(numSum.Value))
            If .Save(Nothing) Then
                c_res = _discount
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                e.Cancel = True
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End With
    End Sub
End Class
