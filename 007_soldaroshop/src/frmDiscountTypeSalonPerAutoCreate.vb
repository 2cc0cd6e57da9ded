' Walks the user through a two-page wizard that creates a per-car salon discount on an order.
' CreateDiscount fills the car grid from the order and shows the dialog modally. The car page
' records the chosen row. The sum page checks the amount and comment, builds the discount,
' notifies management and saves. c_order is set before the dialog opens and c_entry by the car
' page, so both are filled before the sum page builds the discount.
Imports Xceed.Grid
Imports soldaro.pos
Imports soldaro.services

Public Class frmDiscountTypeSalonPerAutoCreate
    Private c_order As Order
    Private c_disc As OrderDiscounts
    Private c_entry As OrderEntry = Nothing
    ''' <summary>
    ''' Returns Nothing unless the dialog ends with OK, which is set only after a successful save.
    ''' </summary>
    Public Function CreateDiscount(ByVal o As Order) As OrderDiscounts
        c_order = o
        LoadCars()
        If ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK Then
            Return c_disc
        Else
            Return Nothing
        End If
    End Function
    Private Sub LoadCars()
        For Each i As OrderEntry In c_order.Items
            ' Only entries with code 500003 are listed; each row's Tag keeps its OrderEntry for
            ' the car page.
            If i.Code = 500003 Then
                With grdItems.DataRows.AddNew
                    .Tag = i
                    .Cells("itmCar").Value = i.Name
                    .Cells("itmPrice").Value = i.PayPrice
                    .EndEdit()
                End With

            End If
        Next
    End Sub

    Private Sub WipAuto_PageValidating(ByVal sender As System.Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipAuto.PageValidating
        ' Going back skips validation, so the user can always return.
        If e.Direction <> DevExpress.XtraWizard.Direction.Forward Then
            Return
        End If
        If grdItems.SelectedRows.Count = 0 Then
            e.Valid = False
            e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
            e.ErrorText = "Необходимо выбрать автомобиль по которому делается скидка"
        Else
            ' Only the first selected row is used.
            c_entry = grdItems.SelectedRows.Item(0).Tag
        End If
    End Sub

    ''' <summary>
    ''' Moving forward runs the car page validation, so a double-click still needs a selected row.
    ''' </summary>
    Private Sub SelectCar(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick _
                , celldataRowTemplate1Column11.DoubleClick

        wizPrimary.SetNextPage()
    End Sub

    Private Sub WipSum_PageValidating(ByVal sender As System.Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipSum.PageValidating
        If e.Direction <> DevExpress.XtraWizard.Direction.Forward Then
            Return
        End If
        txtComment.Focus()
        If numSum.Value = 0 Then
            e.ErrorText = "Не указан размер скидки"
            e.ErrorIconType = Windows.Forms.MessageBoxIcon.Warning
            e.Valid = False
            Exit Sub
        ElseIf txtComment.TextLength < 5 Then
            e.ErrorText = "Не указан коментарий"
            e.ErrorIconType = Windows.Forms.MessageBoxIcon.Warning
            e.Valid = False
            Exit Sub
        End If
        c_disc = New OrderDiscounts
        With c_disc
            .Devision = DevisionServices.CurrentDevision.ID
            .Order = c_order.ID
            ' Zero was rejected above, so Locked is always True here.
            .Locked = CBool(numSum.Value)
            .Type = OrderDiscounts.Types.SalonPerAuto
            .Sum = CDbl(numSum.Value)
            .Description = txtComment.Text.Trim
            .Entry = c_entry.ID
        End With
        Dim cli = New Client(c_order.Getter)
        Dim msg As String = "Сотрудником " & soldaro.pos.ManagersService.CurrentManager.Name & " предоставлена персональная скидка в сумме " & FormatNumber(numSum.Value, 2) & " по автомобилю : " & c_entry.Name & " в клиенту " & cli.FullName & " в реализации " & c_order.ID & " (договор №" & c_order.Contract & ") с комментарием: " & c_disc.Description
        ' The discount is saved only after the notification succeeds; otherwise nothing is saved
        ' and the page stays open.
        If soldaro.services.SMS.SendTelegram("79990000000", msg, SMS.ServiceType.dtBOT) = True Then
            If c_disc.Save Then
                DialogResult = DialogResult.OK
                Close()
            Else
                e.Valid = False
                e.ErrorIconType = Windows.Forms.MessageBoxIcon.Error
                ' Shows the session's last exception message when the save fails.
                e.ErrorText = Program.Session.LastException.Message
            End If
        Else
            e.Valid = False
            e.ErrorIconType = Windows.Forms.MessageBoxIcon.Stop
            e.ErrorText = "Сервис уведомлений не доступен или руководитель не зарегистрирован в сервисе уведомлений. Добавление скидки без уведомления руководства не возможен"
        End If
    End Sub
End Class
