''' <summary>
''' Shows a grid of additional goods suggested for the items of an order, filled from an XML web
''' service on a background thread. FindFor stores the search parameters and arms a timer. Its Tick
''' clears the grid, opens it with BeginInit and, for order types 0 and 1, starts the worker, which
''' raises private events for each parsed item and once at the end. The handlers for those events
''' switch to the UI thread with Invoke, add one row per article and brand, then close the grid with
''' EndInit and raise EndFind. Row clicks record usage statistics and raise public events, and the
''' shared methods file removal or manual-add proposals for a pair of goods.
''' </summary>
Public Class ctrlAdditionalGoods
    Public Event NeedHide()
    Public Event SelectAdditional(ai As AddInfo)
    Public Event InsertAdditional(ai As AddInfo)
    Private Event EndFindMethod(fp As FindParams)
    Public Event EndFind(fp As FindParams)
    ''' <summary>
    ''' Number of distinct rows added in the current search. Tick resets it and OnFinedGood raises
    ''' it; a nonzero value at the end records a statistic.
    ''' </summary>
    Public Property Count As Integer = 0
    Private Event FindedGood(ai As AddInfo)
    ''' <summary>
    ''' Set by the worker thread and read on the UI thread in OnEndFindMethod to decide whether the
    ''' search has finished.
    ''' </summary>
    Private c_worker_in_sql_ended As Boolean = False
    Private c_worker_in_sql As Threading.Thread
    Private c_worker_in_abcp_ended As Boolean = False
    Private c_worker_in_abcp As Threading.Thread
    ''' <summary>
    ''' Parameters of the last accepted search; FindFor compares new requests against it.
    ''' </summary>
    Private cur_fp As New FindParams
    Private WithEvents c_timer As New Timer
    ''' <summary>
    ''' Makes init attach the private handlers once; attaching them again would process every found
    ''' item and end event once per extra handler.
    ''' </summary>
    Private is_inited As Boolean = False
    ''' <summary>
    ''' Keyed by "art_brand", so art "A1" and brand "B" give "A1_B"; a later result with the same
    ''' key is skipped.
    ''' </summary>
    Private items As New Dictionary(Of String, AddInfo)
    Private img_car As Image = My.Resources.car
    ''' <summary>
    ''' Written on MouseDown and read by Click, DoubleClick and MouseUp, so a right click opens the
    ''' menu instead of selecting or inserting.
    ''' </summary>
    Private _rightBotton As Boolean = False

    Private Sub init()
        If is_inited Then Return
        is_inited = True
        AddHandler FindedGood, AddressOf Me.OnFinedGood
        AddHandler EndFindMethod, AddressOf Me.OnEndFindMethod
    End Sub

    ''' <summary>
    ''' A live worker is aborted and joined before the grid is touched. EndInit is called only in
    ''' that case, because only then has Tick already called BeginInit with no EndInit after it.
    ''' </summary>
    Private Sub CancelCurrentFind()
        Dim was_canceled = False
        Dim worker_canceled = False
        If Not (c_worker_in_sql Is Nothing) Then
            c_worker_in_sql.Abort()
            c_worker_in_sql.Join()
            c_worker_in_sql = Nothing
            was_canceled = True
            worker_canceled = True
        End If
        ' An enabled timer means Tick has not run yet, so there is no open BeginInit to close and
        ' a refresh is enough.
        If c_timer.Enabled Then
            c_timer.Enabled = False
            was_canceled = True
        End If
        If was_canceled Then
            If worker_canceled Then grdAdditionalGoods.EndInit()
            grdAdditionalGoods.Refresh()
        End If
    End Sub

    Public Sub FindFor(fp As FindParams)
        ' Skips a request for the same order with the same item count; order 5 with 3 items asked
        ' twice starts one search, while adding a fourth item starts a new one.
        If cur_fp.for_order = fp.for_order And cur_fp.items.Count = fp.items.Count Then Return
        init()
        CancelCurrentFind()
        cur_fp = fp
        ' timeOut works as a delay. Each call cancels the pending timer and arms it again, so
        ' rapid calls lead to one search for the last parameters.
        c_timer.Interval = fp.timeOut
        c_timer.Enabled = True
    End Sub

    Private Sub c_timer_Tick(sender As Object, e As EventArgs) Handles c_timer.Tick
        ' The timer fires once per FindFor.
        c_timer.Enabled = False
        Try
            grdAdditionalGoods.BeginInit()
            grdAdditionalGoods.DataRows.Clear()
            items.Clear()
            Count = 0
            ' Only order types 0 and 1 are searched; any other type leaves the grid empty and
            ' closes the init at once.
            If {0, 1}.Contains(cur_fp.order_type) Then
                c_worker_in_sql = New Threading.Thread(AddressOf Me.DoFindInSQL)
                c_worker_in_sql.Start(cur_fp)
            Else
                grdAdditionalGoods.EndInit()
                grdAdditionalGoods.Refresh()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Delegate Sub EndFindCallback(fp As FindParams)

    Private Delegate Sub EndFindMethodCallback(fp As FindParams)
    Private Sub OnEndFindMethod(fp As FindParams)
        ' Both private events are raised on the worker thread. Invoke reruns this method on the UI
        ' thread and blocks the worker until it returns.
        If Me.InvokeRequired Then
            Dim d = New EndFindMethodCallback(AddressOf OnEndFindMethod)
            Me.Invoke(d, New Object() {fp})
        Else
            ' Dropping the thread reference stops a later CancelCurrentFind from aborting a
            ' finished worker and calling EndInit a second time.
            If c_worker_in_sql_ended Then
                c_worker_in_sql = Nothing
            End If
            If c_worker_in_sql_ended Then
                Try
                    grdAdditionalGoods.EndInit()
                    grdAdditionalGoods.Refresh()
                    If Count > 0 Then
                        ' Statistic type 0 is counted once per finished search that showed at
                        ' least one row.
                        StatisticsRegistration(0, 1, fp.for_order)
                    End If
                    RaiseEvent EndFind(fp)
                Catch ex As Exception

                End Try
            End If
        End If
    End Sub

    Private Delegate Sub FindedGoodCallback(ai As AddInfo)
    Private Sub OnFinedGood(ai As AddInfo)
        If Me.InvokeRequired Then
            Dim d = New FindedGoodCallback(AddressOf OnFinedGood)
            Me.Invoke(d, New Object() {ai})
        Else
            Try
                Dim key = $"{ai.art}_{ai.brand}"
                ' Dedup happens here rather than in the worker, so items is only touched on the UI
                ' thread.
                If Not items.ContainsKey(key) Then
                    items.Add(key, ai)
                    Dim r = grdAdditionalGoods.DataRows.AddNew()
                    r.Tag = ai
                    DrawRow(r)
                    Count += 1
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub DrawRow(r As Xceed.Grid.DataRow)
        'рисует строку сетки
        Try
            Dim ai As AddInfo = r.Tag
            With r
                .Cells.Item("itmName").CellViewerManager = New AdditionalEditorWrapper
                .Cells.Item("itmName").Value = ai.name
                ' Rows whose source is "manual" get a khaki background.
                If ai.from = "manual" Then
                    .BackColor = Color.Khaki
                End If
                ' Shows the car icon when the shop has none but some exist in total; shop_count 0
                ' and total_count 4 shows it, but shop_count 2 does not.
                If ai.shop_count <= 0 And ai.total_count > 0 Then
                    .Cells.Item("itmIcon").Value = img_car
                End If
                .EndEdit()
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RedrawRows()
        Try
            For Each r As Xceed.Grid.DataRow In grdAdditionalGoods.DataRows
                DrawRow(r)
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DoFindInSQL(params As Object)
        Dim fp = DirectCast(params, FindParams)
        ' Cleared at start so OnEndFindMethod does not treat this search as finished early.
        c_worker_in_sql_ended = False
        Try
            Dim ids = ""
            ' Joins the good ids with commas, for example 12 and 34 give "12,34".
            For Each fi As FindItem In fp.items
                If ids = "" Then
                    ids = fi.good_id
                Else
                    ids += "," & fi.good_id
                End If
            Next
            ' With no items, the service is not called, and the search ends at once on this
            ' path.
            If ids = "" Then
                c_worker_in_sql_ended = True
                RaiseEvent EndFindMethod(fp)
                Return
            End If
            ' Waits up to 60000 ms. The request asks for at most 15 suggestions for the current
            ' warehouse.
            Dim client As soldaro.pos.WebClientEx = New soldaro.pos.WebClientEx With {.Timeout = 60000}
            Dim xml_data = client.DownloadString($"http://corp.example/services/pos/get_additional_pos.php?ids={ids}&count=15&wh_id={DevisionServices.CurrentDevision.Warehouse}")
            client = Nothing
            Dim xml_doc = New System.Xml.XmlDocument
            xml_doc.LoadXml(xml_data)
            xml_data = Nothing
            ' A nonzero error code adds no rows, but the end event below is still raised.
            If Not xml_doc.Item("data").Item("error").InnerText = "0" Then
            Else
                ' A parse failure in CInt or CDbl leaves the loop through the Catch, dropping the
                ' remaining items, while rows already raised stay in the grid.
                For Each node As Xml.XmlElement In xml_doc.Item("data").Item("items")
                    Dim ai As New AddInfo
                    With ai
                        .art = node.Item("art").InnerText
                        .brand = node.Item("brand").InnerText
                        .code = CInt(node.Item("code").InnerText)
                        .from = node.Item("from").InnerText
                        .name = node.Item("name").InnerText
                        .sort = CInt(node.Item("sort").InnerText)
                        .for_code = CInt(node.Item("for_code").InnerText)
                        .for_name = node.Item("for_name").InnerText
                        ' The order and type come from the search parameters, not from the
                        ' response.
                        .for_order = fp.for_order
                        .order_type = fp.order_type
                        .shop_count = CDbl(node.Item("shop_count").InnerText)
                        .total_count = CDbl(node.Item("total_count").InnerText)
                    End With
                    RaiseEvent FindedGood(ai)
                Next
            End If
            xml_doc = Nothing

        Catch ex As Exception

        End Try
        ' Reached after both success and a caught exception, so the grid init is always closed on
        ' these paths.
        c_worker_in_sql_ended = True
        RaiseEvent EndFindMethod(fp)
    End Sub

    ''' <summary>
    ''' Adds Value to the counter row for this type and order, inserting it with the current
    ''' division if missing. The types used are 0 for a shown search, 1 for a click and 2 for a
    ''' double click.
    ''' </summary>
    Sub StatisticsRegistration(type As Integer, Value As Decimal, ordId As Integer)
        Dim sql = $"
        declare @t int = {type}
        declare @ord int = {ordId}
        declare @val int = {Value}
        declare @dev int = {DevisionServices.CurrentDevision.ID}

        if 0<(select count (*) from [GoodsAdditionalStatistic] where [dastType]=@t and [dastOrder]=@ord) begin
	        update [GoodsAdditionalStatistic]
	        set [dastCount]=[dastCount]+@val
	        where [dastType]=@t and [dastOrder]=@ord
        end
        else
        begin
	        insert into  [GoodsAdditionalStatistic] ([dastCount], [dastType], [dastOrder], [dastDevision])
	        values (@val, @t, @ord, @dev)
        end"
        Session.Execute(sql, False, Nothing)
    End Sub

    Private Sub DoFindInABCP(params As Object)

    End Sub

    ''' <summary>
    ''' A left click on a name selects the suggestion.
    ''' </summary>
    Private Sub itmName_Click(sender As Object, e As EventArgs) Handles itmName.Click
        Try
            If Not _rightBotton Then
                ' sender is the clicked cell; ParentRow is resolved by late binding.
                Dim r As Xceed.Grid.DataRow = sender.ParentRow
                Dim ai As AddInfo = r.Tag
                If Not (ai Is Nothing) Then
                    StatisticsRegistration(1, 1, ai.for_order)
                    RaiseEvent SelectAdditional(ai)
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub btnHide_Click(sender As Object, e As EventArgs) Handles btnHide.Click
        RaiseEvent NeedHide()
    End Sub

    ''' <summary>
    ''' Проверяет, есть ли товар с заданным ID в дополнительной сетке.
    ''' Проверяется только код предлагаемого товара (ai.code), НЕ код товара-основания (ai.for_code).
    ''' </summary>
    ''' <param name="code">Код товара для проверки</param>
    ''' <returns>True если товар с таким кодом уже есть в дополнительной сетке, False в противном случае</returns>
    Friend Function haveInAdditional(code As Integer) As Boolean
        Dim r = False
        Try
            ' Linear scan over every found item; the key art_brand cannot be used to look up a
            ' code.
            For Each kv In items
                Dim ai = kv.Value
                If ai.code = code Then
                    r = True
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
        Return r
    End Function


    ''' <summary>
    ''' A left double click asks the owner to insert the suggestion.
    ''' </summary>
    Private Sub itmName_DoubleClick(sender As Object, e As EventArgs) Handles itmName.DoubleClick
        Try
            If Not _rightBotton Then
                Dim r As Xceed.Grid.DataRow = sender.ParentRow
                Dim ai As AddInfo = r.Tag
                If Not (ai Is Nothing) Then
                    StatisticsRegistration(2, 1, ai.for_order)
                    RaiseEvent InsertAdditional(ai)
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub


    Private Sub itmName_MouseUp(sender As Object, e As MouseEventArgs) Handles itmName.MouseUp
        ' Удаляем из дополнительных
        Try
            If _rightBotton Then
                ' Places the menu at the cell's left edge, one row height below its top. With the
                ' cursor at (500,300), e at (40,10) and a row height of 20, the menu opens at
                ' (460,310).
                Dim rpos As Point = Cursor.Position
                rpos.X = rpos.X - e.X
                rpos.Y = rpos.Y - (e.Y - sender.ParentRow.Height)
                Dim r As Xceed.Grid.DataRow = sender.ParentRow
                Dim ai As AddInfo = r.Tag
                If Not (ai Is Nothing) Then
                    Me.mnuRemove.Text = $"Удалить для {ai.for_name}?"
                    With Me.contMenu
                        ' The menu's Tag carries the row's item to mnuRemove_Click.
                        .Tag = ai
                        .Show(rpos)
                    End With
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnuRemove_Click(sender As Object, e As EventArgs) Handles mnuRemove.Click
        Dim ai As AddInfo = contMenu.Tag
        ' The removal is proposed for this suggested good paired with the good it was offered for.
        RemoveAdditional(ai.code, ai.for_code)
    End Sub

    Private Sub itmName_MouseDown(sender As Object, e As MouseEventArgs) Handles itmName.MouseDown
        ' Any button other than the right one clears the flag.
        _rightBotton = (e.Button = Windows.Forms.MouseButtons.Right)
    End Sub

    ''' <summary>
    ''' Inserts a removal proposal for the pair with the current warehouse only if none exists yet;
    ''' otherwise it alerts the user that the proposal already exists or is under moderation.
    ''' </summary>
    Public Shared Sub RemoveAdditional(remove_id As Integer, for_id As Integer)
        Dim cnt = CInt(Session.ExecuteScalar($"select count(*) cnt from GoodsAdditionalRemoved where garRemovedID = {remove_id} and garForID = {for_id}", False, Nothing))
        If cnt = 0 Then
            Dim c As New soldaro.services.SQL.classSQLCollection
            c.Add("garRemovedID", remove_id, False)
            c.Add("garForID", for_id, False)
            c.Add("garWarehouse", DevisionServices.CurrentDevision.Warehouse, False)
            Dim sql = "INSERT INTO [GoodsAdditionalRemoved]" & c.InsertData
            Session.Execute(sql, False, Nothing)
        Else
            lordetra.ui.UI.Alert("Предложение на удаление добавлено ранее или находится на модерации! ", Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same check-then-insert as RemoveAdditional, but it records a manual suggestion of good_id
    ''' for for_id.
    ''' </summary>
    Public Shared Sub AddAdditional(good_id As Integer, for_id As Integer)
        Dim cnt = CInt(Session.ExecuteScalar($"select count(*) cnt from GoodsAdditionalManual where gamGoodID = {good_id} and gamForID = {for_id}", False, Nothing))
        If cnt = 0 Then
            Dim c As New soldaro.services.SQL.classSQLCollection
            c.Add("gamGoodID", good_id, False)
            c.Add("gamForID", for_id, False)
            c.Add("gamWarehouse", DevisionServices.CurrentDevision.Warehouse, False)
            Dim sql = "INSERT INTO [GoodsAdditionalManual]" & c.InsertData
            Session.Execute(sql, False, Nothing)
        Else
            lordetra.ui.UI.Alert("Предложение добавлено ранее или находится на модерации! ", Nothing)
        End If
    End Sub

End Class
