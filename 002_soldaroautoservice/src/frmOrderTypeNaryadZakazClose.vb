''' <summary>
''' Shows the sale made by closing a work order; its lines come from the order and are changed
''' there. The caller has locked the sale; the lock is released when the window closes.
''' </summary>
Public Class frmOrderTypeNaryadZakazClose
    Private c_ord As Order

    Public Sub Open(ord As Order)
        c_ord = ord
        Text = $"Реализация №{ord.ID} по заказ-наряду №{ord.GetEx("naryad", "")}"
        lblInfo.Text = If(ord.Completed, "Реализация проведена", "Реализация не проведена")
        grdItems.Columns.Add("itmName", "Наименование")
        grdItems.Columns.Add("itmArt", "Артикул")
        grdItems.Columns.Add("itmCount", "Кол-во")
        grdItems.Columns.Add("itmPrice", "Цена")
        grdItems.Columns.Add("itmSumm", "Сумма")
        For Each i As OrderEntry In ord.Items
            grdItems.Rows.Add(i.Name, i.Art, i.Count, i.PayPrice, i.Sum)
        Next
        lblTotal.Text = $"Итого: {ord.GetSumm():n2}"
        MdiParent = soldaro.pos.Program.PrimaryWindow
        Show()
    End Sub

    Private Sub btnNaryad_Click(sender As Object, e As EventArgs) Handles btnNaryad.Click
        Dim id = CInt(c_ord.GetEx("naryad", "0"))
        If id > 0 Then Call New WorkNaryad(id, Nothing).OpenMe()
    End Sub

    Private Sub frmOrderTypeNaryadZakazClose_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        soldaro.pos.Lock.UnLock(soldaro.pos.Lock.LockObjectType.Orders, c_ord.ID)
    End Sub
End Class
