' Modal dialog that sets an order's contract according to the payment chosen: the cash and
' no-check buttons set the division's SaleContract, and the acquiring button sets the acquiring
' contract from DevisionServices. DoSwitch must run first: it stores the order and its division
' for the click handlers. It then enables buttons based on existing acquiring and cash records,
' the cash_nocheck right, whether an acquiring contract exists and whether the warehouses match.
' It refuses without showing the dialog when an existing payment's sum differs from the order sum.
' It returns True only if a handler saved and closed with OK.
Imports soldaro.pos
Imports lordetra.ui

''' <summary>
''' Форма смены договора позволяет переключить способ оплаты
''' </summary>
Public Class frmContractSwitch
    ''' <summary>
    ''' c_ord and c_devision are filled by DoSwitch and read by the click handlers, which assume
    ''' DoSwitch ran first.
    ''' </summary>
    Private c_ord As Order
    Private c_devision As Devision
    Public Function DoSwitch(ord As Order) As Boolean
        c_ord = ord
        c_devision = New Devision(c_ord.Devision)
        lblMessage.Text = ""
        'Определяем наличие оплат по эквайрингу
        Dim n As New AcquiringRecords(c_ord.GUID)
        btnNoCheck.Enabled = Rights.GetRight("cash_nocheck") = "True"
        ' A nonzero ID is treated as an existing acquiring record.
        If n.ID Then
            btnMoney.Enabled = False
            btnNoCheck.Enabled = False
            lblMessage.Text = $"Имеется проводка по эквайрингу на сумму <b>{n.Amount:c}</b>. Повторная оплата не требуется."
            ' Both sums are rounded to 2 places away from zero: 100.005 and 100.01 compare equal,
            ' while 100.00 against 99.99 returns False.
            If Math.Round(ord.GetSumm, 2, MidpointRounding.AwayFromZero) <> Math.Round(n.Amount, 2, MidpointRounding.AwayFromZero) Then
                UI.Error("Имеется оплата по эквайрингу, но сумма реализации изменена. Проведение запрещено.")
                Return False
            End If
        End If
        'Определяем наличие фискальных бумаг
        Dim fis As New CashRecords(c_ord.GUID)
        ' Any fiscal record disables the no-check button; Type 0 also disables card payment.
        If fis.ID Then
            btnNoCheck.Enabled = False  'если имеется фискальная операция нельзя проводить без чека. отмена
            If fis.Type = 0 Then
                UI.Warning("Имеется фискализированная оплата наличными. Оплата картой не доступна.")
                btnAcquaring.Enabled = False 'если фискальная приходная операция, то в картой тоже нельзя
            End If
            If Math.Round(ord.GetSumm, 2, MidpointRounding.AwayFromZero) <> Math.Round(fis.Summ, 2, MidpointRounding.AwayFromZero) Then
                UI.Error("Имеется фискализация, но сумма реализации изменена. Проведение запрещено.")
                Return False
            End If
        End If

        'есть ли договор под эквайринг
        If DevisionServices.GetEquaringContract = 0 Then btnAcquaring.Enabled = False

        ' Card payment stays available only when the order's division and the current division
        ' share a warehouse.
        If Not c_devision.Warehouse = DevisionServices.CurrentDevision.Warehouse Then
            UI.Warning("Реализация создаана в другом подразделении. Оплата картой не доступна.")
            btnAcquaring.Enabled = False
        End If

        ' Cancel, or closing without a successful save, returns False.
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub btnMoney_Click(sender As Object, e As EventArgs) Handles btnNoCheck.Click, btnMoney.Click
        With c_ord
            ' The same handler serves both buttons; the clicked button's Tag is stored as
            ' "nocheck", which is what tells the two apart.
            .SetEx("nocheck", sender.Tag)      ' желательно сохранить абсолютно те же данные до смены договора
            .Contract = c_devision.SaleContract
            ' On a failed save the dialog stays open and DialogResult is left unset.
            If Not .Save Then Return
            DialogResult = DialogResult.OK
            Close()
        End With
    End Sub

    Private Sub btnAcquaring_Click(sender As Object, e As EventArgs) Handles btnAcquaring.Click
        'если эквайринг, нужно сменить договор, зачем возвращаем его
        With c_ord
            ' This button is disabled in DoSwitch when GetEquaringContract returns 0.
            .Contract = DevisionServices.GetEquaringContract
            If Not .Save Then Return
            DialogResult = DialogResult.OK
            Close()
        End With
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class
