' Modal dialog that collects goods from the browseGoods browser into a local basket grid and then
' writes that basket into the materials of a WorkNaryadEntry. BrowseMaterials keeps the WorkNaryad
' and entry, fills the marker menu, sets the browser's contract and devision, and blocks in
' ShowDialog. Each InsertGood event either adds to a matching basket row or creates a new
' BasketEntry, which is stored in the row's Tag and painted by DrawRow. btnMove, or btnClose after
' confirmation, calls FlushToNaryad, which merges rows into c_work.Materials by code and devision
' and sets c_changed whenever a material is added or updated.
Imports taa.ui, soldaro.shop, soldaro.services, soldaro.exceed
Public Class frmMaterialBrowserGoods
    ''' <summary>
    ''' State of one basket row: devision is the resolved devision, requested is the devision as
    ''' passed in (0 when none was given), and ends is the stock GetDevision found for the resolved
    ''' devision.
    ''' </summary>
    Private Class BasketEntry
        Public mat As GoodData
        Public devision As Integer = 0, price As Double = 0.0#, count As Double = 0.0#
        Friend ends As Double
        Friend requested As Integer = 0
    End Class

    Private c_nar As WorkNaryad
    Private c_work As WorkNaryadEntry
    ''' <summary>
    ''' Set only by a successful AddMaterial or ChangeMataerial call in FlushToNaryad, and returned
    ''' by BrowseMaterials.
    ''' </summary>
    Private c_changed As Boolean = False
    Private c_firm As Integer = 0

    Public Function BrowseMaterials(ByVal n As WorkNaryad, ByVal w As WorkNaryadEntry) As Boolean
        c_nar = n : c_work = w
        LoadMarkers()
        browseGoods.Contract = New soldaro.shop.Contract(c_nar.Contract)
        browseGoods.OverrrideDevision = Devisions(n.WorkAt)
        ' ShowDialog returns only after the form closes, so any flush triggered by the close
        ' buttons has already happened before c_changed is returned.
        Me.ShowDialog(soldaro.pos.Program.PrimaryWindow)
        Return c_changed
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' An empty basket closes the form without asking anything.
        If grdBasket.DataRows.Count > 0 Then
            If taa.ui.UI.Question("Добавить содержимое корзины в наряд?") Then
                FlushToNaryad()
            End If
        End If
        Me.Close()
    End Sub

    Private Sub DrawRow(ByVal r As Xceed.Grid.DataRow)
        Dim be As BasketEntry = CType(r.Tag, BasketEntry)
        With r
            .Cells("itmCode").Value = be.mat.Code
            .Cells("itmCount").Value = be.count
            .Cells("itmName").Value = be.mat.Name
            .Cells("itmArt").Value = be.mat.Art
            .Cells("itmPrice").Value = be.price
            ' The sum is rounded to whole units, for example count 3 at price 10.4 gives 31.2,
            ' which is shown as 31.
            .Cells("itmSumm").Value = Math.Round(be.count * be.price)
            ' The devision name is shown only for rows whose devision differs from the current
            ' one.
            If DevisionServices.CurrentDevision.ID <> be.devision Then
                .Cells("itmDev").Value = Devisions(be.devision).Name
            Else
                .Cells("itmDev").Value = Nothing
            End If

            If be.ends > 0.0# Then
                .Cells("itmEnd").Value = be.ends
            Else
                .Cells("itmEnd").Value = Nothing
            End If
            ' Khaki marks rows whose devision was chosen automatically (requested = 0) while the
            ' stock is short. For example, with ends 2 and count 3 the cell is highlighted, and
            ' with ends 3 it is not.
            If be.requested <> 0 OrElse be.ends >= be.count Then
                .Cells("itmEnd").ResetBackColor()
            Else
                .Cells("itmEnd").BackColor = Color.Khaki
            End If
            .EndEdit()
            ' Any failure while scrolling the row into view is swallowed, so it cannot abort the
            ' insert or edit that called DrawRow.
            Try
                .BringIntoView()
            Catch ex As Exception

            End Try
        End With
    End Sub


    ''' <summary>
    ''' Reads the good's stock per devision in the current warehouse and sets be.ends as a side
    ''' effect. With no rows it returns the current devision with ends 0. With one row it returns
    ''' that row's devision. With several rows it prefers the current devision, otherwise the first
    ''' row. For example, rows (5: 2.0) and (7: 4.0) with current devision 7 give 7 with ends 4.
    ''' </summary>
    Private Function GetDevision(ByVal be As BasketEntry) As Integer
        Dim stock As New List(Of frmQuickSale.EndsData)
        Dim sr As SessionReader = PublicData.Session.ExecuteReader(String.Format("exec dbo.shop_getendsbywh {0}, {1}", DevisionServices.CurrentDevision.Warehouse, be.mat.Code))
        While sr.Read
            stock.Add(New frmQuickSale.EndsData With {.Devision = CType(sr("wicDevision"), Integer), .Count = CType(sr("wicCount"), Double)})
        End While
        sr.Close()
        If stock.Count = 0 Then
            be.ends = 0
            Return DevisionServices.CurrentDevision.ID
        End If
        If stock.Count = 1 Then
            be.ends = stock(0).Count
            Return stock(0).Devision
        End If
        Dim currentcontain As Boolean = False
        For Each l As frmQuickSale.EndsData In stock
            If l.Devision = DevisionServices.CurrentDevision.ID Then
                be.ends = l.Count
                currentcontain = True
                Exit For
            End If
        Next
        If currentcontain Then
            Return DevisionServices.CurrentDevision.ID
        End If
        be.ends = stock(0).Count
        Return stock(0).Devision
    End Function

    Private Sub browseGoods_InsertGood(ByVal goodid As Integer, ByVal count As Integer, ByVal devision As Integer, ByVal forcenew As Boolean, ByVal price As Double, ByVal eInfo As ExtInsertGoodInformation) Handles browseGoods.InsertGood
        For Each r As Xceed.Grid.DataRow In grdBasket.DataRows
            Dim be As BasketEntry = CType(r.Tag, BasketEntry)
            ' Rows merge on good code plus warehouse as passed in. A 0 warehouse is compared
            ' with the warehouse that was passed in for the row as well as the resolved one.
            If be.mat.Code = goodid And (be.devision = devision Or be.requested = devision) Then
                be.count += count
                DrawRow(r)
                Return
            End If
        Next
        ' requested keeps the devision as passed, even after it has been resolved, so later
        ' inserts of the same good with the same argument still merge into this row.
        Dim _be As New BasketEntry
        With _be
            .mat = New GoodData(goodid)
            .count = count
            .price = price
            .devision = devision
            .requested = devision
            If .devision = 0 Then
                .devision = GetDevision(_be)
            End If
        End With

        Dim rr As Xceed.Grid.DataRow = grdBasket.DataRows.AddNew
        rr.Tag = _be
        DrawRow(rr)
    End Sub


    Private Sub LoadMarkers()
        ' Only public, active markers are loaded, sorted by title, and each item's Tag holds its
        ' markID.
        Dim s As SessionReader = PublicData.Session.ExecuteReader("select * from [GoodMarkers] where markPublic = 1 and [markActive] = 1 order by [markTitle]")
        While s.Read
            Dim marker As New ToolStripMenuItem(CType(s("markTitle"), String)) With {.Tag = s("markID")}
            mnuMarkers.DropDownItems.Add(marker)
        End While
        s.Close()
        ' The marker menu is hidden when no markers are loaded.
        mnuMarkers.Visible = mnuMarkers.DropDownItems.Count > 0
    End Sub
    Private Sub mnuMarkers_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuMarkers.DropDownItemClicked
        Dim mrk As Integer = CType(e.ClickedItem.Tag, Integer)
        browseGoods.SetMarkerFilter(mrk)
        ' The filter is always set, but the goods list is reloaded only for a positive marker id.
        ' Otherwise only the caption changes.
        If mrk > 0 Then
            mnuMarkers.Text = e.ClickedItem.Text
            browseGoods.LoadGoods()
        Else
            mnuMarkers.Text = "Без группы"
        End If
    End Sub

    ''' <summary>
    ''' For each basket row, looks for an existing material with the same code and devision. A match
    ''' has its count increased and is saved with ChangeMataerial. Otherwise a new material is
    ''' filled and saved with AddMaterial.
    ''' </summary>
    Private Sub FlushToNaryad()
        Dim l As New System.Collections.Specialized.StringCollection
        For Each r As Xceed.Grid.DataRow In grdBasket.DataRows
            Dim be As BasketEntry = CType(r.Tag, BasketEntry)
            Dim wm As WorkNaryadMaterials = New WorkNaryadMaterials : wm.Count = 0.0#
                Dim found As Boolean = False
                For Each m As WorkNaryadMaterials In c_work.Materials
                    If m.Code = be.mat.Code And m.Devision = be.devision Then
                        wm = m
                        found = True
                        Exit For
                    End If
                Next
                With wm
                    If Not found Then
                        .Code = be.mat.Code
                        .Art = be.mat.Art
                        .Name = be.mat.Name
                        .Price = be.mat.LowPrice
                        .SalePrice = be.price
                        ' The sale price falls back from the basket price, to the current
                        ' devision's warehouse price, to the good's own SalePrice, each used only
                        ' while the previous value is 0.
                        If .SalePrice = 0.0# Then
                            .SalePrice = DevisionServices.CurrentDevision.GetWarehousePrice(be.mat.Code)
                        End If
                        If .SalePrice = 0.0# Then
                            .SalePrice = be.mat.SalePrice
                        End If
                        .Type = 0
                        .Ed = be.mat.Ed
                        ' The contract derives the discounted price from the low price and the
                        ' sale price, and the pay price starts equal to it.
                        .DiscountedPrice = browseGoods.Contract.GetPrice(.Price, .SalePrice, 0)
                        .PayPrice = .DiscountedPrice
                        .Devision = be.devision
                    End If
                    ' This works for both paths, since a new material starts with a count of 0.
                    .Count += be.count
                End With
                If Not found Then
                    ' A failed save only shows an error and moves on to the next row, and
                    ' c_changed is left as it was.
                    If Not c_work.AddMaterial(wm) Then
                        taa.ui.UI.Error("Ошибка при добавлении материалов к работе")
                    Else
                        c_changed = True
                    End If
                Else
                    If Not c_work.ChangeMataerial(wm) Then
                        taa.ui.UI.Error("Ошибка при обновлении материалов к работе")
                    Else
                        c_changed = True
                    End If
                End If
        Next
    End Sub
    ''' <summary>
    ''' Unlike btnClose, this writes the basket without asking for confirmation.
    ''' </summary>
    Private Sub btnMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMove.Click
        FlushToNaryad()
        Me.Close()
    End Sub
    Private Sub EditCount(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column13.EditLeft
        Dim be As BasketEntry = CType(sender.ParentRow.Tag, BasketEntry)
        ' Counts of zero or less become 1, so a row never holds a non-positive count.
        If sender.Value <= 0 Then
            be.count = 1
        Else
            be.count = CType(sender.Value, Double)
        End If

        DrawRow(CType(sender.ParentRow, Xceed.Grid.DataRow))
    End Sub
End Class
