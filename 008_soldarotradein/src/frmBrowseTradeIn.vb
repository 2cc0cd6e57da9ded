' Lists trade-in automobiles from a journal query and lets the user pick one by double-clicking a
' row. SelectAutomobile sets mode 1 and returns the picked car when the dialog closes with OK.
' Browse keeps mode 0 and instead adds the picked car to the given order as two entries. Both
' entry points refresh the filter and reload the grid before showing the dialog modally over the
' primary window.
Imports soldaro.shop

Public Class frmBrowseTradeIn
    Private c_order As Order
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Mode 0 adds the selection to c_order, and mode 1 stores it in c_result. Browse does not set
    ''' this field, so it relies on the initial 0.
    ''' </summary>
    Private c_mode As Integer = 0
    Private c_result As TradeinAutomobile = Nothing
    Public Function SelectAutomobile() As TradeinAutomobile
        c_mode = 1
        LoadItems()
        If ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK Then Return c_result Else Return Nothing
    End Function
    Friend Sub Browse(ord As Order)
        c_order = ord
        LoadItems()
        ShowDialog(pos.Program.PrimaryWindow)
    End Sub
    ''' <summary>
    ''' Slot 0 holds the search condition, slot 1 fixes the rows to those with an invoice and no
    ''' sale, and slot 2 holds the warehouse restriction. All three are passed together to
    ''' mdlSQL.GetFilter.
    ''' </summary>
    Private c_filter() As String = {String.Empty, "([tiaInvoice] > 0 and [tiaSale] = 0)", String.Empty}
    Private Sub SetFilter()
        ' Unless the tin_scope right is "all", only the current division's warehouse is shown.
        ' This is recomputed on every load.
        If pos.Rights.GetRight("tin_scope") <> "all" Then
            c_filter(2) = "whID = " & DevisionServices.CurrentDevision.Warehouse
        Else
            c_filter(2) = String.Empty
        End If
    End Sub
    Private Sub LoadItems()
        SetFilter()
        Program.Session.ExecuteReader($"select * from [de].[dbo].[tradein_Journal] {services.mdlSQL.GetFilter(c_filter)} order by tiaID", AddressOf Reader, 60)
    End Sub
    Private Sub itmRefresh_Click(sender As Object, e As EventArgs) Handles itmRefresh.Click
        LoadItems()
    End Sub
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' Stored in slot 0, so later refreshes keep the same search.
        c_filter(0) = services.mdlSQL.GetSearchConditionByMultyField(Me.txtSearch.Text, "cmkTitle,cmdTitle,tiaVIN,tiaYear,[tiaGosNumber]")
        LoadItems()
    End Sub
    Private Sub SelectIt(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick _
        , celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick _
        , celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick
        ' The row Tag holds the tiaID written by Reader.
        Dim auto As New TradeinAutomobile(CInt(sender.ParentRow.Tag))
        If c_mode = 0 Then
            Dim cnts = New Contract(c_order.Contract, Nothing)
            ' The car itself enters the order at its buy cost, with all price fields equal and no
            ' tax.
            Dim auto_order_entry = New OrderEntry(0, Nothing) With {.Code = 500029, .GoodData = New GoodData(.Code), .Art = String.Empty, .Count = 1, .Price = auto.BuyCost, .Nalog = 0, .Name = $"Автомобиль {auto.DocName}, {auto.Year} г.в., VIN: {auto.VIN}, цвет: {auto.Color}", .Order = c_order.ID, .Parent = c_order, .NaturalLowPrice = .Price, .DiscountedPrice = .Price, .SalePrice = .Price, .EntryType = OrderEntry.EntryTypes.Goods}
            auto_order_entry.SetEx("autoid", CStr(auto.ID))
            Dim losts = auto.GetLosts()
            ' This second entry carries the margin, calculated as sale price minus losts minus buy
            ' cost. For example, 1,000,000 − 50,000 − 800,000 gives 150,000. Tax is 0 for retail
            ' contracts and 20 otherwise.
            Dim losts_order_entry = New OrderEntry(0, Nothing) With {.Code = 500030, .GoodData = New GoodData(.Code), .Art = String.Empty, .Count = 1, .Nalog = If(cnts.Type = Contract.Types.Retail, 0, 20), .Name = $"Автомобиль {auto.DocName}, {auto.Year} г.в., VIN: {auto.VIN}, цвет: {auto.Color}", .Order = c_order.ID, .Parent = c_order, .Price = 0, .NaturalLowPrice = 0, .SalePrice = auto.SalePrice - losts - auto.BuyCost, .DiscountedPrice = .SalePrice}
            ' A negative margin rejects the pick, leaving the order unchanged and the dialog open.
            If losts_order_entry.DiscountedPrice < 0 Then
                taa.ui.UI.Error("Цена реализации не может быть ниже закупочной цены + расходы по обслуживанию. Если сделка должна быть проведена с убытком обратитесь к администрации для корректировки расходов.", Nothing)
                Return
            End If
            losts_order_entry.EntryType = OrderEntry.EntryTypes.Service
            losts_order_entry.SetEx("autoid", CStr(auto.ID))
            ' Both entries are added inside one batch.
            With c_order
                .BeginBatch()
                .AddItem(auto_order_entry)
                .AddItem(losts_order_entry)
                .EndBatch()
            End With
        ElseIf c_mode = 1 Then
            c_result = auto
        End If
        ' OK is what makes SelectAutomobile return c_result.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Marking the key handled keeps Enter from reaching the text box.
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub
    Private Sub Reader(ByVal e As services.Session.ReaderArgs)
        If e.IsOk Then
            grdItems.BeginInit()
            ' Rows are rebuilt from scratch between BeginInit and EndInit on each load.
            grdItems.DataRows.Clear()
            While e.Reader.Read
                With grdItems.DataRows.AddNew
                    .Tag = e.Reader("tiaID")
                    .Cells("itmID").Value = CInt(e.Reader("tiaID"))
                    ' Make and model are filled only when the make is not null.
                    If Not IsDBNull(e.Values("cmkTitle")) Then
                        .Cells("itmMark").Value = CStr(e.Reader("cmkTitle"))
                        .Cells("itmModel").Value = CStr(e.Reader("cmdTitle"))
                    End If
                    .Cells("itmYear").Value = CInt(e.Reader("tiaYear"))
                    .Cells("itmVIN").Value = CStr(e.Reader("tiaVIN"))
                    .Cells("itmGos").Value = CStr(e.Reader("tiaGosNumber"))
                    .Cells("itmSale").Value = CDbl(e.Reader("tiaSalePrice"))
                    ' Mileage is shown only when it is positive.
                    If e.Reader("tiaRun") > 0 Then .Cells("tiaRun").Value = CInt(e.Reader("tiaRun"))
                    .EndEdit()
                End With
            End While
            grdItems.EndInit()
        Else
            ' On a failed query the grid keeps its previous rows.
            taa.ui.UI.Error(program.Session.LastException, Nothing)
        End If
    End Sub
End Class
