' Code behind the goods browser grid: adding a good to the current document, per-division and
' per-warehouse stock popups, the folder tree, the filter row and the right-click menu.
' Double-click or Enter on an item row raises InsertGood, choosing the division either from the
' override division or from the dbo.shop_getdevforgood database function. Column 15 opens the
' division popup, whose grid Tag holds the good code that InsertToDevision later sends. Column 16
' opens the warehouse popup, whose Tag holds the good code that grdSub_CollapsedChanged uses to
' load divisions when a warehouse row is expanded. Load must set c_isolated before InitFilterRow,
' because the filter SQL expressions depend on it.
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports DevExpress.XtraEditors
Imports Xceed.Grid
Imports DevExpress.XtraEditors.Popup
Imports System.Collections.Generic
Imports System.Linq
Imports soldaro.exceed

Partial Class ctrlBrowserGoods
    Inherits XtraUserControl



#Region "Работа с остатками по изолированным остаткам"


    ''' <summary>
    ''' Adds one unit of the clicked row's good, passing its price and a marked flag that is true
    ''' only when the itmIsMarked cell Tag equals 1.
    ''' </summary>
    Private Sub InsertTo(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column14.DoubleClick

        Dim addInfo As New ExtInsertGoodInformation() With {.isAdditionalGood = Me.IsAdditionalGood}
        ' In isolated-ends mode the override division is always the target; otherwise the database
        ' picks a division for this good, warehouse and override pair.
        If c_overwh.IsolatedEnds Then 'работаем через изолирвоанные остатки
            RaiseEvent InsertGood(sender.ParentRow.cells("itmCode").Value, 1, OverrrideDevision.ID, sender.ParentRow.cells("itmIsMarked").Tag = 1, CDbl(sender.ParentRow.Cells("itmPrice").Value), addInfo)
        Else 'Через перемещения
            Dim defDevision As Integer = Program.Session.ExecuteScalar("select dbo.shop_getdevforgood(" & CInt(sender.ParentRow.cells("itmCode").Value) & ", " & c_overwh.ID & ", " & c_over.ID & ")", False, Nothing)
            ' A result of zero or less means no division was chosen, so the override division is
            ' used instead.
            If defDevision > 0 Then
                RaiseEvent InsertGood(sender.ParentRow.cells("itmCode").Value, 1, defDevision, sender.ParentRow.cells("itmIsMarked").Tag = 1, CDbl(sender.ParentRow.Cells("itmPrice").Value), addInfo)
            Else
                RaiseEvent InsertGood(sender.ParentRow.cells("itmCode").Value, 1, OverrrideDevision.ID, sender.ParentRow.cells("itmIsMarked").Tag = 1, CDbl(sender.ParentRow.Cells("itmPrice").Value), addInfo)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter adds the good like a double-click; any other key is swallowed and focus moves to the
    ''' name cell of the filter row.
    ''' </summary>
    Private Sub HandleSearchBar(sender As Object, e As KeyPressEventArgs) Handles celldataRowTemplate1Column1.KeyPress, celldataRowTemplate1Column11.KeyPress, celldataRowTemplate1Column12.KeyPress, celldataRowTemplate1Column14.KeyPress
        If e.KeyChar = ChrW(Windows.Forms.Keys.Enter) Then
            e.Handled = True
            InsertTo(sender, Nothing)
            Return
        End If
        e.Handled = True
        ' Pending messages are processed before entering edit mode in the filter row.
        Application.DoEvents()
        c_filterrow.Row.Cells("itmName").EnterEdit()
    End Sub

    ''' <summary>
    ''' The good code comes from the popup grid Tag set by LoadDeivisionCountData and the division
    ''' from the clicked row's Tag; the marked flag is always True and the price 0.
    ''' </summary>
    Private Sub InsertToDevision(sender As Object, e As EventArgs) Handles celldataRowTemplate3Column1.Click, celldataRowTemplate3Column11.Click
        RaiseEvent InsertGood(grdShopCounts.Tag, 1, sender.ParentRow.Tag, True, 0, New ExtInsertGoodInformation() With {.isAdditionalGood = Me.IsAdditionalGood})
        popByShop.HidePopup()
    End Sub


    ''' <summary>
    ''' Fills the division popup for one good with on-hand, transit, reserved and free amounts for
    ''' every division of the current division's warehouse.
    ''' </summary>
    Private Sub LoadDeivisionCountData(good As Integer)

        Dim reader = Program.Session.ExecuteReader(String.Format("select otdID, otdName, [wicCount], [wteCount], [wresCount] from Devision
left outer join  [dbo].[shop_GoodEnds] on [otdID] = [wicDevision] and wicGood = {0}
left outer join  dbo.shop_WareTransit on [wteDevision] = otdID and [wteGood] = {0}
left outer join  [dbo].[shop_GoodReserves] on [wresDevision] = otdID and [wresGood] = {0}
where otdWarehouse = " & DevisionServices.CurrentDevision.Warehouse & If(ShowNullsInDevision, "", " and ([wicCount] <> 0 or wteCount > 0)"), good), False, Nothing)

        grdShopCounts.DataRows.Clear()

        ' InsertToDevision reads the good code from this Tag, so it must be set for every load.
        grdShopCounts.Tag = good
        Dim row As DataRow
        While reader.Read
            row = grdShopCounts.DataRows.AddNew
            row.Tag = reader("otdID")
            row.Cells("itmDevision").Value = CStr(reader("otdName"))
            If Not IsDBNull(reader("wicCount")) Then
                ' Zero counts leave the cell empty rather than showing 0.
                If reader("wicCount") <> 0 Then
                    row.Cells("itmDevCount").Value = CDbl(reader("wicCount"))
                End If
            End If
            Dim transit = 0.0
            Dim reserved = 0.0
            If Not IsDBNull(reader("wteCount")) Then
                If reader("wteCount") > 0 Then
                    ' Transit and reserve are rounded to two decimals with the default to-even
                    ' mode, unlike the away-from-zero mode in grdSub_CollapsedChanged.
                    transit = Math.Round(reader("wteCount"), 2)
                    row.Cells("itmDevTransit").Value = transit
                End If
            End If
            If Not IsDBNull(reader("wresCount")) Then
                If reader("wresCount") > 0 Then
                    reserved = Math.Round(reader("wresCount"), 2)
                    row.Cells("devsReserved").Value = reserved
                End If
            End If

            ' Free is shown only when positive: count 10, transit 2.5 and reserved 3 give 4.5,
            ' while count 5 with reserved 6 leaves the cell empty.
            If row.Cells("itmDevCount").Value - transit - reserved > 0 Then
                row.Cells("devFree").Value = CDbl(row.Cells("itmDevCount").Value - transit - reserved)
            End If


            ' The current division's row is shown in bold.
            If reader("otdID") = DevisionServices.CurrentDevision.ID Then
                row.Font = New Font(grdShopCounts.Font, FontStyle.Bold)
            End If
            row.EndEdit()
        End While


        reader.Close()
    End Sub

    ''' <summary>
    ''' Positions the popup at the left edge and bottom of the clicked cell: cursor Y 500, e.Y 5 and
    ''' row height 20 give 515.
    ''' </summary>
    Private Sub ShowShopEndsByDevision(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column15.MouseUp
        Dim pos As Point = Cursor.Position
        pos.X = pos.X - e.X
        pos.Y = pos.Y - (e.Y - sender.ParentRow.Height)
        LoadDeivisionCountData(sender.ParentRow.Cells("itmCode").Value)

        ' The data is loaded before this check, so the grid is already filled when the exception
        ' is thrown.
        If Manager Is Nothing Then
            Throw New Exception("Не указан менеджер BarManager, для отображения всплывающих окон")
        End If
        popByShop.ShowPopup(pos)
    End Sub

    Private Sub rbtEndsOnly_CheckedChanged(sender As Object, e As EventArgs)
        c_goods(fEnds) = ""
    End Sub

#End Region

#Region "Работа с остатками по складам"
    ''' <summary>
    ''' Lists the good's stock per warehouse from dbo.goods_BrowseEnds; each row Tag holds the
    ''' warehouse ID that grdSub_CollapsedChanged reads as ParentDataRow.Tag.
    ''' </summary>
    Private Sub LoadWHCountData(good As Integer)
        Program.Session.ExecuteReader(String.Format("exec dbo.goods_BrowseEnds {0}", good), _
                        Sub(reader)
                            grdShops.DataRows.Clear()
                            grdShops.Tag = good
                            Dim row As DataRow
                            While reader.Read()
                                row = grdShops.DataRows.AddNew()
                                row.Tag = reader("wheWarehouse")
                                row.Cells("whName").Value = reader("whName")
                                row.Cells("whCount").Value = reader("wheFact")
                                row.EndEdit()
                            End While
                            popWHs.Tag = good
                        End Sub, 60)
    End Sub
    ''' <summary>
    ''' Stores the good code in popWHs.Tag before loading, because the detail grid query reads it
    ''' when a warehouse row is expanded.
    ''' </summary>
    Private Sub celldataRowTemplate1Column16_MouseUp(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column16.MouseUp
        Dim pos As Point = Cursor.Position
        pos.X = pos.X - e.X
        pos.Y = pos.Y - (e.Y - sender.ParentRow.Height)
        popWHs.Tag = sender.ParentRow.Cells("itmCode").Value
        LoadWHCountData(popWHs.Tag)

        popWHs.ShowPopup(pos)
    End Sub

    ''' <summary>
    ''' Runs only on expand and reloads the division rows for that warehouse on every expand.
    ''' </summary>
    Private Sub grdSub_CollapsedChanged(sender As Object, e As EventArgs) Handles grdSub.CollapsedChanged
        Dim detail = DirectCast(sender, DetailGrid)
        If detail.Collapsed Then Return
        ' Divisions are kept when on-hand minus transit is positive; reserves are not in this
        ' filter, so count 5, transit 1 and reserve 4 shows a row whose free cell stays empty.
        Dim sql = String.Format("select otdID, otdName, [wicCount],[wteCount], [wresCount] from  [dbo].[shop_GoodEnds] ge
inner join [dbo].[Devision] on [otdID] = [wicDevision] 
left outer join dbo.shop_WareTransit on [wteDevision] = ge.wicDevision and [wteGood] = wicGood
left outer join [dbo].[shop_GoodReserves] on [wresDevision] = ge.wicDevision and [wresGood] = wicGood
where wicGood = {0} and otdWarehouse = {1} and ([wicCount]  - isnull([wteCount], 0.0)) > 0
order by otdName", popWHs.Tag, detail.ParentDataRow.Tag)

        Dim reader = Program.Session.ExecuteReader(sql, False, Nothing)

        detail.DataRows.Clear()
        Dim item As DataRow
        While reader.Read()

            item = detail.DataRows.AddNew()
            item.Tag = reader("otdID")
            item.Cells("whDev").Value = CStr(reader("otdName"))
            item.Cells("devCount").Value = CDbl(reader("wicCount"))
            Dim transit As Double = 0
            If Not IsDBNull(reader("wteCount")) AndAlso reader("wteCount") > 0 Then
                ' Rounded away from zero to two decimals before being used in the free
                ' calculation.
                transit = Math.Round(reader("wteCount"), 2, MidpointRounding.AwayFromZero)
                item.Cells("itmWhDevTransit").Value = transit
            End If
            Dim reserved As Double = 0
            If Not IsDBNull(reader("wresCount")) AndAlso reader("wresCount") > 0 Then
                reserved = Math.Round(reader("wresCount"), 2, MidpointRounding.AwayFromZero)
                item.Cells("itmWhDevReserve").Value = reserved
            End If

            If reader("wicCount") - transit - reserved > 0 Then
                item.Cells("itmWhDevFree").Value = CDbl(reader("wicCount") - transit - reserved)
            End If


            If reader("otdID") = DevisionServices.CurrentDevision.ID Then
                ' The bold font is built from the division popup grid's font.
                item.Font = New Font(grdShopCounts.Font, FontStyle.Bold)
            End If
            item.EndEdit()
        End While

        reader.Close()
    End Sub

#End Region

#Region "Дерево папок"

    ''' <summary>
    ''' Recursively adds every folder whose Parent matches the ID of the Folder in the parent node's
    ''' Tag; each level scans the whole list.
    ''' </summary>
    Private Sub LoadChilds(parent As TreeNode, items As List(Of Folder))
        For Each item In items.Where(Function(i) i.Parent = CType(parent.Tag, Folder).ID)
            Dim nd = parent.Nodes.Add(item.Name)
            nd.Tag = item
            LoadChilds(nd, items)
        Next
    End Sub

    ''' <summary>
    ''' Does nothing if nodes already exist, unless forced; a forced call rebuilds the nodes from
    ''' the cached Folders list without requerying the database.
    ''' </summary>
    Private Sub BuildTree(Optional forced As Boolean = False)
        If treeFolder.Nodes.Count > 0 And Not forced Then Return
        If Folders Is Nothing Then
            Folders = New List(Of Folder)
            Dim reader = Program.Session.ExecuteReader("select * from outvoice.[dbo].[Folders] order by [grpName]", False, Nothing)
            While reader.Read()
                Folders.Add(New Folder() With {.ID = reader("grpID"), .Name = reader("grpName"), .Parent = reader("grpParent")})
            End While
            reader.Close()
        End If

        treeFolder.BeginUpdate()
        treeFolder.Nodes.Clear()

        ' Folders whose Parent equals -10001 become top-level nodes, and their descendants are
        ' attached through LoadChilds.
        For Each item In Folders.Where(Function(i) i.Parent = -10001)
            Dim nd = treeFolder.Nodes.Add(item.Name)
            nd.Tag = item
            LoadChilds(nd, Folders)
        Next
        treeFolder.EndUpdate()

    End Sub

#End Region


    ''' <summary>
    ''' Created only once, so a later change of c_isolated does not change the SQL expressions bound
    ''' here.
    ''' </summary>
    Private Sub InitFilterRow()
        If c_filterrow IsNot Nothing Then Return
        c_filterrow = New FilterRow(grdItems)


        With c_filterrow
            .AddDirectInteger("itmCode", "tvCode")
            .AddDirectInteger("itmImgState", "tvImgStatus")
            .AddTextField("itmArt", "tvArtClear")
            .AddTextField("itmName", "tvName")
            .AddTextField("itmMan", "manShot")

            ' Each range field maps a grid column to an SQL expression that depends on the
            ' isolated-ends mode, with bounds 0.01 to 10000.
            With .AddRangeDouble("itmCount", "(" & If(c_isolated, "DE.wicCount", "SE.[wioEnd]") & " + isnull([damCount], 0))")
                .Min = 0.01
                .Max = 10000
            End With

            With .AddRangeDouble("itmTransit", If(c_isolated, "[wteCount]", "strCount"))
                .Min = 0.01
                .Max = 10000
            End With
            With .AddRangeDouble("itmReserve", If(c_isolated, "[wresCount]", "shresReserved"))
                .Min = 0.01
                .Max = 10000
            End With
            ' The store column filter exists only in isolated mode, matching Load hiding
            ' itmCountMag otherwise.
            If c_isolated Then
                With .AddRangeDouble("itmCountMag", "(freesCount + isnull([damCount], 0))")
                    .Min = 0.01
                    .Max = 10000
                End With
            End If
            With .AddRangeDouble("itmCountNet", "([freetCount] + isnull([damCount], 0))")
                .Min = 0.01
                .Max = 10000
            End With


            ' Starts with a lower bound of 0.01 and no upper bound on net count, so the first
            ' filter lists only goods with a positive net free count.
            .BatchBegin()
            With DirectCast(c_filterrow.GetField("itmCountNet"), FilterRow.DoubleRangeField)
                .HaveMin = True
                .HaveMax = False
                .ValueMin = 0.01
                .ValueMax = 0
            End With


            .ChangeDouble("itmCountNet")
            .BatchEnd(True)
        End With

    End Sub
    Private Sub ctrlBrowserGoods_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        If DesignMode Then
            Return
        End If

        splitMain.Panel2Collapsed = True

        ' If reading this right throws, the exception is ignored and the manager buttons stay
        ' visible.
        Try
            If pos.Rights.GetRight("good_orderparam") <> "True" Then ' признак менеджера проверим правом на редактирование настроек заказа
                btnLockUnlock.Visible = False
                btnInvoiceSettings.Visible = False
                ToolStripSeparator1.Visible = False
            End If
        Catch ex As Exception

        End Try

        ' Rights are compared to the string "True"; any other value disables the button.
        btnMovingsDevision.Enabled = (pos.Rights.GetRight("ends_bydevision") = "True")
        btnMovingAll.Enabled = (pos.Rights.GetRight("ends_byshops") = "True")


        ' The override division's warehouse decides the mode; c_isolated must be set before
        ' InitFilterRow builds its expressions.
        Dim wh = New Warehouse(OverrrideDevision.Warehouse, Nothing)
        If wh.IsolatedEnds Then
            c_isolated = True
        Else
            itmCountMag.Visible = False
        End If

        InitFilterRow()

        c_loading = False
    End Sub


    ''' <summary>
    ''' On right-click, opens the item menu below the cell and stores the cell in the menu Tag for
    ''' the menu handlers.
    ''' </summary>
    Private Sub ShowContext(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column1.MouseUp, celldataRowTemplate1Column11.MouseUp, celldataRowTemplate1Column14.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim pos As Point = Cursor.Position
            pos.X = pos.X - e.X
            pos.Y = pos.Y - (e.Y - sender.ParentRow.Height)
            ' The option for additional goods is offered only while a current good in the document
            ' is set.
            btnToAdditional.Visible = CurrentGoodInDocument IsNot Nothing

            With ctxItems
                .Tag = sender
                .Show(pos)
            End With

        End If

    End Sub

#Region " Печать этикеток "


    Private Sub btnPrintLabel_Click(sender As Object, e As EventArgs) Handles btnPrintLabel.Click
        ' The row comes from the cell stored in the menu Tag by ShowContext; one label is
        ' requested.
        Dim row As DataRow = ctxItems.Tag.ParentRow
        pos.GlobalLabels.PrintLabelDialog(row.Cells("itmCode").Value, row.Cells("itmName").Value, 1, "")
    End Sub

#End Region

End Class
