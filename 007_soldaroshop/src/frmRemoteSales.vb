' Lists remote-sale queue entries for the current division and moves selected ones through status
' 0, 1 and 2 in the database. A shared filter array holds four clause slots: destination, status,
' date range and the grid's filter-row text. Each reload builds its query from that array. Radio
' buttons, calendars, the filter row and the refresh button all re-run LoadItems. A c_loading flag
' suppresses these reloads until Load has finished its own first load.
Imports soldaro.pos
Imports soldaro.services
Imports lordetra.ui

Partial Public Class frmRemoteSales
    Inherits Form
    ''' <summary>
    ''' Stays True until the Load handler finishes, so the events that fire while controls and the
    ''' filter row are set up do not trigger extra reloads.
    ''' </summary>
    Private c_loading As Boolean = True
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Public Property Order As Integer = 0

    ''' <summary>
    ''' Rebuilds only slots 1 and 2 of c_filter from the checked radio button and shows the action
    ''' buttons that fit that status; slot 2 is blanked first so a date range only applies in the
    ''' status-2 view.
    ''' </summary>
    Private Sub SetFilter()
        calBegin.Enabled = False
        calEnd.Enabled = False
        btnStatusReset.Visible = False
        btnStatusReset.Enabled = True
        btnCollected.Visible = False
        btnOuted.Visible = False
        c_filter(2) = ""
        If rbtWait.Checked Then
            c_filter(1) = "remStatus = 0"
            btnCollected.Visible = True
        ElseIf rbtReady.Checked Then
            c_filter(1) = "remStatus = 1"
            btnOuted.Visible = True
            btnStatusReset.Visible = True

        ElseIf rbtOuted.Checked Then
            c_filter(1) = "remStatus = 2"
            btnStatusReset.Visible = True
            ' The reset button stays visible but is enabled only when the right's value is exactly
            ' the string "True".
            btnStatusReset.Enabled = (pos.Rights.GetRight("remo_resetouted") = "True")
            calBegin.Enabled = True
            calEnd.Enabled = True
            ' The end bound carries " 23:59:59", so choosing the same day in both calendars still
            ' matches every row stamped during that day.
            c_filter(2) = "remStatusDate between '" & calBegin.Value.ToShortDateString & "' and '" & calEnd.Value.ToShortDateString & " 23:59:59'"
        End If
    End Sub

    ''' <summary>
    ''' Re-applies SetFilter on every call so the status and date slots match the current controls
    ''' before the query is built.
    ''' </summary>
    Private Sub LoadItems()
        SetFilter()
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Dim er As Xceed.Grid.DataRow
        ' The combined clauses from GetFilter are appended after the view name; ordering by remID
        ' keeps row order stable across reloads.
        Dim read = Session.ExecuteReader("select * from dbo.shop_OrderRemoteSalesQueue " & GetFilter(c_filter) & " order by remID", False, Nothing)
        Try
        While read.Read
            er = grdItems.DataRows.AddNew()
            ' The Tag keeps remID so the action buttons can build their ID lists without reading
            ' cells.
            er.Tag = read("remID")
            er.Cells("itmID").Value = CInt(read("remID"))
            er.Cells("itmDate").Value = CDate(read("ordCompleted"))
            er.Cells("itmOrder").Value = CInt(read("ordID"))
            er.Cells("itmClient").Value = CStr(read("clName"))
            er.Cells("itmSourceDevision").Value = CStr(read("srcWhName"))
            er.Cells("itmSrcDev").Value = CStr(read("srcDevName"))
            er.Cells("itmAuthor").Value = CStr(read("remAuthorName"))
            er.Cells("itmCode").Value = CInt(read("oreCode"))
            er.Cells("itmArt").Value = CStr(read("tvArt"))
            er.Cells("itmName").Value = CStr(read("tvName"))
            er.Cells("itmCount").Value = CDbl(read("remCount"))
            er.EndEdit()
        End While
        Finally
            ' Closing the reader and ending the grid's init happen even if a conversion throws
            ' partway through the rows.
            read.Close()
            grdItems.EndInit()
        End Try
    End Sub
    Private WithEvents c_filterrow As soldaro.exceed.FilterRow
    ''' <summary>
    ''' Slots: 0 destination, 1 status, 2 date range, 3 filter-row text.
    ''' </summary>
    Dim c_filter() As String = New String() {"", "", "", ""}
    Private Sub frmRemoteSales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim wh As New Warehouse(DevisionServices.CurrentDevision.Warehouse, Nothing)
        ' A warehouse with isolated ends filters by this division's ID, otherwise by the whole
        ' warehouse.
        If wh.IsolatedEnds Then
            c_filter(0) = "[destID] = " & CStr(DevisionServices.CurrentDevision.ID)
        Else
            c_filter(0) = "[destWh] = " & CStr(DevisionServices.CurrentDevision.Warehouse)
        End If
        c_filterrow = New exceed.FilterRow(grdItems)
        With c_filterrow
            .BatchBegin()
            .AddDirectInteger("itmID", "remID")
            .AddDirectInteger("itmOrder", "ordID")
            ' When the form was opened for a specific order, the order filter is pre-filled with
            ' it.
            If Me.Order > 0 Then .ChangeInteger("itmOrder", Order)
            .AddDirectInteger("itmCode", "oreCode")
            .AddTextField("itmClient", "clName")
            .AddTextField("itmSourceDevision", "srcWhName")
            .AddTextField("itmAuthor", "remAuthorName")
            .AddTextField("itmArt", "tvArt")
            .AddTextField("itmName", "tvName")
            .BatchEnd(True)
        End With


        LoadItems()
        c_loading = False
    End Sub

    Private Sub rbtWait_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtWait.CheckedChanged, rbtReady.CheckedChanged, rbtOuted.CheckedChanged
        If c_loading Then Return
        ' Each radio change fires for both the unchecked and checked button; only the newly
        ' checked one reloads.
        If sender.Checked = False Then Return
        LoadItems()
    End Sub

    Private Sub calBegin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles calBegin.ValueChanged, calEnd.ValueChanged
        If c_loading Then Return
        LoadItems()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub c_filterrow_FilterUpdated(ByVal sender As exceed.FilterRow) Handles c_filterrow.FilterUpdated
        ' The text is stored even while loading, so the first LoadItems in Load already includes
        ' it.
        c_filter(3) = c_filterrow.GetCurrentFilter()
        If c_loading Then Return
        LoadItems()
    End Sub

    ''' <summary>
    ''' Joins the Tags of selected data rows with commas, for example rows with remID 5 and 9 give
    ''' "5,9"; other selected row kinds are skipped.
    ''' </summary>
    Private Function GetSelectedIDs() As String
        Dim ret As String = ""
        For Each row In grdItems.SelectedRows
            If TypeOf row Is Xceed.Grid.DataRow Then ret &= If(ret = "", "", ",") & row.Tag
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Rows are gathered into a list first so none is removed while SelectedRows is being
    ''' enumerated.
    ''' </summary>
    Private Sub RemoveSelected()
        Dim l = New List(Of Xceed.Grid.DataRow)
        For Each row In grdItems.SelectedRows
            If TypeOf row Is Xceed.Grid.DataRow Then l.Add(row)
        Next
        For Each row In l
            row.Remove()
        Next
        l = Nothing
    End Sub

    Private Sub btnCollected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCollected.Click
        Dim ids = GetSelectedIDs()
        If ids = "" Then Return
        Dim sql = New Specialized.StringCollection
        ' The remStatus = 0 condition leaves rows already moved on untouched; on success the rows
        ' are dropped locally instead of reloading, since they no longer fit the status-0 view.
        sql.Add("update [dbo].[OrdersRemoteQueue] set [remStatus] = 1, [remStatusDate] = getdate(), [remStatusAuthor] = suser_sname() where [remID] in (" & ids & ") and [remStatus] = 0")

        If Not Session.ExecuteCollection(sql, False) Then
            UI.Error(Session.LastException, Nothing)
        Else
            RemoveSelected()
        End If

    End Sub

    Private Sub btnStatusReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStatusReset.Click
        Dim ids = GetSelectedIDs()
        If ids = "" Then Return
        If ids = "" Then Return
        Dim sql = New Specialized.StringCollection
        ' In the status-2 view a history row with mark 1 is written for each selected entry before
        ' the status goes back to 0.
        If rbtOuted.Checked Then
            sql.Add("insert into [dbo].[History] ([histLink], [histType], [histMark], [histDevision], [histDescription])
select ordGUID, 12, 1, " & CStr(DevisionServices.CurrentDevision.ID) & ", 'Возврат выданного [' + oreName + '] ' + cast(oreCode as varchar(8)) from [dbo].[OrdersRemoteQueue]
inner join OrderEntry on oreID = remLink
inner join Orders on ordID = oreOrder
where remID in (" & ids & ")")
        End If
        ' This update has no status condition, so it returns entries from either status 1 or 2 to
        ' 0.
        sql.Add("update [dbo].[OrdersRemoteQueue] set [remStatus] = 0, [remStatusDate] = getdate(), [remStatusAuthor] = suser_sname() where [remID] in (" & ids & ")")

        If Not Session.ExecuteCollection(sql, False) Then
            UI.Error(Session.LastException, Nothing)
        Else
            RemoveSelected()
        End If
    End Sub

    Private Sub btnOuted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOuted.Click
        Dim ids = GetSelectedIDs()
        If ids = "" Then Return
        Dim sql = New Specialized.StringCollection
        ' The history insert must run before the update, because it selects only rows still at
        ' status 1, which the update then moves to 2.
        sql.Add("insert into [dbo].[History] ([histLink], [histType], [histMark], [histDevision], [histDescription])
select ordGUID, 12, 0, " & CStr(DevisionServices.CurrentDevision.ID) & ", 'Выдача [' + oreName + '] ' + cast(oreCode as varchar(8)) from [dbo].[OrdersRemoteQueue]
inner join OrderEntry on oreID = remLink
inner join Orders on ordID = oreOrder
where remID in (" & ids & ") and remStatus = 1")
        sql.Add("update [dbo].[OrdersRemoteQueue] set [remStatus] = 2, [remStatusDate] = getdate(), [remStatusAuthor] = suser_sname() where [remID] in (" & ids & ") and [remStatus] = 1")
        If Not Session.ExecuteCollection(sql, False) Then
            UI.Error(Session.LastException, Nothing)
        Else
            ' Reloads instead of removing rows locally.
            LoadItems()
        End If
    End Sub


    ''' <summary>
    ''' Can be called from any thread; off the UI thread it re-enters itself through
    ''' PrimaryWindow.Invoke.
    ''' </summary>
    Public Shared Sub OpenByBarcode(ByVal bc As GlobalBarcode.BarcodeDataEventArgs)
        If PrimaryWindow.InvokeRequired Then
            Dim d As New OpenByBarcodeCall(AddressOf OpenByBarcode)
            PrimaryWindow.Invoke(d, New Object() {bc})
        Else
            ' The order number is the last colon-separated part of the barcode, for example
            ' "abc:123" gives 123.
            Dim orderID As Integer = bc.Barcode.Split(":").Last()
            ' An open window already showing that order is brought forward instead of opening a
            ' second one.
            For Each ch In PrimaryWindow.MdiChildren
                If TypeOf ch Is frmRemoteSales Then
                    If DirectCast(ch, frmRemoteSales).Order = orderID Then
                        ch.Activate()
                        Return
                    End If
                End If
            Next

            Dim nfrm = New frmRemoteSales With {.Order = orderID}
            With nfrm
                .Text = "Выдача по реализации №" & CStr(orderID)
                .MdiParent = PrimaryWindow
                .Show()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Matches OpenByBarcode's signature so it can be passed to Invoke.
    ''' </summary>
    Private Delegate Sub OpenByBarcodeCall(ByVal bc As GlobalBarcode.BarcodeDataEventArgs)

End Class
