' Closes a stock revision from a wizard. The chosen options start a background worker that loads
' counted results and expected stock per goods code and devision, then writes correcting entries
' into a revision ware document found or created under the revision's GUID. The worker then posts
' that document, optionally updates placement data, and stamps the revision as closed by the
' current login. CloseRevision must set c_rev before the dialog shows, since every later step
' reads it; any exception ends the worker, is shown on completion, and the form closes either way.
Imports System.Data.SqlClient

Public Class frmRevisionClose

    ''' <summary>
    ''' Set and reloaded by CloseRevision; the worker reads its ID, GUID, warehouse, devision and
    ''' date, then saves it with the close stamp.
    ''' </summary>
    Private c_rev As Revision

    Private Enum MovingMode
        mmByRevision = 0
        mmByEnds
        mmByInvoice
    End Enum

    Private Class Moving
        Public Code As Integer
        Public Entry As Integer
        Public Devision As Integer
        Public Count As Double
        Public Price As Double
        Public IsDest As Boolean = False

    End Class
    ''' <summary>
    ''' Holds the rows returned by revision_results_bydevision, plus Codes, a 1-based Collection of
    ''' distinct goods codes in first-seen order, keyed by the code itself; CloseByRevision walks
    ''' Codes by index.
    ''' </summary>
    Private Class RevisionResults
        Public Items As List(Of ResultItem)
        Public Codes As Collection
        Public Class ResultItem
            Public ID As Integer
            Public Code As Integer
            Public Price As Double
            Public Count As Double
            Public Counted As Double
            Public Devision As Integer
            Public HaveRevisionDistribute As Boolean = False
            ''' <summary>
            ''' Counted minus expected, e.g. 8 counted against 10 expected gives -2.
            ''' </summary>
            Public ReadOnly Property Offset As Double
                Get
                    Return Counted - Count
                End Get
            End Property
        End Class

        Public Sub New(ByVal revid As Integer)
            Dim reader As SessionReader
            reader = Program.Session.ExecuteReader("exec dbo.revision_results_bydevision " & revid)

            Items = New List(Of ResultItem)
            Codes = New Collection
            Do While reader.Read
                Dim itm As New ResultItem
                With itm
                    .ID = reader("reiID")
                    .Code = reader("reiCode")
                    .Count = reader("reiCount")
                    .Price = reader("reiPrice")
                    .Counted = reader("recCount")
                    ' Devision precedence is otdID first, which also marks the row as having a
                    ' revision distribute, then gdbDevision, and 0 when both are null.
                    If Not IsDBNull(reader("otdID")) Then
                        .Devision = reader("otdID")
                        .HaveRevisionDistribute = True
                    ElseIf Not IsDBNull(reader("gdbDevision")) Then
                        .Devision = reader("gdbDevision")
                    Else
                        .Devision = 0
                    End If
                End With
                Items.Add(itm)
                ' Collection.Add throws on a duplicate key, so each code is added only the first
                ' time it is seen.
                If Not Codes.Contains(reader("reiCode")) Then
                    Codes.Add(reader("reiCode"), reader("reiCode"), Nothing, Nothing)
                End If
            Loop
            reader.Close()
        End Sub

        ''' <summary>
        ''' Returns a new list holding the same ResultItem objects, in load order; empty for a code
        ''' with no rows.
        ''' </summary>
        Public Function GetItems(ByVal code As Integer) As List(Of ResultItem)
            Dim ret As New List(Of ResultItem)
            Dim tmp = From i As ResultItem In Items Where i.Code = code
            For Each itm As ResultItem In tmp
                ret.Add(itm)
            Next
            Return ret
        End Function

    End Class
    Private Class EndsCache
        'Кеш остатков товаров, задействованных в ревизии в кол-ве, которое ожидается (по базе не реальное)
        Public Items As List(Of EndItem)
        Public Class EndItem
            Public Code As Integer
            Public Devision As Integer
            Public Count As Double
            Sub New()
            End Sub
        End Class

        Public Sub New(ByVal revid As Integer)
            Dim reader As SessionReader
            reader = Program.Session.ExecuteReader("exec revison_ends_cache " & revid)
            Items = New List(Of EndItem)
            Do While reader.Read
                Dim itm As New EndItem
                With itm
                    .Code = reader("wicGood")
                    .Devision = reader("wicDevision")
                    .Count = reader("wicCount")
                End With
                Items.Add(itm)
            Loop

            reader.Close()
        End Sub

        ''' <summary>
        ''' Returns the Count of the last matching row rather than a sum, or 0 when nothing matches;
        ''' GetEnd below sums instead.
        ''' </summary>
        Public Function GetCount(ByVal dev As Integer, ByVal code As Integer) As Double
            Dim v = From itm As EndItem In Items Where itm.Code = code And itm.Devision = dev
            Dim ret As Double = 0
            For Each itm As EndItem In v
                ret = itm.Count
            Next
            Return ret
        End Function

        ''' <summary>
        ''' The returned list holds the cache's own EndItem objects, so CloseByRevision zeroing a
        ''' Count changes the cache itself.
        ''' </summary>
        Public Function GetEnds(ByVal code As Integer) As List(Of EndItem)
            Dim v = From itm As EndItem In Items Where itm.Code = code
            Dim ret As New List(Of EndItem)
            For Each itm As EndItem In v
                ret.Add(itm)
            Next
            Return ret
        End Function

    End Class
    ''' <summary>
    ''' Count is the devision's stock from the ends cache and Add is the quantity GetDevisions
    ''' assigns to it; GetDevisions balances the sum Count + Add across devisions.
    ''' </summary>
    Private Class DevisionDistribute
        Public Devision As Integer
        Public Count As Double = 0
        Public Add As Double = 0
    End Class
    Private Function CanBeHere(ByVal items As List(Of RevisionResults.ResultItem), ByVal dev As Integer) As Boolean
        For Each itm As RevisionResults.ResultItem In items
            If itm.Devision = dev Then Return True
        Next
        Return False
    End Function
    Private Function GetCount(ByVal items As List(Of RevisionResults.ResultItem)) As Double
        ' Treats the expected count as the same on every row of a code, so the first row's value
        ' is taken; 0 for an empty list.
        If items.Count > 0 Then Return items(0).Count
        Return 0
    End Function
    ''' <summary>
    ''' Sums every cached stock row for the devision, or 0 if it has none.
    ''' </summary>
    Private Function GetEnd(ByVal items As List(Of EndsCache.EndItem), ByVal dev As Integer) As Double
        Dim ret As Double = 0
        For Each itm As EndsCache.EndItem In items
            If itm.Devision = dev Then ret += itm.Count
        Next
        Return ret
    End Function
    Private Function GetCounted(ByVal items As List(Of RevisionResults.ResultItem), ByVal dev As Integer) As Double
        Dim ret As Double = 0
        For Each itm As RevisionResults.ResultItem In items
            If itm.Devision = dev Then ret += itm.Counted
        Next
        Return ret
    End Function
    Private Function GetCounted(ByVal items As List(Of RevisionResults.ResultItem)) As Double
        Dim ret As Double = 0
        For Each itm As RevisionResults.ResultItem In items
            ret += itm.Counted
        Next
        Return ret
    End Function
    Private Function HaveRevisionPosition(ByVal items As List(Of RevisionResults.ResultItem)) As Boolean
        For Each itm As RevisionResults.ResultItem In items
            If itm.HaveRevisionDistribute Then Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Splits count (positive to add, negative to remove) across devisions taken from the result
    ''' rows. Each devision appears once because the Collection is keyed by it. Returns them in
    ''' insertion order with Add set so that the Adds total count.
    ''' </summary>
    Private Function GetDevisions(ByVal items As List(Of RevisionResults.ResultItem), ByVal ends As List(Of EndsCache.EndItem), ByVal count As Double) As List(Of DevisionDistribute)
        'сделаем переливание в отдел, где записано в ревизионном документе
        Dim coll As New Collection
        ' When any row names a revision devision, only those devisions are candidates at first,
        ' and tmp_count totals their stock.
        If HaveRevisionPosition(items) Then
            Dim tmp_count As Double
            'сделаем переливание в отдел, где записано в ревизионном документе
            tmp_count = 0
            For Each itm As RevisionResults.ResultItem In items
                If Not coll.Contains(itm.Devision) And itm.HaveRevisionDistribute Then
                    coll.Add(New DevisionDistribute With {.Devision = itm.Devision, .Count = GetEnd(ends, itm.Devision)}, itm.Devision)
                    tmp_count += GetEnd(ends, itm.Devision)
                End If
            Next
            ' A removal larger than that stock, e.g. count -5 against 3 units, widens the
            ' candidates to the other row devisions that hold positive stock.
            If count < 0 And tmp_count < Math.Abs(count) Then
                For Each itm As RevisionResults.ResultItem In items
                    If Not coll.Contains(itm.Devision) And GetEnd(ends, itm.Devision) > 0 Then
                        coll.Add(New DevisionDistribute With {.Devision = itm.Devision, .Count = GetEnd(ends, itm.Devision)}, itm.Devision)
                    End If
                Next
            End If
        Else
            ' Without revision devisions, stocked row devisions are preferred; the fallback below
            ' takes every row devision when none holds stock.
            For Each itm As RevisionResults.ResultItem In items
                If Not coll.Contains(itm.Devision) And GetEnd(ends, itm.Devision) > 0 Then
                    coll.Add(New DevisionDistribute With {.Devision = itm.Devision, .Count = GetEnd(ends, itm.Devision)}, itm.Devision)
                End If
            Next
            If coll.Count = 0 Then
                For Each itm As RevisionResults.ResultItem In items
                    If Not coll.Contains(itm.Devision) Then
                        coll.Add(New DevisionDistribute With {.Devision = itm.Devision, .Count = GetEnd(ends, itm.Devision)}, itm.Devision)
                    End If
                Next
            End If
        End If
        ' dir is +1 or -1 so that cnt -= dir moves cnt toward zero one unit per pass, and a final
        ' fractional remainder is given whole.
        Dim cnt As Double = count
        Dim dir As Double = If(count < 0, -1, 1)
        ' Each unit goes to the lowest Count + Add; strict < sends ties to the earliest candidate.
        ' Example: count 2.5, A stock 3, B stock 1 gives B +1, B +1, then a 3/3 tie so A +0.5.
        If count > 0 Then
            While cnt > 0
                ' coll(1) always exists here: the caller passes at least two rows, and every
                ' branch above adds at least one devision.
                Dim min = CType(coll(1), DevisionDistribute).Count + CType(coll(1), DevisionDistribute).Add
                Dim idx = 1
                For i As Integer = 1 To coll.Count
                    Dim st As DevisionDistribute = coll(i)
                    If (st.Add + st.Count) < min Then
                        idx = i
                        min = st.Add + st.Count
                    End If
                Next
                Dim stc As DevisionDistribute = coll(idx)
                If cnt >= 1 Then
                    stc.Add += dir
                    cnt -= dir
                Else
                    stc.Add += cnt
                    cnt = 0
                End If
            End While
        ElseIf count < 0 Then
            ' Each unit is taken from the highest Count + Add. Example: count -2, A stock 3, B
            ' stock 1: A drops to 2, still above B, so A ends with Add -2.
            While cnt < 0
                Dim max = CType(coll(1), DevisionDistribute).Count + CType(coll(1), DevisionDistribute).Add
                Dim idx = 1
                For i As Integer = 1 To coll.Count
                    Dim st As DevisionDistribute = coll(i)
                    If (st.Add + st.Count) > max Then
                        idx = i
                        max = (st.Add + st.Count)
                    End If
                Next
                Dim stc As DevisionDistribute = coll(idx)
                If Math.Abs(cnt) >= 1 Then
                    stc.Add += dir
                    cnt -= dir
                Else
                    stc.Add += cnt
                    cnt = 0
                End If
            End While
        End If
        ' Entries may keep Add 0; CloseByRevision skips those.
        Dim ret As New List(Of DevisionDistribute)
        For Each itm As DevisionDistribute In coll
            ret.Add(itm)
        Next
        coll = Nothing
        Return ret
    End Function


    ''' <summary>
    ''' Sends the queued statements once 50 or more have built up, or when forced; one code can
    ''' queue several, so a batch can exceed 50.
    ''' </summary>
    Private Sub Flush(ByVal sqls As Specialized.StringCollection, ByVal force As Boolean)
        If (sqls.Count >= 50) Or force Then
            Program.Session.ExecuteCollection(sqls)
            ' A failed batch is rethrown and the list is left uncleared, which aborts the worker.
            If Not Program.Session.LastException Is Nothing Then Throw Program.Session.LastException
            sqls.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Writes one correcting entry set per goods code into wdc. For each code, the net of all its
    ''' entries equals counted minus expected.
    ''' </summary>
    Private Sub CloseByRevision(ByVal r As RevisionResults, ByVal e As EndsCache, ByVal wdc As WareDocument)
        SetStatus("Формирование инвентаризационной ведомости...")

        ' InitBatch is paired with EndBatch after all entries are flushed.
        wdc.InitBatch()
        Dim sqls As New Specialized.StringCollection
        Dim tot As Integer = r.Codes.Count
        For i As Integer = 1 To tot
            ' i / 10 equals i \ 10 only when i is a multiple of 10, so progress updates every
            ' tenth code.
            If (i / 10) = (i \ 10) Then SetProgress(i, r.Codes.Count)
            Dim code As Integer = r.Codes(i)
            Dim revitms = r.GetItems(code)
            Dim enditms = e.GetEnds(code)

            Dim ncount As Double = GetCount(revitms)
            Dim count As Double = GetCounted(revitms)
            Dim add_count As Double = 0
            For Each endis As EndsCache.EndItem In enditms
                ' Stock held in a devision with no result row for this code is written off
                ' completely. Its quantity is carried into add_count and the cached item is
                ' zeroed.
                If Not CanBeHere(revitms, endis.Devision) Then
                    Dim mm As New WareDocumentsEntry
                    With mm
                        .Document = wdc.ID
                        .Code = code
                        .Devision = endis.Devision
                        .Count = -endis.Count
                        ' Every entry for a code uses the first result row's price.
                        .Price = revitms(0).Price
                    End With
                    sqls.Add(mm.SaveSQL)
                    add_count += endis.Count
                    endis.Count = 0
                End If
            Next


            ' Example: expected 10, counted 12, and 3 units in a devision without a row. That
            ' gives -3 there and add_count 5 for the row devisions, so the net is +2.
            add_count += count - ncount
            If add_count <> 0 Then
                If revitms.Count = 1 Then
                    'Поскольку перемещение по одному отделу и в период между формированием перемещения и началом ревизии на другом отделе не могло поступить, то -
                    Dim mm As New WareDocumentsEntry
                    With mm
                        .Document = wdc.ID
                        .Code = code
                        .Devision = revitms(0).Devision
                        .Count = add_count
                        .Price = revitms(0).Price
                    End With
                    sqls.Add(mm.SaveSQL)
                Else
                    ' Reaching here means revitms has at least two rows, because every code in
                    ' Codes has at least one.
                    Dim dist = GetDevisions(revitms, enditms, add_count)
                    For Each dis As DevisionDistribute In dist
                        If dis.Add <> 0 Then
                            Dim mm As New WareDocumentsEntry
                            With mm
                                .Document = wdc.ID
                                .Code = code
                                .Devision = dis.Devision
                                .Count = dis.Add
                                .Price = revitms(0).Price
                            End With
                            sqls.Add(mm.SaveSQL)
                        End If
                    Next
                End If
            End If
            ' Flushed per code, so a code's statements are never split across a batch boundary.
            Flush(sqls, False)
        Next
        Flush(sqls, True)

        SetProgress(0, 0)
        SetStatus("Фиксация документа...")

        ' Runs only after the final forced flush, so every queued entry has been sent before the
        ' document is filled, taken out of batch and reloaded.
        wdc.FillItems()
        wdc.EndBatch()
        wdc.Reload()
    End Sub

    Private Delegate Sub SetStatusCallback(ByVal txt As String)
    ''' <summary>
    ''' Worker code calls this off the UI thread, so the call is re-invoked on the form's thread
    ''' before lblStatus is touched.
    ''' </summary>
    Private Sub SetStatus(ByVal txt As String)
        If Me.InvokeRequired Then
            Dim d As New SetStatusCallback(AddressOf SetStatus)
            Me.Invoke(d, New Object() {txt})
        Else
            lblStatus.Text = txt
        End If
    End Sub

    Private Delegate Sub SetProgressCallback(ByVal value As Integer, ByVal total As Integer)
    Private Sub SetProgress(ByVal value As Integer, ByVal total As Integer)
        If Me.InvokeRequired Then
            Dim d As New SetProgressCallback(AddressOf SetProgress)
            Me.Invoke(d, New Object() {value, total})
        Else
            ' Maximum and visibility change only when total differs; SetProgress(0, 0) hides the
            ' bar.
            If prgMain.Maximum <> total Then
                prgMain.Maximum = total
                prgMain.Visible = total > 0
            End If
            If prgMain.Value <> value Then
                prgMain.Value = value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds or rebuilds the revision's ware document and posts it. Results and the ends cache are
    ''' loaded before the document is touched.
    ''' </summary>
    Private Sub CreateMovings(ByVal mode As MovingMode)
        SetStatus("Загрузка результатов ревизии...")
        Dim r As New RevisionResults(c_rev.ID)
        SetStatus("Загрузка действующих остатков на складе...")
        Dim e As New EndsCache(c_rev.ID)

        ' The document is looked up by the revision's GUID, and ID 0 means none exists yet, so
        ' closing again reuses the same document.
        Dim wdc As New WareDocument(c_rev.GUID)
        If wdc.ID = 0 Then
            With wdc
                .Type = WareDocument.Types.Revision
                .Warehouse = c_rev.Warehouse
                .Devision = c_rev.Devision
                .Comment = "Итоги инвентаризации №" & c_rev.ID & " от " & c_rev.Date.ToShortDateString
                .GUID = c_rev.GUID
                If Not .Save() Then Throw New Exception("Не удалост сохранить новую инвентаризационную ведомость")
            End With
        Else
            ' A posted document is unposted first; if it is still posted after reloading, closing
            ' stops with an error.
            If wdc.IsCompleted Then
                SetStatus("Отмена проведения инвентаризационной ведомости")
                wdc.UnCompleteDocument()
                wdc.Reload()
                If wdc.IsCompleted Then
                    Throw New Exception("Инвентаризационная ведомость №" & wdc.ID & " от " & wdc.Date.ToShortDateString & " уже проведена, перед повторным закрытием необходимо ее аннулировать.")
                End If
            End If
            ' Clearing removes earlier entries so that the rebuild does not add them twice.
            If Not wdc.Clear() Then Throw New Exception("Не удалось очистить ведомость перед загрузкой результатов ревизии")
        End If

        Select Case mode
            Case MovingMode.mmByRevision
                'перемещение по результатам ревизии - это перемещение, учитывающее если остаток был использован в других ревизия или 
                'был отправлен на другой отдел между инвентаризациями-ревизиями
                CloseByRevision(r, e, wdc)

            Case MovingMode.mmByEnds

            Case MovingMode.mmByInvoice

        End Select


        ' Posting happens only when entries exist, and a document still unposted after reload
        ' aborts the worker.
        If wdc.Items.Count > 0 Then
            wdc.CompleteDocument()
            wdc.Reload()
            If Not wdc.IsCompleted Then Throw New Exception("Не удалось провести результаты ревизии. Устраните все пароблемы и повторите попытку.")
        End If
    End Sub

    ''' <summary>
    ''' Carries the wizard choices to the worker as its DoWork argument.
    ''' </summary>
    Private Class ProcessParams
        Public MovingMode As MovingMode
        Public PlacesMode As Integer = 0
    End Class

    Private Sub wipPlaces_PageValidating(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipPlaces.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            ' With neither moving option checked, MovingMode keeps its zero default, mmByRevision;
            ' PlacesMode likewise defaults to 0.
            Dim params As New ProcessParams
            If rbtAsRevision.Checked Then
                params.MovingMode = MovingMode.mmByRevision
            ElseIf rbtSetAsInvoice.Checked Then
                params.MovingMode = MovingMode.mmByInvoice
            End If
            If rbtPlaceNone.Checked Then
                params.PlacesMode = 0
            ElseIf rbtPlaceEntry.Checked Then
                params.PlacesMode = 1
            ElseIf rbtPlaceReplaceAll.Checked Then
                params.PlacesMode = 2
            End If
            wrkProgress.RunWorkerAsync(params)
        End If
    End Sub

    ''' <summary>
    ''' Mode 0 does nothing, 1 runs partial placement and 2 runs full placement, matching the radio
    ''' buttons on the places page.
    ''' </summary>
    Private Sub UploadPlaces(ByVal mode As Integer)
        If mode = 0 Then Exit Sub
        SetStatus("Обновление сведений о размещении товаров...")
        If mode = 2 Then
            Program.Session.Execute("exec dbo.revision_place_full " & c_rev.ID)
        ElseIf mode = 1 Then
            Program.Session.Execute("exec revision_place_partial " & c_rev.ID)
        End If
        If Not Program.Session.LastException Is Nothing Then Throw Program.Session.LastException
    End Sub


    ''' <summary>
    ''' Order matters: movings, then placement, then the close stamp. An exception in an earlier
    ''' step skips the stamp, so the revision stays open.
    ''' </summary>
    Private Sub wrkProgress_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wrkProgress.DoWork
        Dim params As ProcessParams = e.Argument
        CreateMovings(params.MovingMode)
        UploadPlaces(params.PlacesMode)

        With c_rev
            .Closed = Now
            .Closer = Program.Session.CurrentLogin.Login
            If Not .Save() Then Throw New Exception("Не удалось пометить ревизию, как закрытая")
        End With

    End Sub

    ''' <summary>
    ''' Any exception thrown in DoWork arrives here as e.Error and is shown; only success sets
    ''' DialogResult OK, which CloseRevision reports as True.
    ''' </summary>
    Private Sub wrkProgress_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkProgress.RunWorkerCompleted
        If Not e.Error Is Nothing Then
            UI.Error(e.Error.Message)
        Else
            Me.DialogResult = DialogResult.OK
        End If
        Me.Close()
    End Sub


    ''' <summary>
    ''' Returns True without showing the dialog when the reloaded revision already has a close date;
    ''' otherwise returns whether the wizard finished with OK.
    ''' </summary>
    Public Function CloseRevision(ByVal r As Revision) As Boolean
        c_rev = r
        c_rev.Reload()
        If c_rev.Closed <> Nothing Then
            UI.Warning("Данная ревизия уже закрыта.")
            Return True
        End If
        ' For a revision marked shortrevision, full placement replacement is disabled and partial
        ' placement is preselected.
        If c_rev.GetEx("shortrevision", "") = "True" Then
            rbtPlaceReplaceAll.Enabled = False
            rbtPlaceEntry.Checked = True
        End If
        Return Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function
End Class
