' Implements a Good subclass that draws extra text in order-grid cells and turns completed orders
' and ware documents into stock-movement rows in WareIO. The constructor subscribes handlers to
' GlobalEvents. The "before" handlers block an operation by setting e.cancel and adding messages
' to e.exceptions. The "accept" handlers only append SQL text to e.sqls or e.sql and run none of
' it. Completion writes rows keyed by the order or document GUID and by entry GUIDs, and
' un-completion deletes by those same keys, so both sides must keep matching links. CreateReturn
' builds lines whose returngood and returncount extras the completion handlers later turn into
' WareIO rows.
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports Xceed.Grid
Imports soldaro.pos
Imports soldaro.services
Public Class SimpleGood
    Inherits Good
    ''' <summary>
    ''' ID doubles as the goods-type value that the handlers below compare with GoodData.Type and
    ''' put into the tvGoodType filter. Changing it changes which entries and WareIO rows they
    ''' touch.
    ''' </summary>
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 0
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Товар"
        End Get
    End Property

    Public Overrides Function AllowEditName(ByVal ore As OrderEntry) As Boolean
        Return False
    End Function

    Public Overrides Sub RefreshLinked(ByVal this As OrderEntry, ByVal changed As OrderEntry)
    End Sub
    Public Overrides ReadOnly Property UseContractDiscounts() As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides ReadOnly Property NameEditMode As NameEditModes
        Get
            Return NameEditModes.internal
        End Get
    End Property

    Public Overrides Sub RefreshByRemoved(ByVal this As OrderEntry, ByVal removed As OrderEntry)
    End Sub
    Public Overrides ReadOnly Property ShowArticul As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides ReadOnly Property AllowUsePriceName As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides ReadOnly Property ShowCode As Boolean
        Get
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Adds a text line's height in the small font, plus 2 pixels, to the base height. This
    ''' reserves the strip at the bottom of the cell where Render draws the articul and the division
    ''' label.
    ''' </summary>
    Public Overrides Function GetRenderHeight(ByVal ew As Integer, ByVal g As Graphics, ByVal oe As OrderEntry, ByVal deffont As Font) As Integer
        ' The base height comes first; the extra line is added on top of it rather than replacing
        ' it.
        Dim h = MyBase.GetRenderHeight(ew, g, oe, deffont)
        Return CInt(h + Math.Round(g.MeasureString(oe.Code, c_codefont).Height, 0) + 2)
    End Function

    Private Overloads Function GetDevision(ByVal devid As String) As Devision
        Return Devisions(devid)
    End Function

    ''' <summary>
    ''' Loads the warehouse dictionary on first use and keeps it in c_whs for this instance. Later
    ''' lookups reuse the cached set, so warehouses added afterwards are not seen.
    ''' </summary>
    Private Overloads Function GetWareouse(ByVal whid As String) As Warehouse
        If c_whs Is Nothing Then
            c_whs = Warehouse.GetWarehousesCollection()
        End If
        Return c_whs(whid)
    End Function

    Private c_codefont As New Font("Tahoma", 8)
    Private c_codefontbold As New Font("Tahoma", 8, FontStyle.Bold)
    ''' <summary>
    ''' Stays Nothing until GetWareouse first runs. It is filled once and never refreshed.
    ''' </summary>
    Private c_whs As Dictionary(Of Integer, Warehouse)
    ''' <summary>
    ''' Draws on top of the base rendering. The articul is right-aligned in the bottom strip, and a
    ''' label naming the entry's source division is drawn at the left. The label stays empty when
    ''' the entry's division equals the order's division.
    ''' </summary>
    Public Overrides Sub Render(ByVal c As Cell, ByVal g As Graphics, ByVal oe As OrderEntry)
        MyBase.Render(c, g, oe)
        Dim selected = False
        ' White text is used only when visual styles are off, the cell is not the current one and
        ' its row is selected. In every other case the articul is black and the label dim gray.
        If Not Application.RenderWithVisualStyles And Not c.IsCurrent And CType(c.ParentRow, Row).IsSelected Then
            selected = True
        End If
        Dim mydev = Devisions(oe.Parent.Devision)
        Dim exdev = GetDevision(oe.Devision)
        Dim exwh = GetWareouse(exdev.Warehouse)
        Dim namewh = ""
        Dim namecolor = False
        ' Entry division differs from the order division. If its warehouse also differs, the label
        ' is highlighted and reads "warehouse / division", or just the division name when the two
        ' names are equal. If the warehouse is the same, only the division name is shown,
        ' highlighted only when that warehouse has IsolatedEnds set.
        If oe.Devision <> mydev.ID Then
            If exwh.ID <> mydev.Warehouse Then
                namecolor = True
                If exwh.Name <> exdev.Name Then
                    namewh = exwh.Name & " / " & exdev.Name
                Else
                    namewh = exdev.Name
                End If
            Else
                namecolor = exwh.IsolatedEnds
                namewh = exdev.Name
            End If
        End If
        ' The width is measured with a leading space, so the right-aligned articul keeps a
        ' one-space gap plus 2 pixels from the right edge. The same height s places both strings
        ' at the bottom.
        Dim s = g.MeasureString(" " & oe.Art, c_codefont)
        g.DrawString(oe.Art, c_codefont, If(selected, Brushes.White, Brushes.Black), CType(c, VisualGridElement).Bounds.Width - s.Width - 2, CType(c, VisualGridElement).Bounds.Height - s.Height - 1)
        Dim namebrush = If(selected, Brushes.White, Brushes.DimGray)
        ' The highlight colour overrides the selected-row white, so a highlighted label stays
        ' orange-red and bold even in a selected row.
        If namecolor Then
            namebrush = Brushes.OrangeRed
        End If
        g.DrawString(namewh, If(namecolor, c_codefontbold, c_codefont), namebrush, 1, CType(c, VisualGridElement).Bounds.Height - s.Height - 2)

    End Sub
    ''' <summary>
    ''' Each construction adds another set of subscriptions. Instance handlers are bound to this
    ''' object, and the shared ones are added again as well, so every constructed instance makes
    ''' them run once more per event.
    ''' </summary>
    Public Sub New()
        Me.CreateOrdersHandlers()
        Me.CreateWaredocumentHandlers()
    End Sub

#Region "Handlers"
    Private Sub CreateOrdersHandlers()
        AddHandler GlobalEvents.OrderBeforeCompleted, AddressOf OrderBeforeCompleted
        AddHandler GlobalEvents.OrderCompleteAccept, AddressOf Me.OrderCompleteAccept
        AddHandler GlobalEvents.OrderBeforeUnComplete, AddressOf OrderBeforeUnComplete
        AddHandler GlobalEvents.OrderUnCompleteAccept, AddressOf OrderUnCompleteAccept
    End Sub
    ''' <summary>
    ''' Runs before an order is completed. It returns at once if an earlier handler already
    ''' cancelled, or if the main_goodstominus right is the string "True". Otherwise it asks
    ''' shop_GoodsCheckEndsByOrder for shortages and cancels for any row returned.
    ''' </summary>
    Private Shared Sub OrderBeforeCompleted(ByRef e As GlobalEvents.OrderEventArgs)
        If e.cancel Then
            Exit Sub
        End If
        If [pos].Rights.GetRight("main_goodstominus") = "True" Then Exit Sub
        Dim list = ""
        Dim dev = New Devision(e.ord.Devision)
        ' A Nothing reader is the only failure signal checked here. It cancels the operation with
        ' a generic message instead of letting completion go on unchecked.
        Dim r = Session.ExecuteReader("exec dbo.shop_GoodsCheckEndsByOrder " & e.ord.ID, False, Nothing)
        If r Is Nothing Then
            e.cancel = True
            e.exceptions.Add(New Exception("Не удалось проверить остатки на складе"))
        Else
            ' Each row is one shortage. Every row sets cancel and adds its own message, so the
            ' user sees every short line at once, not just the first.
            Do While r.Read
                e.cancel = True
                Dim s = ""
                ' The warehouse name is left out of the message when the row's warehouse is the
                ' order division's own warehouse; only the division name is shown.
                If dev.Warehouse = r("whID") Then
                    s = s & "На складе <b>" & r("otdName") & "</b>"
                Else
                    s = s & "На складе <b>" & r("whName") & " / " & r("otdName") & "</b>"
                End If
                s = s & String.Format(" не хватает <b>{0:n}</b> {1}. {2}", r("need"), r("edName"), r("tvName") & " (" & r("oreCode") & ")")
                ' Reserve and transit notes are added only when positive. Both are shown when both
                ' are positive, and otherwise at most one of them.
                If r("oreTransit") > 0 And r("oreReserved") > 0 Then
                    s = s & String.Format(", учитывая <b>резерв {0:n}</b> {1} и <b>тразит {2:n}</b> {1}", r("oreReserved"), r("edName"), r("oreTransit"))
                Else
                    If r("oreTransit") > 0 Then
                        s = s & String.Format(", учитывая <b>тразит {0:n}</b> {1}", r("oreTransit"), r("edName"))
                    Else
                        If r("oreReserved") > 0 Then
                            s = s & String.Format(", учитывая <b>резерв {0:n}</b> {1}", r("oreReserved"), r("edName"))
                        End If
                    End If
                End If
                e.exceptions.Add(New Exception(s))
            Loop
            r.Close()
        End If
    End Sub

    ''' <summary>
    ''' Blocks un-completion when any remote-queue row linked to this order's entries has remStatus
    ''' above 0. OrderUnCompleteAccept would otherwise delete those queue rows.
    ''' </summary>
    Private Shared Sub OrderBeforeUnComplete(ByRef e As GlobalEvents.OrderEventArgs)
        Dim c = CInt(Session.ExecuteScalar("select count(*) from [dbo].[OrdersRemoteQueue] where [remLink] in (select oreID from [dbo].[OrderEntry] where oreOrder = " & e.ord.ID & ") and [remStatus] > 0", False, Nothing))
        If c > 0 Then
            e.cancel = True
            e.exceptions.Add(New Exception(String.Format("По реализации <b>{0}</b> имеются удаленные продажи, выдача которых уже начата.", e.ord.ID)))
        End If
    End Sub

    ''' <summary>
    ''' Builds the SQL that records stock movement for a completed order. It first deletes this
    ''' order's existing WareIO rows for goods of this type, so completing again does not double
    ''' them. It then adds one row per qualifying entry with a nonzero count. Rows are batched into
    ''' multi-row inserts of at most 100 rows each.
    ''' </summary>
    Private Sub OrderCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        ' This delete is queued before any insert, so it runs ahead of the rows added below in the
        ' same list.
        e.sqls.Add("delete from dbo.WareIO where wioLink = '" & e.order.GUID.ToString & "' and [wioGood] in (select tvCode from Goods where tvGoodType = " & ID & ")")
        Dim sqlc = ""
        ' sqlt counts the rows in the insert statement being built in sqlc. With the check below,
        ' rows 1 to 100 share one statement and row 101 flushes it and starts a new one.
        Dim sqlt = 1
        Dim orderdev = Devisions(e.order.Devision)
        Dim orderwh As New Warehouse(orderdev.Warehouse, Nothing)
        For Each item As OrderEntry In e.order.Items
            ' Because And binds tighter than Or, this reads: own-type entries, or type-1000
            ' entries that carry a returngood extra.
            If item.GoodData.Type = ID Or item.GoodData.Type = 1000 And item.GetEx("returngood", "") <> "" Then
                If item.Count <> 0 Then
                    Dim sql As New SQL.classSQLCollection
                    With sql
                        .Add("wioLink", e.order.GUID, False)
                        .Add("wioDate", e.order.Date, False)
                        .Add("wioDirectLink", item.GUID, False)
                        If item.GoodData.Type = ID Then
                            .Add("wioGood", item.GoodData.Code, False)
                            ' The entry count is written negated, so selling 3 units gives
                            ' wioCount -3.
                            .Add("wioCount", -item.Count, False)
                            Dim remote = False
                            Dim itemdev = Devisions(item.Devision)
                            ' The entry is remote when its division's warehouse differs from the
                            ' order division's, or when the warehouse is shared but the divisions
                            ' differ and the order warehouse has IsolatedEnds set.
                            If itemdev.Warehouse <> orderdev.Warehouse Or itemdev.Warehouse = orderdev.Warehouse And itemdev.ID <> orderdev.ID And orderwh.IsolatedEnds Then remote = True
                            If remote Then
                                ' A remote entry gets a queue record with the entry's ID and
                                ' count. Its batched sale row is booked to the order division, not
                                ' to the entry's division.
                                Dim queue As New OrdersRemoteQueue(0, Nothing)
                                Dim wio As WareIO
                                With queue
                                    .Link = item.ID
                                    .Count = item.Count
                                End With
                                e.sqls.Add(queue.SaveSQL())
                                .Add("wioDevision", orderdev.ID, False)
                                ' One WareIO object yields two statements. The first, saved with
                                ' the entry division and -count, takes the goods out there. The
                                ' object is then changed to the order division and +count and
                                ' saved again, which brings them in. The sale row then takes them
                                ' out of the order division. The save must come before each
                                ' change, or the first statement would be lost.
                                wio = New WareIO(0, Nothing)
                                With wio
                                    .Devision = item.Devision
                                    .Good = item.Code
                                    .Count = -item.Count
                                    ' Both movement rows are linked to the entry GUID, not the
                                    ' order GUID. OrderUnCompleteAccept removes them by that GUID.
                                    .Link = item.GUID
                                    .Price = item.PayPrice
                                    .Date = e.order.Date
                                    .Comment = "Удаленная реализация №" & e.order.ID
                                    e.sqls.Add(.SaveSQL())
                                    .Devision = orderdev.ID
                                    .Count = item.Count
                                    e.sqls.Add(.SaveSQL())
                                End With
                            Else
                                .Add("wioDevision", item.Devision, False)
                            End If
                        ElseIf item.GoodData.Type = 1000 Then
                            ' Return lines take the good from the returngood extra and write the
                            ' negated returncount. The order form of CreateReturn stores
                            ' returncount positive, so returning 4 units yields wioCount -4.
                            .Add("wioGood", CInt(item.GetEx("returngood", "0")), False)
                            .Add("wioCount", -CDbl(item.GetEx("returncount", "0")), False)
                            .Add("wioDevision", item.Devision, False)
                        End If
                        .Add("wioPrice", item.Price, False)
                        .Add("wioActive", True, False)
                    End With
                    ' The first row, or a full batch, starts a new insert statement; any earlier
                    ' statement is flushed into e.sqls first. Otherwise the row's values are
                    ' appended to the current statement.
                    If sqlc = "" Or sqlt >= 100 Then
                        If sqlc <> "" Then
                            e.sqls.Add(sqlc)
                        End If
                        sqlt = 1
                        sqlc = "insert into WareIO " & sql.InsertData()
                    Else
                        sqlt += 1
                        sqlc = sqlc & ControlChars.NewLine & ", " & sql.InsertData(True)
                    End If
                End If
            End If
        Next
        ' Flushes the last partial batch. Without this, up to 100 trailing rows would never be
        ' written.
        If sqlc <> "" Then
            e.sqls.Add(sqlc)
        End If
    End Sub

    ''' <summary>
    ''' Undoes OrderCompleteAccept only when the order has a qualifying entry. It deletes WareIO
    ''' rows linked to those entries' GUIDs (the remote movement rows), then the rows linked to the
    ''' order GUID, then the order's remote-queue records.
    ''' </summary>
    Private Shared Sub OrderUnCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        Dim chk = False
        Dim i = ""
        For Each gor As OrderEntry In e.order.Items
            ' The method is Shared and cannot read ID, so Good.Types.Good here is the value ID
            ' returns.
            If gor.GoodData.Type = Good.Types.Good Or gor.GoodData.Type = 1000 And gor.GetEx("returngood", "") <> "" Then
                chk = True
                ' Builds a comma-separated list of quoted GUIDs for the IN clause. The flag above
                ' guarantees the list is not empty when it is used.
                i = i & If(i = "", "", ",") & "'" & gor.GUID.ToString & "'"
            End If
        Next
        If chk Then
            e.sqls.Add("delete from dbo.WareIO where wioLink in (" & i & ")")
            e.sqls.Add("delete from dbo.WareIO where wioLink = '" & e.order.GUID.ToString & "'")
            e.sqls.Add("delete from [dbo].[OrdersRemoteQueue] where [remLink] in (select oreID from [dbo].[OrderEntry] where oreOrder = " & e.order.ID & ")")
        End If
    End Sub

#Region "WareDocuments"
    Private Sub CreateWaredocumentHandlers()
        AddHandler GlobalEvents.WareDocumentBeforeComplete, AddressOf Me.WareDocumentBeforeComplete
        AddHandler GlobalEvents.WareDocumentCompleteAccept, AddressOf Me.WareDocumentCompleteAccept
        AddHandler GlobalEvents.WareDocumentBeforeUnComplete, AddressOf WareDocumentBeforeUnComplete
        AddHandler GlobalEvents.WareDocumentCompleteUnAccept, AddressOf Me.WareDocumentCompleteUnAccept
    End Sub

    ''' <summary>
    ''' Runs before a ware document is completed, but only when at least one item is of this type or
    ''' is a type-1000 item with a returngood extra. It first cancels if any document line's code is
    ''' missing from Goods, then asks shop_checkwaredocminus for shortages.
    ''' </summary>
    Private Sub WareDocumentBeforeComplete(ByRef e As GlobalEvents.WareDocumentEventArgs)
        Dim chk = False
        For Each i As WareDocumentsEntry In e.document.Items
            If i.GoodData.Type = ID Or i.GoodData.Type = 1000 And i.ExGet("returngood", "") <> "" Then
                chk = True
                Exit For
            End If
        Next
        If chk Then
            ' The missing-goods check covers every line of the document, not only the lines that
            ' triggered it. It returns early, so the shortage check does not run in that case.
            Dim notexistsgoodscount As Integer = Session.ExecuteScalar("select count(*) from [dbo].[WareDocumentsEntry] where wdeDocument = " & e.document.ID & " and wdeCode not in (select tvCode from Goods)", False, Nothing)
            If notexistsgoodscount > 0 Then
                e.cancel = True
                e.exceptions.Add(New Exception("Имеется " & notexistsgoodscount & " товаров, которых нет в номенклатуре. Дождитесь синхронизации и повторите попытку."))
                Exit Sub
            End If
            Dim hasminus = False
            ' e is ByRef, and Visual Basic does not let a lambda use a ByRef parameter. So the
            ' list is copied to a local for the callback, and cancel is set after the call through
            ' hasminus.
            Dim errors = e.exceptions
            Session.ExecuteReader("exec dbo.shop_checkwaredocminus " & e.document.ID,
                Sub(q As Session.ReaderArgs)
                    ' A failed query is treated like a shortage, so the document is not completed
                    ' without a stock check.
                    If q.IsOk Then
                        Do While q.Reader.Read
                            Dim s = ""
                            s = s & "На складе <b>" & q.Reader("whName") & " / " & q.Reader("otdName") & "</b>"
                            ' The shortage is rounded to 2 places before formatting, unlike the
                            ' order check. Every message names both the warehouse and the
                            ' division.
                            s = s & String.Format(" не хватает <b>{0:n}</b> {1}. {2}", Math.Round(q.Reader("need"), 2), q.Reader("edName"), q.Reader("tvName") & " (" & q.Reader("tvCode") & ")")
                            If q.Reader("oreTransit") > 0 And q.Reader("oreReserved") > 0 Then
                                s = s & String.Format(", учитывая <b>резерв {0:n}</b> {1} и <b>тразит {2:n}</b> {1}", q.Reader("oreReserved"), q.Reader("edName"), q.Reader("oreTransit"))
                            Else
                                If q.Reader("oreTransit") > 0 Then
                                    s = s & String.Format(", учитывая <b>тразит {0:n}</b> {1}", q.Reader("oreTransit"), q.Reader("edName"))
                                Else
                                    If q.Reader("oreReserved") > 0 Then
                                        s = s & String.Format(", учитывая <b>резерв {0:n}</b> {1}", q.Reader("oreReserved"), q.Reader("edName"))
                                    End If
                                End If
                            End If
                            hasminus = True
                            errors.Add(New Exception(s))
                        Loop
                    Else
                        hasminus = True
                        errors.Add(New Exception("Не удалось проверить остатки на складе"))
                    End If
                End Sub, 60)
            ' hasminus is read right after ExecuteReader returns. Cancellation therefore depends
            ' on the callback having run by then.
            If hasminus Then e.cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Records stock movement for a completed ware document, with counts taken as stored on the
    ''' lines and not negated. For Moving documents, rows are written only when the destination
    ''' division's warehouse equals the warehouse of the division on Items(1). Other document types
    ''' always qualify.
    ''' </summary>
    Private Sub WareDocumentCompleteAccept(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
        Dim sqlc = ""
        Dim sqlt = 1
        Dim linkintdev = CInt(e.document.GetEx("destination", "0"))
        Dim linkint As Devision = Nothing
        ' These start as different values, -1 and -2, so a Moving document whose destination or
        ' source division is unknown never counts as same-warehouse and writes nothing.
        Dim linkinwid = -1
        Dim linkoutwid = -2
        If linkintdev > 0 Then
            linkint = Devisions(linkintdev)
            linkoutwid = linkint.Warehouse
        End If
        Dim docoutdev = CType(e.document.Items(1), WareDocumentsEntry).Devision
        Dim docout As Devision = Nothing
        If docoutdev > 0 Then
            docout = Devisions(docoutdev)
            linkinwid = docout.Warehouse
        End If
        If (e.document.Type = WareDocument.Types.Moving And linkinwid = linkoutwid) Or e.document.Type <> WareDocument.Types.Moving Then
            For Each item As WareDocumentsEntry In e.document.Items
                If (item.GoodData.Type = ID Or item.GoodData.Type = 1000 And item.ExGet("returngood", "") <> "") Then
                    Dim good = item.Code
                    Dim count = item.Count
                    ' Return lines use the returngood code and the returncount extra. The
                    ' ware-document form of CreateReturn stores returncount already negative, for
                    ' example -5 for 5 units, so -5 is written as is.
                    If item.GoodData.Type = 1000 And item.ExGet("returngood", "") <> "" Then
                        good = CInt(item.ExGet("returngood", "0"))
                        count = CDbl(item.ExGet("returncount", "0"))
                    End If
                    Dim sql As New SQL.classSQLCollection
                    sql.Add("wioLink", e.document.GUID, False)
                    sql.Add("wioDirectLink", item.GUID, False)
                    sql.Add("wioDate", e.document.Date, False)
                    sql.Add("wioGood", good, False)
                    sql.Add("wioCount", count, False)
                    sql.Add("wioPrice", item.Price, False)
                    sql.Add("wioDevision", item.Devision, False)
                    sql.Add("wioActive", True, False)
                    ' Batches at most 100 rows per insert statement, the same way as the order
                    ' handler. A full batch is flushed before the next row starts a new one.
                    If sqlc = "" Or sqlt = 100 Then
                        If sqlc <> "" Then
                            e.sql.Add(sqlc)
                        End If
                        sqlt = 1
                        sqlc = "insert into WareIO " & sql.InsertData()
                    Else
                        sqlt += 1
                        sqlc = sqlc & ControlChars.NewLine & ", " & sql.InsertData(True)
                    End If
                    ' The good's tvNalog is set from the line when Nalog is positive and not 18
                    ' and GoodData.NalogOverride is -1. Otherwise it is cleared to null when
                    ' NalogOverride is not -1. The update uses item.Code even for return lines.
                    If item.Nalog > 0 And item.Nalog <> 18 Then
                        If item.GoodData.NalogOverride = -1 Then
                            e.sql.Add(String.Format("update [dbo].[Goods] set [tvNalog] = {0} where [tvCode] = {1}", CInt(item.Nalog), item.Code))
                        End If
                    Else
                        If item.GoodData.NalogOverride <> -1 Then
                            e.sql.Add(String.Format("update [dbo].[Goods] set [tvNalog] = null where [tvCode] = {0}", item.Code))
                        End If
                    End If
                End If
            Next
            If sqlc <> "" Then
                e.sql.Add(sqlc)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Registered, but it leaves e unchanged, so un-completing a ware document is never blocked
    ''' here.
    ''' </summary>
    Private Shared Sub WareDocumentBeforeUnComplete(ByRef e As GlobalEvents.WareDocumentEventArgs)
    End Sub

    ''' <summary>
    ''' Adds one delete of every WareIO row linked to the document GUID, as soon as the first
    ''' qualifying item is found. Exiting then keeps the statement from being added once per item.
    ''' </summary>
    Private Sub WareDocumentCompleteUnAccept(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
        For Each item As WareDocumentsEntry In e.document.Items
            If (item.GoodData.Type = ID Or item.GoodData.Type = 1000 And item.ExGet("returngood", "") <> "") Then
                e.sql.Add("delete from WareIO where wioLink = '" & e.document.GUID.ToString & "'")
                Exit Sub
            End If
        Next
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' Adds the lines for returning count units of wde to returdoc. If the source has an outdocid,
    ''' links from return_goodlinks decide how the quantity is spread over linked lines with code
    ''' 500022. With no outdocid or no links, one line for wde's own code is added. Line counts end
    ''' up negative. Errors are raised as exceptions; otherwise the result is always True.
    ''' </summary>
    Public Overrides Function CreateReturn(ByVal src As WareDocument, ByVal wde As WareDocumentsEntry, ByVal count As Double, ByVal returdoc As WareDocument) As Boolean
        Dim fr = CInt(src.GetEx("outdocid", "0"))
        If fr > 0 Then
            Dim r = Session.ExecuteReader("exec dbo.return_goodlinks " & fr & ", " & wde.Code, False, Nothing)
            If r Is Nothing Then
                Throw New Exception("Не удалось получить сопоставления для " & wde.Name)
            End If
            Const errmsg = "Не верное определение множественных сопоставлений для "
            Dim links = New List(Of ReturnLink)
            ' Each reader row becomes one ReturnLink. Column values are assigned directly, so a
            ' null column would fail on conversion here.
            Do While r.Read
                Dim rl As New ReturnLink
                With rl
                    .Mode = r("tvOrderLinksMode")
                    .ID = r("vegID")
                    .Art = r("vegArt")
                    .Code = r("vegCode")
                    .Name = r("vegName")
                    .CorrectCount = r("lnkCorrect")
                    .CorrectPrice = r("lnkPriceCorrect")
                    .DocEntry = r("doeID")
                    .DocCount = r("doeCount")
                    .DocPrice = r("doePrice")
                    .DocNalog = r("doeNalog")
                    .DocDeclaration = r("doeCustomDeclaration")
                    .DocCountry = r("doeCountry")
                    .DocCountryCode = r("doeCountryCode")
                End With
                links.Add(rl)
            Loop
            r.Close()
            If links.Count > 0 Then
                Dim once = False
                ' The first link's mode decides the spread for all links. Mode 0 with several rows
                ' is accepted only when every row has the same ID; otherwise it throws.
                Dim mode = links(0).Mode
                Dim codename = links(0).Code
                If mode = 0 And links.Count > 1 Then
                    Dim chid As Guid = links(0).ID
                    For Each i As ReturnLink In links
                        If chid <> i.ID Then
                            Throw New Exception(errmsg & codename)
                        End If
                    Next
                End If
                Select Case mode
                    Case 0, 2, 3
                        ' tcount is the quantity still to return, in wde's units. Each line gets
                        ' tcount × CorrectCount, capped at DocCount. For example, with count 10: a
                        ' link with CorrectCount 2 and DocCount 8 gives min(20, 8) = 8 and leaves
                        ' 10 − 8/2 = 6. A next link with CorrectCount 2 and DocCount 50 gives 12
                        ' and ends the loop.
                        Dim tcount = count
                        For Each i As ReturnLink In links
                            Dim e As New WareDocumentsEntry(0)
                            With e
                                .Document = returdoc.ID
                                .Code = 500022
                                .GoodData = New GoodData(.Code)
                                .Name = wde.Name & " [" & i.Code & "]"
                                .Ex = wde.Ex
                                .Devision = wde.Devision
                                .Count = Math.Round(tcount * i.CorrectCount, 2, MidpointRounding.AwayFromZero)
                                If .Count > i.DocCount Then
                                    .Count = i.DocCount
                                    tcount -= Math.Round(i.DocCount / i.CorrectCount, 2, MidpointRounding.AwayFromZero)
                                Else
                                    tcount = 0
                                End If
                                .Price = i.DocPrice
                                .Nalog = i.DocNalog
                                ' Only the first line carries returngood and returncount, so
                                ' completion writes the return row for the original good once, not
                                ' once per link.
                                If Not once Then
                                    once = True
                                    .ExSet("returngood", wde.Code)
                                    ' returncount holds the whole returned count, stored
                                    ' negative. The line count itself is negated below.
                                    .ExSet("returncount", -count)
                                End If
                                .ExSet("vegid", i.ID.ToString)
                                .ExSet("vegcode", i.Code)
                                .ExSet("docentry", i.DocEntry)
                            End With
                            ' The count is negated after the cap check, which compares the
                            ' positive value with DocCount.
                            e.Count *= -1
                            returdoc.AddItem(e)
                            If tcount = 0 Then Exit For
                        Next
                        ' The exception is raised only after the loop; lines made before it have
                        ' already been added to returdoc.
                        If tcount > 0 Then
                            Throw New Exception("Позиции " & wde.Name & " не достаточно чтобы списать " & count & " единиц.")
                        End If
                    ' Mode 1 splits evenly over all links, with no DocCount cap. For example,
                    ' count 6 over 3 links with CorrectCount 1.5 gives 3 per line, and returncount
                    ' on the first line is -2.
                    Case 1
                        For Each i As ReturnLink In links
                            Dim e As New WareDocumentsEntry(0)
                            With e
                                .Document = returdoc.ID
                                .Code = 500022
                                .GoodData = New GoodData(.Code)
                                .Name = wde.Name & " [" & i.Code & "]"
                                .Ex = wde.Ex
                                .Devision = wde.Devision
                                .Count = Math.Round(count / links.Count * i.CorrectCount, 2, MidpointRounding.AwayFromZero)
                                .Price = i.DocPrice
                                .Nalog = i.DocNalog
                                If Not once Then
                                    once = True
                                    .ExSet("returngood", wde.Code)
                                    .ExSet("returncount", -count / links.Count)
                                End If
                                .ExSet("vegid", i.ID.ToString)
                                .ExSet("vegcode", i.Code)
                                .ExSet("docentry", i.DocEntry)
                            End With
                            e.Count *= -1
                            returdoc.AddItem(e)
                        Next
                End Select
            Else
                ' No links were found: one line is returned under wde's own code and price, with
                ' Nalog 20.
                Dim e As New WareDocumentsEntry(0)
                With e
                    .Document = returdoc.ID
                    .Code = wde.Code
                    .GoodData = New GoodData(.Code)
                    .Name = wde.GoodData.Name
                    .Ex = wde.Ex
                    .Devision = wde.Devision
                    .Count = count
                    .Price = wde.Price
                    .Nalog = 20
                    .ExSet("returngood", wde.Code)
                    .ExSet("returncount", -count)
                End With
                e.Count *= -1
                returdoc.AddItem(e)
            End If
        Else
            Dim e As New WareDocumentsEntry(0)
            With e
                .Document = returdoc.ID
                .Code = wde.Code
                .GoodData = New GoodData(.Code)
                .Name = wde.GoodData.Name
                .Ex = wde.Ex
                .Devision = wde.Devision
                .Count = count
                .Price = wde.Price
                .Nalog = 20
                .ExSet("returngood", wde.Code)
                .ExSet("returncount", -count)
            End With
            e.Count *= -1
            returdoc.AddItem(e)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Same spreading rules as the ware-document form, but the lines go into an order. Counts stay
    ''' positive, and returncount is stored positive, because OrderCompleteAccept negates it. The
    ''' sale, discounted and low prices are all set to the line price. The articul comes from the
    ''' link or from wde's good.
    ''' </summary>
    Public Overrides Function CreateReturn(ByVal src As WareDocument, ByVal wde As WareDocumentsEntry, ByVal count As Double, ByVal returnorder As Order) As Boolean
        Dim fr = CInt(src.GetEx("outdocid", "0"))
        If fr > 0 Then
            Dim r = Session.ExecuteReader("exec dbo.return_goodlinks " & fr & ", " & wde.Code, False, Nothing)
            If r Is Nothing Then
                Throw New Exception("Не удалось получить сопоставления для " & wde.Name)
            End If
            Const errmsg = "Не верное определение множественных сопоставлений для "
            Dim links = New List(Of ReturnLink)
            Do While r.Read
                Dim rl As New ReturnLink
                With rl
                    ' Only the columns up to doePrice are read here, so the tax, declaration and
                    ' country fields of each link keep their ReturnLink defaults.
                    .Mode = r("tvOrderLinksMode")
                    .ID = r("vegID")
                    .Art = r("vegArt")
                    .Code = r("vegCode")
                    .Name = r("vegName")
                    .CorrectCount = r("lnkCorrect")
                    .CorrectPrice = r("lnkPriceCorrect")
                    .DocEntry = r("doeID")
                    .DocCount = r("doeCount")
                    .DocPrice = r("doePrice")
                End With
                links.Add(rl)
            Loop
            r.Close()
            If links.Count > 0 Then
                Dim once = False
                Dim mode = links(0).Mode
                Dim codename = links(0).Code
                If mode = 0 And links.Count > 1 Then
                    Dim chid As Guid = links(0).ID
                    For Each i As ReturnLink In links
                        If chid <> i.ID Then
                            Throw New Exception(errmsg & codename)
                        End If
                    Next
                End If
                Select Case mode
                    Case 0, 2, 3
                        Dim tcount = count
                        For Each i As ReturnLink In links
                            Dim e As New OrderEntry(Nothing, Nothing)
                            With e
                                .Order = returnorder.ID
                                .Code = 500022
                                .GoodData = New GoodData(.Code)
                                .Art = i.Art
                                .Name = wde.Name & " [" & i.Code & "]"
                                .Ex = wde.Ex
                                .Devision = wde.Devision
                                ' Same capping as the ware-document form: each line takes tcount ×
                                ' CorrectCount up to DocCount, and tcount drops by DocCount /
                                ' CorrectCount when capped.
                                .Count = Math.Round(tcount * i.CorrectCount, 2, MidpointRounding.AwayFromZero)
                                If .Count > i.DocCount Then
                                    .Count = i.DocCount
                                    tcount -= Math.Round(i.DocCount / i.CorrectCount, 2, MidpointRounding.AwayFromZero)
                                Else
                                    tcount = 0
                                End If
                                .Price = i.DocPrice
                                .SalePrice = .Price
                                .DiscountedPrice = .Price
                                .NaturalLowPrice = .Price
                                If Not once Then
                                    once = True
                                    .SetEx("returngood", wde.Code)
                                    .SetEx("returncount", count)
                                End If
                                .SetEx("vegid", i.ID.ToString)
                                .SetEx("vegcode", i.Code)
                                .SetEx("docentry", i.DocEntry)
                            End With
                            returnorder.AddItem(e)
                            If tcount = 0 Then Exit For
                        Next
                        ' Lines added before a shortfall stay in returnorder when this exception
                        ' is thrown.
                        If tcount > 0 Then
                            Throw New Exception("Позиции " & wde.Name & " не достаточно чтобы списать " & count & " единиц.")
                        End If
                    Case 1
                        For Each i As ReturnLink In links
                            Dim e As New OrderEntry(Nothing, Nothing)
                            With e
                                .Order = returnorder.ID
                                .Code = 500022
                                .GoodData = New GoodData(.Code)
                                .Art = i.Art
                                .Name = wde.Name & " [" & i.Code & "]"
                                .Ex = wde.Ex
                                .Devision = wde.Devision
                                ' Even split with no cap; returncount on the first line is count
                                ' divided by the number of links, kept positive.
                                .Count = Math.Round(count / links.Count * i.CorrectCount, 2, MidpointRounding.AwayFromZero)
                                .Price = i.DocPrice
                                .SalePrice = .Price
                                .DiscountedPrice = .Price
                                .NaturalLowPrice = .Price
                                If Not once Then
                                    once = True
                                    .SetEx("returngood", wde.Code)
                                    .SetEx("returncount", count / links.Count)
                                End If
                                .SetEx("vegid", i.ID.ToString)
                                .SetEx("vegcode", i.Code)
                                .SetEx("docentry", i.DocEntry)
                            End With
                            returnorder.AddItem(e)
                        Next
                End Select
            Else
                Dim e As New OrderEntry(Nothing, Nothing)
                With e
                    .Order = returnorder.ID
                    .Code = wde.Code
                    .GoodData = New GoodData(.Code)
                    .Art = wde.GoodData.Art
                    .Name = wde.GoodData.Name
                    .Ex = wde.Ex
                    .Devision = wde.Devision
                    .Count = count
                    .Price = wde.Price
                    .SalePrice = .Price
                    .DiscountedPrice = .Price
                    .NaturalLowPrice = .Price
                    .SetEx("returngood", wde.Code)
                    .SetEx("returncount", count)
                End With
                returnorder.AddItem(e)
            End If
        Else
            Dim e As New OrderEntry(Nothing, Nothing)
            With e
                .Order = returnorder.ID
                .Code = wde.Code
                .GoodData = New GoodData(.Code)
                .Art = wde.GoodData.Art
                .Name = wde.GoodData.Name
                .Ex = wde.Ex
                .Devision = wde.Devision
                .Count = count
                .Price = wde.Price
                .SalePrice = .Price
                .DiscountedPrice = .Price
                .NaturalLowPrice = .Price
                .SetEx("returngood", wde.Code)
                .SetEx("returncount", count)
            End With
            returnorder.AddItem(e)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns zero for a non-positive otsrochka. A positive value becomes -(otsrochka × 3.5); for
    ''' example, 10 gives -35.
    ''' </summary>
    Public Overrides Function GetContractDiscountByOtsrochka(ByVal cont As Contract, ByVal otsrochka As Integer) As Double
        Dim d As Double = 0
        If otsrochka > 0 Then
            d = otsrochka * 3.5
        End If
        Return -d
    End Function

    ''' <summary>
    ''' Holds one row of return_goodlinks for CreateReturn. The Doc fields describe the source line
    ''' it came from, and CorrectCount converts a returned quantity into that line's units.
    ''' </summary>
    Public Class ReturnLink
        Public ID As Guid
        ''' <summary>
        ''' Defaults to 0 only until a reader row sets it. CreateReturn reads the mode of the first
        ''' link only.
        ''' </summary>
        Public Mode As Integer = 0
        Public Code As String
        Public Art As String
        Public Name As String
        ''' <summary>
        ''' Multiplies a returned quantity into linked-line units and divides DocCount back into
        ''' source units, so a zero value would break the capped spread.
        ''' </summary>
        Public CorrectCount As Double
        Public CorrectPrice As Double
        Public DocEntry As Integer
        Public DocName As String
        Public DocPrice As Double
        Public DocCount As Double
        ''' <summary>
        ''' These defaults remain for links built by the order form of CreateReturn, which does not
        ''' read those columns.
        ''' </summary>
        Public DocNalog As Double = 20
        Public DocCountry As String = ""
        Public DocDeclaration As String = ""
        Public DocCountryCode As String = ""
    End Class
End Class
