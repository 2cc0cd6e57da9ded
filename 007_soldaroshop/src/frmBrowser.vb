''' <summary>
''' A modal goods browser that works in one of two modes. SelectGood returns one picked good.
''' ShowBrowser adds goods to an order. In the order mode, each InsertGood event from BrowseGoods
''' reaches InsertTo. There the good is either added to the order at once, or it is gathered in a
''' basket grid, and btnOK_Click later turns the basket rows into order entries. The order and its
''' contract are set only by ShowBrowser, so InsertTo and btnOK_Click rely on that path. LoadMarkers
''' must run before the dialog opens to fill the marker filter menu.
''' </summary>
Public Class frmBrowser

    Private c_loading As Boolean = True
    Private c_order As Order
    Private c_cont As Contract
    Private c_filter() As String = {"tvGoodType = 0", "", "", "wioEnd > 0", "", "", ""}
    ''' <summary>
    ''' Decides whether an InsertGood event adds the good to the order or ends the dialog with that
    ''' good as the selection.
    ''' </summary>
    Private c_mode As BrowseMode = BrowseMode.bmDefault
    ''' <summary>
    ''' Set only in select mode, by the InsertGood handler.
    ''' </summary>
    Private c_selected As GoodData = Nothing


    ''' <summary>
    ''' Switches to select mode and limits the browser to the given condition and the current
    ''' division, then shows the form modally. c_selected stays Nothing unless a good was picked, so
    ''' closing without a pick gives Nothing.
    ''' </summary>
    Public Function SelectGood(ByVal condition As String) As GoodData
        c_mode = BrowseMode.bmSelect
        BrowseGoods.OverrrideDevision = DevisionServices.CurrentDevision
        BrowseGoods.SetHardCondition(condition)
        LoadMarkers()
        c_loading = False
        If ShowDialog(soldaro.pos.Program.PrimaryWindow) Then Return c_selected
        Return Nothing
    End Function

    ''' <summary>
    ''' If the basket is not empty, asks whether to add its contents to the sale. Yes runs the same
    ''' commit as OK, and No closes the form and drops the basket.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As System.EventArgs) Handles btnClose.Click
        If grdBasket.DataRows.Count = 0 Then
            Me.Close()
        Else
            If lordetra.ui.UI.Question("Добавить содержимое корзины в реализацию?", Nothing) Then
                btnOK_Click(btnOK, EventArgs.Empty)
            Else
                Me.Close()
            End If
        End If
    End Sub

    Private Sub LoadMarkers()
        ' Adds each public, active marker sorted by title after any items the menu already holds.
        ' Each item's Tag carries markID, which mnuMarkers_DropDownItemClicked passes to the
        ' marker filter. The menu is hidden when it ends up empty.
        Dim rdr As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * from [GoodMarkers] where markPublic = 1 and [markActive] = 1 order by [markTitle]", False, Nothing)
        Do While rdr.Read
            Dim mnu As New ToolStripMenuItem(CStr(rdr("markTitle"))) With {.Tag = rdr("markID")}
            mnuMarkers.DropDownItems.Add(mnu)
        Loop
        rdr.Close()
        mnuMarkers.Visible = mnuMarkers.DropDownItems.Count > 0
    End Sub

    ''' <summary>
    ''' The contract built from the order is kept in c_cont, and InsertTo uses it to price goods.
    ''' The monitor parameters take the form "id=" plus the order ID.
    ''' </summary>
    Public Sub ShowBrowser(ByVal o As Order)
        c_order = o
        c_cont = New Contract(o.Contract, Nothing)
        BrowseGoods.Contract = c_cont
        BrowseGoods.SetOrder(o)
        BrowseGoods.MonitorAction = "order"
        BrowseGoods.MonitorParams = "id=" & o.ID
        LoadMarkers()
        c_loading = False
        ShowDialog(soldaro.pos.Program.PrimaryWindow)
    End Sub

    ''' <summary>
    ''' Returns the first order entry of type Good whose code equals id, or Nothing if no entry
    ''' matches.
    ''' </summary>
    Public Function Find(ByVal id As Integer) As OrderEntry
        For Each e As OrderEntry In c_order.Items
            If e.GoodData.Type = Good.Types.Good And e.GoodData.Code = id Then Return e
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' A pending basket line, stored in the Tag of its basket grid row until btnOK_Click turns it
    ''' into an order entry.
    ''' </summary>
    Private Class BasketItem
        Public Devision As Devision
        Public Good As GoodData
        Public Count As Double = 1
        Public SalePrice As Double = 0
        Public DiscountedPrice As Double
    End Class

    ''' <summary>
    ''' Rewrites every visible cell from the row's BasketItem. The sum is the discounted price times
    ''' the count, so 40 × 2.5 gives 100.
    ''' </summary>
    Private Sub DrawBasketRow(ByVal r As Xceed.Grid.DataRow)

        Dim i As BasketItem = r.Tag

        With r
            .BeginEdit()
            .Cells("itmCode").Value = i.Good.Code
            .Cells("itmArt").Value = i.Good.Art
            .Cells("itmDevision").Value = i.Devision.Name
            .Cells("itmName").Value = i.Good.Name
            .Cells("itmCount").Value = i.Count
            .Cells("itmPrice").Value = i.DiscountedPrice
            .Cells("itmSumm").Value = i.DiscountedPrice * i.Count
            .EndEdit()
        End With


    End Sub

    Public Sub InsertTo(ByVal goodid As Integer, ByVal count As Double, ByVal forcenew As Boolean, ByVal devision As Integer, ByVal price As Double)

        ' A division of 0 means none was chosen, so one is picked from the stock ends of the
        ' current warehouse.
        If devision = 0 Then
            Dim lst As New List(Of frmQuickSale.EndsData)
            Dim rdr As soldaro.services.SessionReader = Program.Session.ExecuteReader("exec dbo.shop_getendsbywh " & DevisionServices.CurrentDevision.Warehouse & ", " & goodid, False, Nothing)
            Do While rdr.Read
                lst.Add(New frmQuickSale.EndsData With {.Devision = rdr("wicDevision"), .Count = rdr("wicCount")})
            Loop
            rdr.Close()
            ' No ends gives the current division, and one end gives that end's division. With
            ' several ends, the current division is used if it is among them, else the first one
            ' listed. For example, ends in divisions 3 and 5 give 5 when the current division is
            ' 5, and 3 when it is 7.
            If lst.Count = 0 Then
                devision = DevisionServices.CurrentDevision.ID
            ElseIf lst.Count = 1 Then
                devision = lst(0).Devision
            Else
                Dim fnd As Boolean = False
                For Each e As frmQuickSale.EndsData In lst
                    If e.Devision = DevisionServices.CurrentDevision.ID Then
                        fnd = True
                        Exit For
                    End If
                Next
                If fnd Then
                    devision = DevisionServices.CurrentDevision.ID
                Else
                    devision = lst(0).Devision
                End If
            End If
        End If


        ' Basket mode merges lines by good and division. An existing line gains count, while a new
        ' line starts at the default count of 1.
        If chkBasketMode.Checked Then

            Dim i As BasketItem = Nothing
            Dim r As Xceed.Grid.DataRow = Nothing

            For Each x As Xceed.Grid.DataRow In grdBasket.DataRows
                Dim t As BasketItem = x.Tag
                If t.Good.Code = goodid And t.Devision.ID = devision Then
                    i = t
                    r = x
                    Exit For
                End If
            Next

            If i Is Nothing Then
                i = New BasketItem()
                With i
                    .Good = New GoodData(goodid)
                    ' When the warehouse price is 0, the good's own sale price is used. A positive
                    ' explicit price overrides the contract price.
                    .SalePrice = BrowseGoods.OverrrideDevision.GetWarehousePrice(goodid)
                    If .SalePrice = 0 Then .SalePrice = .Good.SalePrice
                    If price > 0 Then
                        .DiscountedPrice = price
                    Else
                        .DiscountedPrice = c_cont.GetPrice(.Good.LowPrice, .SalePrice, 0)
                    End If
                    .Devision = DevisionModule.Devisions(devision)
                End With
                r = grdBasket.DataRows.AddNew
                r.Tag = i
            Else
                i.Count += count
            End If

            DrawBasketRow(r)
            ' Failures while selecting or scrolling to the row are ignored, so the line still
            ' stays in the basket.
            Try
                grdBasket.SelectedRows.Clear()
                grdBasket.SelectedRows.Add(r)
                r.BringIntoView()
            Catch ex As Exception

            End Try

        Else

            ' Direct mode always adds a count of 1, and only when the order accepts the entry
            ' through CanAddItem.
            Dim oi As New OrderEntry(0, Nothing)
            Dim ng As New GoodData(goodid)

            With oi
                .Order = c_order.ID
                .EntryType = ng.EntryType
                .Code = ng.Code
                .GoodData = ng
                .Art = ng.Art
                .Name = ng.Name
                .Count = 1
                .Price = ng.LowPrice
                .SalePrice = BrowseGoods.OverrrideDevision.GetWarehousePrice(goodid)
                If .SalePrice = 0 Then .SalePrice = ng.SalePrice
                If price > 0 Then
                    .DiscountedPrice = price
                Else
                    .DiscountedPrice = c_cont.GetPrice(ng.LowPrice, .SalePrice, 0)
                End If
                .Devision = devision
            End With

            If c_order.CanAddItem(oi) Then
                c_order.AddItem(oi)
            End If

        End If

    End Sub

    ''' <summary>
    ''' In select mode the first insert ends the dialog with OK and the chosen good.
    ''' </summary>
    Private Sub browseGoods_InsertGood(ByVal goodid As Integer, ByVal count As Integer, ByVal devision As Integer, ByVal forcenew As Boolean, ByVal price As Double, ByVal eInfo As ExtInsertGoodInformation) Handles BrowseGoods.InsertGood
        If c_mode = BrowseMode.bmDefault Then
            InsertTo(goodid, count, forcenew, devision, price)
        Else
            c_selected = New GoodData(goodid)
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub EditCount(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column14.EditLeft
        Dim i As BasketItem = sender.ParentRow.Tag
        ' Values below 0.01, including negatives, reset to 1. Other values are rounded to two
        ' decimals away from zero, so 3.126 becomes 3.13.
        If sender.Value < 0.01 Then i.Count = 1 Else i.Count = Math.Round(sender.Value, 2, MidpointRounding.AwayFromZero)
        DrawBasketRow(sender.ParentRow)
    End Sub

    ''' <summary>
    ''' Each basket row becomes an order entry with its own count and prices. Rows that CanAddItem
    ''' rejects are skipped without notice, and the form then closes with OK.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
        For Each r As Xceed.Grid.DataRow In grdBasket.DataRows
            Dim i As BasketItem = r.Tag
            Dim oi As New OrderEntry(0, Nothing)
            With oi
                .Order = c_order.ID
                .EntryType = i.Good.EntryType
                .Code = i.Good.Code
                .GoodData = i.Good
                .Art = i.Good.Art
                .Name = i.Good.Name
                .Count = i.Count
                .Price = i.Good.LowPrice
                .SalePrice = i.SalePrice
                .DiscountedPrice = i.DiscountedPrice
                .Devision = i.Devision.ID
            End With
            If c_order.CanAddItem(oi) Then
                c_order.AddItem(oi)
            End If
        Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnClearAll_Click(sender As Object, e As System.EventArgs) Handles btnClearAll.Click
        grdBasket.DataRows.Clear()
    End Sub

    Private Sub btnClear_Click(sender As Object, e As System.EventArgs) Handles btnClear.Click
        ' Walks backwards so that removing a row does not shift the indexes of rows not yet
        ' checked.
        For i As Integer = grdBasket.DataRows.Count - 1 To 0 Step -1
            If grdBasket.DataRows(i).IsSelected Then
                grdBasket.DataRows(i).Remove()
            End If
        Next
    End Sub

    Private Sub mnuMarkers_DropDownItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuMarkers.DropDownItemClicked
        ' The "Без группы" item has no Tag, so it yields 0 and clears the marker filter before
        ' reloading goods.
        Dim m As Integer = e.ClickedItem.Tag
        BrowseGoods.SetMarkerFilter(m)
        If m > 0 Then
            mnuMarkers.Text = e.ClickedItem.Text
            BrowseGoods.LoadGoods()
        Else
            mnuMarkers.Text = "Без группы"
            BrowseGoods.LoadGoods()
        End If
    End Sub

    Private Enum BrowseMode
        bmDefault = 0
        bmSelect = 1
    End Enum

    Private Sub chkBasketMode_CheckedChanged(sender As Object, e As EventArgs) Handles chkBasketMode.CheckedChanged
        ' The OK button and the basket panel are shown only in basket mode, because only basket
        ' contents need a separate commit.
        btnOK.Visible = chkBasketMode.Checked
        spltMain.Panel2Collapsed = Not chkBasketMode.Checked
    End Sub
End Class
