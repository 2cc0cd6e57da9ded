''' <summary>
''' Shows an order's discounts in a grid and lets the user add or remove them. ShowDiscounts must be
''' called to open the form: it stores the order, fills the add menu, loads the grid and then shows
''' the form modally. Each grid row keeps its OrderDiscounts in Tag, which DrawRow reads. After any
''' add or delete, the grid is rebuilt from the order's Discounts.
''' </summary>
Public Class frmOrderDiscounts
    Private c_order As Order
    Public Sub ShowDiscounts(ByVal ord As Order)
        c_order = ord
        ' Only the delete button is disabled here; the add menu items are enabled or disabled when
        ' the menu opens.
        If c_order.Completed Or c_order.Locked Then
            btnDelete.Enabled = False
        End If
        BuildDiscounts()
        LoadDiscounts()
        Me.ShowDialog(soldaro.pos.Program.PrimaryWindow)
    End Sub
    Private Sub DrawRow(ByVal r As Xceed.Grid.DataRow)
        ' The row's Tag must already hold an OrderDiscounts; LoadDiscounts sets it before this
        ' call.
        Dim ds As OrderDiscounts = r.Tag
        With r
            .Cells("itmID").Value = ds.ID
            .Cells("itmDate").Value = ds.Date
            .Cells("itmSum").Value = ds.Sum
            .Cells("itmDescription").Value = ds.Description
            .Cells("itmType").Value = ds.GetDefinition.Name
            .Cells("itmAuthor").Value = DirectCast(soldaro.pos.ManagersService.Managers(ds.Author), soldaro.pos.Manager).Name
            ' A Devision of zero or less leaves the cell empty.
            If ds.Devision > 0 Then
                .Cells("itmDev").Value = Devisions(ds.Devision).Name
            End If
            .EndEdit()
        End With
    End Sub

    Private Sub LoadDiscounts()
        ' Clearing and refilling happen between BeginInit and EndInit, so the grid updates once.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        For Each d As OrderDiscounts In c_order.Discounts
            Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
            row.Tag = d
            DrawRow(row)
        Next
        grdItems.EndInit()
    End Sub

    Private Sub BuildDiscounts()
        For Each dti As DiscountType In From dtj As DiscountType In DiscountType.Types Order By dtj.Name
            ' The right key is "ord_disc" plus the type ID, so ID 3 gives "ord_disc3"; only the
            ' exact string "True" adds the item.
            If soldaro.pos.Rights.GetRight("ord_disc" & dti.ID) = "True" Then
                ' Tag carries the DiscountType to the click and opening handlers.
                mnuAddDiscounts.DropDownItems.Add(dti.Name).Tag = dti
            End If
        Next
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadDiscounts()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim od As OrderDiscounts = Nothing
        ' With several rows selected, the last DataRow wins, so one discount is removed.
        For Each r As Object In grdItems.SelectedRows
            If TypeOf r Is Xceed.Grid.DataRow Then
                od = r.Tag
            End If
        Next
        If od IsNot Nothing Then
            If c_order.RemoveDiscount(od, True) Then LoadDiscounts()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub mnuAddDiscounts_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuAddDiscounts.DropDownItemClicked
        ' добавление скидки
        Dim dt As DiscountType = e.ClickedItem.Tag
        Dim d As OrderDiscounts
        ' When this returns Nothing, the order and the grid stay unchanged.
        d = dt.CreateDiscount(c_order)
        If d IsNot Nothing Then
            c_order.AddDiscount(d)
            LoadDiscounts()
        End If
    End Sub

    Private Sub mnuAddDiscounts_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddDiscounts.DropDownOpening
        For Each itm As ToolStripMenuItem In mnuAddDiscounts.DropDownItems
            ' Checked every time the menu opens, so applicability follows the order's current
            ' state.
            If c_order.Completed Then
                itm.Enabled = False
            Else
                Dim dt As DiscountType = itm.Tag
                itm.Enabled = dt.Applicable(c_order)
            End If
        Next
    End Sub
End Class
