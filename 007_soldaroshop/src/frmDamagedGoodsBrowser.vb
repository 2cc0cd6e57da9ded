' Provides a modal dialog for picking damaged goods into a basket and then adding them to an
' order. Browse stores the target order, loads the goods control and shows the dialog. Each
' GoodSelected event from the goods control either raises the count of a matching basket row or
' adds a new one. Every grid row's Tag holds the BasketEntry that c_selected also lists, so
' deletes and edits keep both in step. On OK each listed entry becomes an OrderEntry on the stored
' order.
Imports soldaro.core
Imports soldaro.images.client
Imports soldaro.pos

Public Class frmDamagedGoodsBrowser

    ''' <summary>
    ''' Pairs one damaged good with the quantity chosen for it.
    ''' </summary>
    Private Class BasketEntry
        Public Good As GoodsDamaged
        Public Count As Double = 0D
    End Class

    Private c_order As Order
    Private c_cont As Contract
    ''' <summary>
    ''' Holds the same BasketEntry objects as the grid row Tags, in the order they were added, and
    ''' btnOK_Click reads only this list.
    ''' </summary>
    Private c_selected As List(Of BasketEntry) = New List(Of BasketEntry)

#Region " Public "
    ''' <summary>
    ''' A code of zero or less leaves the goods control's filter as it is. The order must be set
    ''' before the dialog opens because btnOK_Click writes into it.
    ''' </summary>
    Public Sub Browse(ord As Order, Optional code As Integer = 0)
        c_order = ord
        If code > 0 Then ctrlGoods.SetCode(code)
        ctrlGoods.LoadItems()
        ShowDialog(Program.PrimaryWindow)
    End Sub
#End Region

#Region " Private "
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ctrlGoods.Search(txtSearch.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds every cell from the row's Tag, so callers must set Tag first.
    ''' </summary>
    Private Sub DrawBasketRow(r As Xceed.Grid.DataRow)

        Dim item As BasketEntry = r.Tag
        With r
            .Cells.Item("itmID").Value = item.Good.ID
            ' A code of zero or less is shown as an empty cell instead of 0.
            If (item.Good.Code > 0) Then
                .Cells.Item("itmCode").Value = item.Good.Code
            Else
                .Cells.Item("itmCode").Value = Nothing
            End If
            .Cells.Item("itmArt").Value = item.Good.Art
            .Cells.Item("itmName").Value = item.Good.Name
            .Cells.Item("itmCount").Value = item.Count
            .Cells.Item("itmPrice").Value = item.Good.SalePrice
            ' The total is price times count rounded to two places, with halves going up, so a
            ' price of 1.125 at count 1 shows 1.13.
            .Cells.Item("itmSumm").Value = Math.Round(item.Good.SalePrice * item.Count, 2, MidpointRounding.AwayFromZero)
            .EndEdit()
        End With

        ' Errors while selecting or scrolling to the row are ignored, so the cell values above are
        ' kept either way.
        Try
            grdBasket.SelectedRows.Clear()
            grdBasket.SelectedRows.Add(r)
            r.BringIntoView()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ctrlGoods_GoodSelected(sender As ctrlDamagedGoodsBrowser, dg As GoodsDamaged) Handles ctrlGoods.GoodSelected
        ' Goods are matched by ID, so choosing the same good again adds 1 to its row instead of
        ' making a duplicate.
        For Each r As Xceed.Grid.DataRow In grdBasket.DataRows
            Dim item As BasketEntry = r.Tag
            If item.Good.ID = dg.ID Then
                item.Count += 1
                DrawBasketRow(r)
                Return
            End If
        Next

        Dim item_new As New BasketEntry
        With item_new
            .Good = dg
            .Count = 1
        End With
        Dim the_r As Xceed.Grid.DataRow = grdBasket.DataRows.AddNew
        the_r.Tag = item_new
        DrawBasketRow(the_r)
        c_selected.Add(item_new)
    End Sub

    Private Sub frmDamagedGoodsBrowser_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Pressing Delete in any listed cell removes the entry from both c_selected and the grid.
    ''' </summary>
    Private Sub DeleteBasketHandle(sender As Object, e As KeyEventArgs) Handles celldataRowTemplate1Column1.KeyUp,
                                                                                celldataRowTemplate1Column11.KeyUp,
                                                                                celldataRowTemplate1Column12.KeyUp,
                                                                                celldataRowTemplate1Column13.KeyUp,
                                                                                celldataRowTemplate1Column14.KeyUp,
                                                                                celldataRowTemplate1Column15.KeyUp,
                                                                                celldataRowTemplate1Column16.KeyUp
        If (e.KeyCode = Keys.Delete) Then
            e.Handled() = True
            c_selected.Remove(sender.ParentRow.Tag)
            sender.ParentRow.Remove()
        End If
    End Sub

    Private Sub EditCount(sender As Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column14.EditLeft
        If (e.Commited) Then
            Dim item As BasketEntry = sender.ParentRow.Tag
            item.Count = sender.Value
            ' Counts below 1 are raised to 1, so entering 0 or 0.5 gives 1, while 2.5 is kept.
            If (item.Count < 1) Then item.Count = 1
            DrawBasketRow(sender.ParentRow)
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Every order entry shares this one GoodData, built from the fixed code that is also set
        ' on each entry.
        Dim i As GoodData = New GoodData(500027)
        For Each bitem As BasketEntry In c_selected

            Dim g As GoodData = Nothing
            ' The damaged good's own code, when positive, is used only to copy unit, country and
            ' customs data.
            If bitem.Good.Code > 0 Then
                g = New GoodData(bitem.Good.Code)
            End If

            Dim entry As OrderEntry = New OrderEntry(0, Nothing)
            With entry
                .Art = bitem.Good.Art
                .Code = 500027
                .Count = bitem.Count
                .Devision = bitem.Good.Devision
                .DiscountedPrice = bitem.Good.SalePrice
                .EntryType = OrderEntry.EntryTypes.etGood
                .GoodData = i
                .Name = bitem.Good.Name & " [уценка]"
                .NaturalLowPrice = bitem.Good.LowPrice
                .Parent = c_order
                .Order = c_order.ID
                .PayCoeficent = 1D
                .SalePrice = bitem.Good.SalePrice
                .Price = bitem.Good.LowPrice
                .Visible = True
                ' The description is cut to its first 250 characters, and the damaged good's ID is
                ' kept in the extra field "damagedid".
                .Comment = Mid(bitem.Good.Description, 1, 250)
                .SetEx("damagedid", CStr(bitem.Good.ID))

                If g IsNot Nothing Then
                    .Ed = g.Ed
                    .CountryCode = g.CountryCode
                    .CountryName = g.CountryName
                    .CustomDeclaration = g.CustomDeclaration
                End If
            End With

            ' Entries the order rejects are skipped without notice, and the dialog still closes
            ' with OK.
            If c_order.CanAddItem(entry) Then c_order.AddItem(entry)
        Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter runs the search, and marking the key as handled keeps it out of the text box.
        If (e.KeyChar = vbCr) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub
#End Region

End Class
