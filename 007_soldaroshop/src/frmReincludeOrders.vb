' A modal dialog lists the completed orders of the same contract as a given order, lets the user
' tick which ones are included into it, and writes those links back. ReInclude stores the target
' in c_order, then LoadItems fills the grid and RefreshApplyState compares the target's total with
' the ticked total. Each tick change, whether from a cell click or a link label, calls
' RefreshApplyState again. A filter-row change rebuilds the query through c_filter and reloads.
' Apply validates the ticked orders, runs every update in one ExecuteCollection call, saves the
' included sum, and can then clear or refill the target's items.
Imports System.Collections.Generic
Imports System.Collections.Specialized
Imports soldaro.exceed
Imports soldaro.pos
Imports soldaro.services
Imports lordetra.ui

Public Class frmReincludeOrders

    Private c_order As Order
    ''' <summary>
    ''' Slot 0 holds the fixed clause built by SetFilter. Slot 1 holds the grid filter row's clause,
    ''' which is empty until the user filters. btnApply checks slot 1 to decide how widely to unlink
    ''' orders.
    ''' </summary>
    Private c_filter() As String = {"", ""}

    Public Function ReInclude(ByRef ord As Order) As Boolean
        c_order = ord
        LoadItems()
        RefreshApplyState()

        ' Returns True only when btnApply closes the form with OK after the statements succeed.
        ' That includes its early exit when an item cannot be removed.
        Return (Me.ShowDialog(UI.PrimaryWindow) = DialogResult.OK)
    End Function

    Private Sub SetFilter()
        ' {0} is the target's ID and {1} its contract. A row qualifies if its order is completed
        ' and either unlocked or already included into the target, and the target itself never
        ' qualifies. Locked orders included elsewhere therefore never appear.
        c_filter(0) = String.Format("ordContract = {1} and ordCompleted is not null and (ordLockLevel = 0 or (ordLockLevel <> 0 and [ordIncluded] = {0})) and ordID <> {0}", c_order.ID, c_order.Contract)
    End Sub

    Private Sub LoadItems()
        SetFilter()
        ' The {0} slot receives whatever mdlSQL.GetFilter builds from both c_filter entries.
        Dim rd As SessionReader = Session.ExecuteReader(String.Format("select ordID, ordDate, ordComment, ordIncluded, oreSumm, mngName, whName from Orders 
		inner join shop_OrderSums on oreOrder = ordID
		inner join Managers on mngUID = ordAuthor
		inner join Devision on otdID = ordDevision
		inner join Warehouse on whID = otdWarehouse
        {0}
	    order by ordDate", mdlSQL.GetFilter(c_filter)), False, Nothing)
        Dim maxsum As Double = 0.0
        grdOrders.BeginInit()
        grdOrders.DataRows.Clear()
        Try
        While rd.Read
            Dim row As Xceed.Grid.DataRow = grdOrders.DataRows.AddNew
            row.Tag = rd("ordID")
            row.Cells("itmID").Value = CInt(rd("ordID"))
            row.Cells("itmDate").Value = CDate(rd("ordDate"))
            row.Cells("itmSum").Value = CDbl(rd("oreSumm"))
            row.Cells("itmComment").Value = CStr(rd("ordComment"))
            row.Cells("itmAuthor").Value = CStr(rd("mngName"))
            row.Cells("itmWH").Value = CStr(rd("whName"))
            ' Ticks are rebuilt from the database on every load, so a filter change discards ticks
            ' the user has not applied.
            If Not IsDBNull(rd("ordIncluded")) AndAlso CInt(rd("ordIncluded")) = c_order.ID Then

                row.Cells("itmCheck").Value = True
            Else
                ' Label5 sums only orders not included anywhere. For example, free orders of 100
                ' and 50 plus one of 30 already included here show 150.00.
                If IsDBNull(rd("ordIncluded")) Then maxsum += rd("oreSumm")
                row.Cells("itmCheck").Value = False
            End If
            row.EndEdit()
        End While
        Finally
            rd.Close()
        End Try
        Me.Label5.Text = FormatNumber(maxsum, 2)
        grdOrders.EndInit()
    End Sub

    Private Sub RefreshApplyState()
        ' Both sums are rounded to cents first, so float noise cannot flip the comparison. For
        ' example, a total of 100.00 and ticked orders of 120.50 give a difference of -20.50,
        ' shown in orange-red.
        Dim sum As Double = Math.Round(c_order.GetSumm, 2, MidpointRounding.AwayFromZero)
        Dim selectedsum As Double = Math.Round(GetSelectedSum(), 2, MidpointRounding.AwayFromZero)
        lblTotal.Text = FormatNumber(sum, 2)
        lblSelected.Text = FormatNumber(selectedsum, 2)
        lblDiff.Text = FormatNumber(sum - selectedsum, 2)

        If sum < selectedsum Then
            btnApply.Enabled = False
            lblDiff.ForeColor = Color.OrangeRed
            ' A selection larger than the total can still be applied to an unlocked order. For a
            ' locked order the button stays disabled.
            If Not c_order.Locked Then btnApply.Enabled = True
        Else
            btnApply.Enabled = True
            lblDiff.ForeColor = Color.Black
        End If
    End Sub

    Private Sub Switch(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate1Column16.Click
        ' The sender is late-bound to the clicked check cell, whose boolean value is inverted.
        sender.Value = Not sender.Value
        RefreshApplyState()
    End Sub

    Private Function GetSelectedSum() As Double
        Dim sum As Double = 0.0
        For Each row As Xceed.Grid.DataRow In grdOrders.DataRows
            If row.Cells("itmCheck").Value = True Then
                sum += row.Cells("itmSum").Value
            End If
        Next
        Return sum
    End Function

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Dim ids As String = ""
        Dim includedsum As Double = 0.0
        Dim shown As String = "-1"
        For Each row As Xceed.Grid.DataRow In grdOrders.DataRows
            ' Every listed row's ID is collected, ticked or not, and the leading "-1" keeps the
            ' list non-empty. The unlink statement uses this list while a filter is set.
            shown &= "," & CStr(row.Cells("itmID").Value)
            If row.Cells("itmCheck").Value = True Then
                ids = ids & (If(ids = "", "", ",") & row.Cells("itmID").Value)
                includedsum += row.Cells("itmSum").Value
            End If
        Next

        ' With nothing ticked the list becomes "-1", so the "in (...)" clause stays valid SQL and
        ' matches no order. The unlink statement below still runs, so applying an empty selection
        ' releases every order included here, or every listed one while the filter row is set.
        If ids = "" Then ids = "-1"

        If Order.HaveOfficialDocuments(ids) Then
            UI.Error("Нельзя вкладывать реализации по которым выданы официальные документы. Удалите документы или исключите реализацию из списка", Nothing)
            Exit Sub
        End If

        Dim marked = Order.HaveMarkedItems(ids)
        ' The marked-goods block applies unless the right ord_allow_include_mark_goods reads
        ' exactly "False"; any other value skips it.
        If marked <> "" And Rights.GetRight("ord_allow_include_mark_goods") = "False" Then
            UI.Error("Нельзя вкладывать реализации c маркированным товаром " + marked, Nothing)
            Exit Sub
        End If

        Dim sqls As New StringCollection()
        Dim expr = ""
        ' Orders included into a locked target are themselves given lock level 1 by the re-attach
        ' statement.
        If c_order.Locked Then expr = ", [ordLockLevel] = 1 "

        'commit items
        Dim ia As New Order.IncludeArgs
        With ia
            .destination = c_order
            .cont = New Contract(c_order.Contract, Nothing)
            .sqls = sqls
        End With
        ' The collection is handed to IncludeArgs before the two updates are appended, so anything
        ' IncludeToBatch adds runs first. One rejected order aborts the whole apply before any SQL
        ' runs.
        For Each row As Xceed.Grid.DataRow In grdOrders.DataRows
            If row.Cells("itmCheck").Value = True Then
                ia.order = New Order(CInt(row.Tag), Nothing)
                ia.order.IncludeToBatch(ia)
                If Not ia.allow Then
                    frmCompleteErrors.ShowErrors(ia.errors)
                    Exit Sub
                End If
            End If
        Next

        ' This must run before the next statement. It detaches the orders currently included into
        ' this one (only the listed ones while the filter row is set) and resets their lock level,
        ' and then the ticked set is re-attached. Both run in one ExecuteCollection call.
        sqls.Add("update [dbo].[Orders] set [ordIncluded] = NULL, [ordLockLevel] = 0 where ordIncluded=" + CStr(c_order.ID) + If(c_filter(1) = "", "", " and ordID in (" & shown & ")"))
        sqls.Add("update [dbo].[Orders] set [ordIncluded] = " & c_order.ID & expr & " where ordID in (" & ids & ")")

        If Session.ExecuteCollection(sqls, False) Then
            ' The included sum is saved only after the statements succeed. Orders hidden by the
            ' filter row stay included, so the sum is then read back over all included orders.
            If c_filter(1) <> "" Then includedsum = CDbl(Session.QueryValue("select isnull(sum(oreSumm), 0) from shop_OrderSums inner join Orders on ordID = oreOrder where ordIncluded = @p0", c_order.ID))
            c_order.IncludedSumm = includedsum
            c_order.Save(Nothing)

            If Not c_order.Locked Then
                If UI.QuestionImportant("Очистить реализацию перед вложением?", Nothing) Then
                    c_order.BeginBatch()
                    ' Items are copied to a separate list first because RemoveItem changes
                    ' c_order.Items, which must not change while it is being enumerated.
                    Dim toRemove As New List(Of OrderEntry)
                    For Each item As OrderEntry In c_order.Items
                        toRemove.Add(item)
                    Next
                    For Each item As OrderEntry In toRemove
                        If c_order.CanRemoveItem(item) Then
                            c_order.RemoveItem(item)
                        Else
                            UI.Error("Не возможно удалить из заказа позицию: " & item.Code, Nothing)
                            c_order.EndBatch()
                            ' The inclusion is already committed at this point, so the dialog
                            ' still reports OK even though clearing stopped partway.
                            Me.DialogResult = Windows.Forms.DialogResult.OK
                            Me.Close()
                            Exit Sub
                        End If
                    Next
                    c_order.EndBatch()
                End If

                If UI.QuestionImportant("Вставить содержимое реализаций в текущую?", Nothing) Then
                    ' One GoodData instance is shared by every copied line.
                    Dim gd As New GoodData(500017)
                    c_order.BeginBatch()
                    For Each row As Xceed.Grid.DataRow In grdOrders.DataRows
                        If row.Cells("itmCheck").Value = True Then
                            Dim neword As New Order(CInt(row.Tag), Nothing)
                            neword.FillItems()
                            neword.FillDiscounts()
                            For Each oe As OrderEntry In neword.Items
                                Dim noe As OrderEntry = oe.Copy()
                                With noe
                                    ' The original code is read before it is overwritten. For
                                    ' example, "Widget" with code 1234 becomes "Widget (1234)"
                                    ' under code 500017.
                                    .Name &= " (" & noe.Code & ")"
                                    .Code = 500017 'Артикул товара "Погашение разницы"
                                    .GoodData = gd
                                    ' Each copy keeps the price actually paid in the source order
                                    ' as its discounted price.
                                    .DiscountedPrice = oe.PayPrice
                                End With
                                ' Copies the target refuses are skipped silently.
                                If c_order.CanAddItem(noe) Then
                                    noe.Order = c_order.ID
                                    c_order.AddItem(noe)
                                End If
                            Next
                        End If
                    Next
                    c_order.EndBatch()
                End If
            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            UI.Error("Не удалось вложить реализации: " & Session.LastException.Message, Nothing)
        End If
    End Sub

    Private WithEvents c_row As FilterRow
    Private Sub frmReincludeOrders_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Adds a summary row over itmSum for the selected rows.
        services.ExceedEx.SelectedSummaryRow.AddRow(grdOrders, "itmSum")

        c_row = New FilterRow(Me.grdOrders)
        With c_row
            ' Each entry maps a grid column to the SQL column used in the clause stored in
            ' c_filter(1).
            .AddDirectInteger("itmID", "ordID")
            .AddRangeDate("itmDate", "ordDate")
            Dim sumfield As FilterRow.DoubleRangeField = .AddRangeDouble("itmSum", "oreSumm")
            With sumfield
                ' The sum range filter is bounded to plus or minus ten million.
                .Min = -10000000
                .Max = 10000000
            End With
            .AddTextField("itmComment", "ordComment")
            .AddTextField("itmAuthor", "mngName")
            .AddTextField("itmWH", "whName")
            .AddBoolean("itmCheck", "ordIncluded")
        End With
    End Sub

    Private Sub lnkCheckAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCheckAll.LinkClicked
        For Each row As Xceed.Grid.DataRow In grdOrders.DataRows
            ' With more than one row selected, only the selected rows are ticked. With one or no
            ' row selected, every row is ticked.
            If grdOrders.SelectedRows.Count > 1 Then
                If row.IsSelected Then row.Cells("itmCheck").Value = True
            Else
                row.Cells("itmCheck").Value = True
            End If
        Next
        RefreshApplyState()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        For Each row As Xceed.Grid.DataRow In grdOrders.DataRows
            If grdOrders.SelectedRows.Count > 1 Then
                ' The same selection rule applies when unticking.
                If row.IsSelected Then row.Cells("itmCheck").Value = False
            Else
                row.Cells("itmCheck").Value = False
            End If
        Next
        RefreshApplyState()
    End Sub

    Private Sub c_row_FilterUpdated(ByVal sender As FilterRow) Handles c_row.FilterUpdated
        ' The new clause goes into slot 1 and the grid is reloaded. Unsaved ticks are lost because
        ' LoadItems rebuilds them from ordIncluded.
        c_filter(1) = sender.GetCurrentFilter()
        LoadItems()
        RefreshApplyState()
    End Sub
End Class
