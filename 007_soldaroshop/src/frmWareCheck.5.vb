' Supports a form for working through a warehouse check packet. Check entries are built from
' joined database rows, and the return quantity requested for each entry is kept in step with WMS
' queue tasks and with the count records. Toolbar commands mark the packet ready, send it back to
' checking, or reopen a closed packet. For each of these, a closer is chosen from the source
' document's type, and the closer's SQL runs in one batch together with the packet's own status
' update. Shared state is `c_check`, which is reloaded before every status test, and
' `ctxItem.Tag`, which holds the grid row that row commands act on. The history grid is filled
' from `CountData` objects kept in each row's Tag.
Imports Xceed.Grid
Imports soldaro.services
Imports soldaro.services.SQL
Imports soldaro.pos
Imports soldaro.wms
Imports soldaro.wms.ext
Imports lordetra.ui

Partial Public Class frmWareCheck
    Inherits System.Windows.Forms.Form



#Region " Windows Form Designer generated code "


    ''' <summary>
    ''' Holds a warehouse's id and short name, copied from the columns `whID` and `whShotName` of
    ''' the reader's current row, so the reader must already be positioned on a row.
    ''' </summary>
    Private Class QuickWarehouse
        Public ReadOnly ID As Integer
        Public ReadOnly Name As String
        Public Sub New(ByVal sqlread As SessionReader)
            Me.ID = sqlread.Item("whID")
            Me.Name = sqlread.Item("whShotName")
        End Sub
    End Class

    Partial Private Class CheckEntry
        Public document As Integer = 0
        ''' <summary>
        ''' `doccount` comes from `wceCount`, and `Returned` from `wceToReturn` at construction
        ''' time. `SetToReturn` writes a new `wceToReturn` only to the database, so `Returned` keeps
        ''' the value that was loaded.
        ''' </summary>
        Public ReadOnly doccount As Double = 0
        Public ReadOnly goodtype As Integer = 0
        Public ReadOnly link As Integer = 0
        Public ReadOnly Returned As Double = 0
        ''' <summary>
        ''' Reads one joined row. The nullable columns `wdeDevision`, `wceDevision` and `wccSum`
        ''' fall back to 0. A null `tvGoodType` leaves `goodtype` at 0, so the good-type lookup
        ''' below then uses the key "0".
        ''' </summary>
        Public Sub New(ByVal read As SessionReader, ByVal parent As WareCheck)
            Me.ParentCheck = parent
            Me.guid = read.Item("wceGUID")
            Me.id = read.Item("wceID")
            Me.doccount = read.Item("wceCount")
            If Not IsDBNull(read.Item("wdeDevision")) Then
                Me.devision = read.Item("wdeDevision")
            Else
                Me.devision = 0
            End If
            If Not IsDBNull(read.Item("wceDevision")) Then
                Me.checkdevision = read.Item("wceDevision")
            Else
                Me.checkdevision = 0
            End If
            Me.link = read.Item("wceLink")
            If Not IsDBNull(read.Item("tvGoodType")) Then
                Me.goodtype = read.Item("tvGoodType")
            End If
            Me.goodcode = read.Item("wceCode")
            If Not IsDBNull(read.Item("wccSum")) Then
                Me.counted = read.Item("wccSum")
            Else
                Me.counted = 0
            End If
            ' Good types are keyed by the string form of the type number, for example `goodtype` 3
            ' is looked up as "3". When the type allows the price name and `tvName` is present,
            ' `tvName` wins; otherwise `wceName` is used.
            Dim gt As Good = Program.GoodTypes(CStr(Me.goodtype))
            If gt.AllowUsePriceName Then
                If Not IsDBNull(read.Item("tvName")) Then
                    Me.goodname = read.Item("tvName")
                Else
                    Me.goodname = read.Item("wceName")
                End If
            Else
                Me.goodname = read.Item("wceName")
            End If
            Me.Returned = read.Item("wceToReturn")
        End Sub

        ''' <summary>
        ''' Makes `cnt` the new total quantity to return for this entry. It does this by adjusting
        ''' existing queue tasks linked to the entry's GUID or by adding one new task, then records
        ''' the change as a count row and stores `cnt` in `wceToReturn`. A negative `cnt` shows an
        ''' error even when `GUI` is False.
        ''' </summary>
        Public Function SetToReturn(ByVal cnt As Double, ByVal GUI As Boolean) As Boolean
            If cnt < 0 Then
                lordetra.ui.UI.Error("Не верное количество к возврату.")
                Return False
            End If
            Dim pack As New WMSQueuePackage()
            pack.LoadByLink(Me.guid, IOSource.CheckReturn)
            ' Tasks whose status is not 1, 2 or 4 can no longer be changed. If they already hold
            ' more than `cnt`, the request is refused. Example: one status-3 task for 5 and one
            ' status-1 task for 2, with `cnt` = 4, gives `alread` = 5, which is greater than 4, so
            ' the method returns False.
            Dim alread As Double = (From i In pack.Items Where Not {1, 2, 4}.Contains(i.Status) Select i.Count).Sum
            If alread > cnt Then
                If GUI Then
                    lordetra.ui.UI.Error("Ранее созданные задачи по перемещению возвратов уже в обработке.")
                End If
                Return False
            End If
            Dim inprogress As Double = (From i In pack.Items Select i.Count).Sum
            ' `inprogress` sums every task whatever its status, and `diff` is the change still to
            ' distribute. Example: tasks of 3 and 2 (both status 1 or 2) with `cnt` = 1 give
            ' `inprogress` = 5 and `diff` = -4. The first task is discarded and `diff` becomes -1;
            ' the second task drops to 1 and `diff` becomes 0.
            Dim diff As Double = cnt - inprogress
            For Each itm As WMSQueueIO In pack.Items
                ' Only status 1 and 2 tasks are edited. A positive `diff` goes whole onto the
                ' first such task and the loop stops. A negative `diff` empties and discards tasks
                ' until the remainder fits inside one task.
                If {1, 2}.Contains(itm.Status) Then
                    If diff < 0 Then
                        If itm.Count > -diff Then
                            itm.Count += diff
                            diff = 0
                            Exit For
                        Else
                            diff += itm.Count
                            itm.Count = 0
                            itm.Discard("По данным пакета проверки")
                        End If
                    Else
                        itm.Count += diff
                        diff = 0
                        Exit For
                    End If
                End If
            Next
            ' A positive remainder exists only when no status 1 or 2 task took it, so a new task
            ' is queued for it. The source division is the entry's own, else the packet's, else
            ' the current one, and each division is mapped to its warehouse through the warehouse
            ' dictionary. The destination division comes from `dbo.setting_getn(100)`, and `doc`
            ' is created only for its external number in the task name.
            If diff > 0 Then
                Dim whs As Dictionary(Of Integer, Warehouse) = Warehouse.GetWarehousesCollection()
                Dim returndev As Integer = Program.Session.ExecuteScalar("select dbo.setting_getn(100)")
                Dim doc As New WareDocument(ParentCheck.Source)
                Dim qitem As New WMSQueueIO()
                With qitem
                    .Link = guid
                    .Source = IOSource.CheckReturn
                    .SourceEx = "Пакет " & ParentCheck.ID
                    If Me.devision > 0 Then
                        .SourceDevision = Me.devision
                    ElseIf ParentCheck.Devision > 0 Then
                        .SourceDevision = ParentCheck.Devision
                    Else
                        .SourceDevision = DevisionServices.CurrentDevision.ID
                    End If
                    .SourceWH = whs(DevisionModule.Devisions(.SourceDevision).Warehouse).ID
                    .DestinationDevision = returndev
                    .DestinationWH = whs(DevisionModule.Devisions(.DestinationDevision).Warehouse).ID
                    .Comment = "Пакет проверки №" & ParentCheck.ID
                    .Must = True
                    .Count = diff
                    .Name = goodname & ", пакет №" & ParentCheck.ID & " (" & doc.ExternalNumber & ")"
                    .Locked = -1
                    .Priority = 50
                    .Status = IOStatuses.CommandRequired
                    pack.Add(qitem)
                End With
            End If
            ' Nothing is recorded unless the package saves. The count row stores `cnt -
            ' inprogress`, the change in the total queued, rounded to 4 places away from zero,
            ' with the computer name cut to 20 characters.
            If pack.Save() Then
                'Обновляем количество по факту возвратов
                Dim sql As New classSQLCollection
                With sql
                    .Add("[wccComputer]", Mid(CompName(), 1, 20))
                    .Add("[wccEntry]", Me.id)
                    .Add("[wccCount]", Math.Round((cnt - inprogress), 4, MidpointRounding.AwayFromZero))
                    .Add("[wccSource]", 0)
                    .Add("[wccSourceData]", "")
                End With
                Dim counthid As Integer = Program.Session.ExecuteScalar("insert into [dbo].[WareCheckCounts] " & sql.InsertData() & vbNewLine & "select @@identity")
                ' The parent is told about the new count row only when an identity came back and
                ' no exception was recorded, so the history grid can add it.
                If counthid > 0 AndAlso Program.Session.LastException Is Nothing Then Me.ParentCheck.OnNewHistoryItem(counthid)
                If Program.Session.LastException Is Nothing Then
                    ' `counted` grows by the unrounded difference, while the stored row holds the
                    ' rounded value.
                    Me.counted += (cnt - inprogress)
                Else
                    lordetra.ui.UI.Error("Не удалось добавить в пакет")
                    Return False
                End If

                'Обновляем количество возвратов
                sql = New classSQLCollection
                With sql
                    .Add("[wceToReturn]", cnt)
                End With
                Program.Session.Execute("update [dbo].[WareCheckEntry] " & sql.UpdateData & " where wceID = " & Me.id)
                ' Success means the `wceToReturn` update recorded no exception in
                ' `Session.LastException`.
                Return Program.Session.LastException Is Nothing
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Writes the comment together with the current login as its author into the entry row.
        ''' `LastException` is not checked afterwards.
        ''' </summary>
        Public Sub SetComment(ByVal txt As String)
            Dim sql As New classSQLCollection
            With sql
                .Add("[wceComment]", txt)
                .Add("wceCommentAuthor", Program.Session.CurrentLogin.Login)
            End With
            Program.Session.Execute("update [dbo].[WareCheckEntry] " & sql.UpdateData & " where wceID = " & Me.id)
        End Sub

        ''' <summary>
        ''' Returns the first task in the package whose destination division equals `destid`, or
        ''' Nothing when no task matches.
        ''' </summary>
        Private Function GetWMSItemByDest(ByVal pack As WMSQueuePackage, ByVal destid As Integer) As WMSQueueIO
            For Each v As WMSQueueIO In pack.Items
                If v.DestinationDevision = destid Then Return v
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Loads the rows from `warecheck_getentryreduces` for this entry and the packet's
        ''' warehouse, then fills them greedily in reader order. Example: counts 3, 5, 2 with
        ''' `count` 6 give moved values 3, 3, 0. Rows reached after `rest` hits 0 get 0 from the
        ''' ElseIf, which is always true when it is reached.
        ''' </summary>
        Private Function GetReduce(ByVal entryid As Integer, ByVal count As Double) As List(Of DistributeInfo)
            Dim res As New List(Of DistributeInfo)
            Dim sqlread As SessionReader = Program.Session.ExecuteReader(String.Format("exec warecheck_getentryreduces {0}, {1}", entryid, Me.ParentCheck.Warehouse))
            Do While sqlread.Read
                res.Add(New DistributeInfo(sqlread))
            Loop
            sqlread.Close()
            Dim rest As Double = count
            For Each itm As DistributeInfo In res
                If itm.Count < rest Then
                    rest -= itm.Count
                    itm.Moved = itm.Count
                ElseIf itm.Count >= rest Then
                    itm.Moved = rest
                    rest = 0
                End If
            Next
            Return res
        End Function

    End Class



#End Region


#Region " Обработчики формы "

#Region " Команды"

    ''' <summary>
    ''' `ctxItem.Tag` is the grid row, and that row's Tag is its `CheckEntry`. The barcode icon is
    ''' shown only after registration succeeds.
    ''' </summary>
    Private Sub btnBarcodeLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBarcodeLink.Click
        Dim cen As CheckEntry = Me.ctxItem.Tag.Tag
        Dim reader As New frmRegisterBarcode()
        If reader.RegisterBarcode(cen.goodcode) Then
            Me.ctxItem.Tag.Cells("itmBK").Value = My.Resources.barcode
        End If
    End Sub

    ''' <summary>
    ''' The packet is reloaded so the ready test sees current data. Every result is validated before
    ''' any SQL is built, and the first failing rule shows a warning and stops with nothing written.
    ''' </summary>
    Private Sub btnCheckComplete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReady.Click
        If Not lordetra.ui.UI.Question("Вы действительно завершили проверку документа?") Then Exit Sub
        Me.c_check.Reload()
        If Me.c_check.IsReady Then
            lordetra.ui.UI.Error("Данный пакет уже помечен как завершенный")
        Else
            'Проверка на возвраты (а то мало ли)
            Dim sourcedoc As New WareDocument(Me.c_check.Source)
            Dim closer As WareCheckCloser = WareCheckCloser.GetCloser(sourcedoc.Type)
            If closer Is Nothing Then
                UI.Error(String.Format("Документ с типом [{0}] не поддерживает механизм закрытия.", sourcedoc.GetDefinition().Name))
                Exit Sub
            End If
            Dim ret As List(Of WareCheckCloser.ApplyData) = WareCheckCloser.GetResults(Me.c_check)
            For Each itm As WareCheckCloser.ApplyData In ret
                ' Rules for linked items: the return may not exceed the checked count. When the
                ' absolute difference reaches the checked count, the return is positive and the
                ' comment contains the text checked by `InStr` (case-insensitive), the item is
                ' rejected. A zero check with a positive return is rejected. Code 500017 needs
                ' return equal to checked.
                If itm.Link > 0 Then
                    If itm.CheckCount < itm.MaterialReturn Then
                        lordetra.ui.UI.Warning(String.Format("Не возможно отправить к возврату того что не было обнаружено в ходе проверки прихода. Позиция: {0}", itm.Name))
                        Exit Sub
                    End If
                    If Math.Abs(itm.Count) >= itm.CheckCount And itm.MaterialReturn > 0 And InStr(itm.Comment, "лишн", CompareMethod.Text) > 0 Then
                        lordetra.ui.UI.Warning("Не верно оформленный излишек для позиции: " & itm.Name)
                        Exit Sub
                    End If
                    ' A positive return must cover the whole surplus. Example: `CheckCount` 10 and
                    ' `Count` -4 leave 6; a return of 3 is rejected, and a return of 6 passes.
                    If Math.Abs(itm.Count) < itm.CheckCount And itm.MaterialReturn > 0 And itm.MaterialReturn < (itm.CheckCount - Math.Abs(itm.Count)) Then
                        lordetra.ui.UI.Warning("Нельзя вернуть часть излишка по позиции " & itm.Name)
                        Exit Sub
                    End If
                    If itm.CheckCount = 0 And itm.MaterialReturn > 0 Then
                        lordetra.ui.UI.Warning("Не верно оформлен отказ от позиции " & itm.Name & "")
                        Exit Sub
                    End If
                    If itm.Code = 500017 Then
                        If itm.CheckCount <> itm.MaterialReturn Then
                            lordetra.ui.UI.Warning("Не оформлен возврат товара: " & itm.OriginalName)
                            Exit Sub
                        End If
                    End If
                Else
                    ' An unlinked item with `Code` 0 passes only when its return equals its
                    ' checked count.
                    If itm.Code = 0 And itm.MaterialReturn <> itm.CheckCount Then
                        lordetra.ui.UI.Warning("Позицию " & itm.Name & " необходимо полностью вернуть поставщику.")
                        Exit Sub
                    End If
                End If
            Next
            Dim sqlsrc As New System.Collections.Specialized.StringCollection()
            ' The closer appends its own statements to `sqlsrc` first. The packet's status update
            ' and the transit cleanup follow, so `ExecuteCollection` runs them all as one batch.
            closer.PacketReady(Me.c_check, ret, sqlsrc)
            Dim problem As Boolean = Program.Session.ExecuteScalar("select dbo.warecheck_haveproblems(" & Me.c_check.ID & ")")
            Dim sql As New classSQLCollection()
            With sql
                .Add("[wchReady]", "getdate()", True)
                .Add("[wchReadyUser]", "suser_sname()", True)
            End With
            ' The closed date and closer are set only when `warecheck_haveproblems` reports none
            ' and `c_IsReduced` is False. A packet closed earlier keeps its `FirstClose` date
            ' instead of the server's current time.
            If Not problem And (Not Me.c_IsReduced) Then
                If Me.c_check.FirstClose = Nothing Then
                    sql.Add("[wchClosed]", "getdate()", True)
                Else
                    sql.Add("[wchClosed]", Me.c_check.FirstClose)
                End If
                sql.Add("[wchCloser]", "suser_sname()", True)
            End If
            sqlsrc.Add("update [dbo].[WareCheck] " & sql.UpdateData & " where [wchID] = " & Me.c_check.ID)
            If Not Me.c_IsReduced Then
                sqlsrc.Add("delete from [dbo].[WareTransitEntry] where [wtePacket] = " & Me.c_check.ID)
            End If
            ' On success the packet is reloaded and `RefreshLockState` brings the controls in line
            ' with the new state; on failure the recorded exception is shown.
            If Not Program.Session.ExecuteCollection(sqlsrc) Then
                lordetra.ui.UI.Error(Program.Session.LastException)
            Else
                Me.c_check.Reload()
                RefreshLockState()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Allowed only for a packet that is ready but not closed. The closer's undo statements run in
    ''' the same batch as clearing `wchReady` and `wchReadyUser`.
    ''' </summary>
    Private Sub btnReturn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnReady.Click
        Me.c_check.Reload()
        If Not Me.c_check.IsReady Then
            lordetra.ui.UI.Error("Данный пакет еще помечен как завершенный")
        Else
            If Me.c_check.IsClosed Then
                lordetra.ui.UI.Error("Данный пакет уже нельзя вернуть в проверку, т.к. он уже закрыт.")
            Else
                If Not lordetra.ui.UI.QuestionImportant("Вы действительно хотите вернуть пакет в проверку?") Then Exit Sub
                Dim sqlsrc As New System.Collections.Specialized.StringCollection()
                Dim sourcedoc As New WareDocument(Me.c_check.Source)
                Dim closer As WareCheckCloser = WareCheckCloser.GetCloser(sourcedoc.Type)
                closer.PacketUnReady(c_check, sqlsrc)
                sqlsrc.Add("update [dbo].[WareCheck] set [wchReady] = null, [wchReadyUser] = null where [wchID] = " & Me.c_check.ID)
                If Program.Session.ExecuteCollection(sqlsrc) Then
                    Me.c_check.Reload()
                    RefreshLockState()
                Else
                    lordetra.ui.UI.Error(Program.Session.LastException)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the check report as a child of the main window, passing the packet ID as its `docid`
    ''' parameter.
    ''' </summary>
    Private Sub btnCompleteResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompleteResults.Click
        Dim frm As New soldaro.services.Reporting.frmReport
        Dim ps As New Collection
        Dim p As soldaro.services.Reporting.frmReport.ReportSettings.ReportParams
        p = New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("docid", c_check.ID)
        ps.Add(p)
        With frm
            .LoadReport(".\reports\repWareCheckReport.rpt", Program.Session, ps)
            .Text = "Отчет №" & Me.c_check.ID
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' The button is disabled and `DoEvents` lets it repaint before the reload and reopening start.
    ''' A user without the `wh_check_uncomplete` right gets an exception rather than a message.
    ''' `RefreshLockState` sets the controls again at the end whether or not `DoOpen` succeeds.
    ''' </summary>
    Private Sub btnUnClosePacket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnClosePacket.Click
        btnUnClosePacket.Enabled = False
        Application.DoEvents()
        Me.c_check.Reload()
        If Not Me.c_check.IsClosed Then
            lordetra.ui.UI.Warning("Пакет еще не помечен как закрытый")
            Me.RefreshLockState()
            Exit Sub
        End If
        Dim sdoc As New WareDocument(Me.c_check.Source)
        Dim closer As soldaro.shop.WareCheckCloser = WareCheckCloser.GetCloser(sdoc.Type)
        If closer Is Nothing Then
            UI.Error(String.Format("Документ с типом [{0}] не поддерживает механизм закрытия.", sdoc.GetDefinition().Name))
            Exit Sub
        End If
        If soldaro.pos.Rights.GetRight("wh_check_uncomplete", {"True"}, "открытие пакета проверки №" & Me.c_check.ID) <> "True" Then
            Throw New Exception("Нет доступа на открытие закрытых пакетов проверки")
        End If
        If closer.DoOpen(Me.c_check) Then
            Me.c_check.Reload()
            Me.ReloadItems()
        End If
        Me.RefreshLockState()
    End Sub

#End Region

    Private Sub btnSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSource.Click
        Dim doc As New WareDocument(Me.c_check.Source)
        ' An ID of 0 after loading means the source document could not be found.
        If doc.ID = 0 Then
            lordetra.ui.UI.Error("Исходный документ не найден")
        Else
            doc.OpenMe()
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a weight-related cell stores that row where the context-menu command expects
    ''' it, then runs the same weighing code.
    ''' </summary>
    Private Sub SetWeight(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        celldataRowTemplate1Column114.DoubleClick, _
        celldataRowTemplate1Column115.DoubleClick, _
        celldataRowTemplate1Column116.DoubleClick

        Me.ctxItem.Tag = sender.ParentRow
        Me.btnWeight_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The body is compiled only when `ARTER` is not defined, and it applies only to goods of type
    ''' `Good`.
    ''' </summary>
    Private Sub btnWeight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeight.Click
#If Not ARTER Then
        If DevisionServices.CurrentDevice.Scales = "" Then
            lordetra.ui.UI.Warning("Не настроено весовое оборудование")
            Exit Sub
        End If
        Dim r As DataRow = Me.ctxItem.Tag
        Dim gd As New GoodData(CInt(r.Cells("itmCode").Value))
        If gd.Type <> Good.Types.Good Then Exit Sub
        Dim w As Double = soldaro.device.client.WeightScales.GetWeight(DevisionServices.CurrentDevice.Scales)
        ' A reading of -1 saves the good as large with weight 0. A positive reading saves the
        ' weight and clears the large flag. A reading of 0, or any other negative value, leaves
        ' the good and the grid untouched.
        If w = -1 Then
            'Проверка на габаритность
            With gd
                .Weight = 0
                .IsLarge = True
                .Save()
            End With
        ElseIf w > 0 Then
            'Запись веса
            With gd
                .IsLarge = False
                .Weight = w
                .Save()
            End With
        Else
            Exit Sub
        End If
        'Записываем вес и габаритность в таблицу
        r.Cells("itmWeight").Value = Math.Round(gd.Weight / 1000, 3, MidpointRounding.AwayFromZero)
        If gd.IsLarge Then
            r.Cells("itmIsLarge").Value = Me.img_IsLarge
        Else
            r.Cells("itmIsLarge").Value = Nothing
        End If
        If gd.IsGlass Then
            r.Cells("itmIsGlass").Value = Me.img_IsGlass
        Else
            r.Cells("itmIsGlass").Value = Nothing
        End If
#End If
    End Sub

    ''' <summary>
    ''' When the sizer dialog is cancelled nothing changes. Otherwise the grid row takes the
    ''' measured volume and the current large and glass flags.
    ''' </summary>
    Private Sub btnSizer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSizer.Click
#If Not ARTER Then
        Dim ctx As DataRow = Me.ctxItem.Tag
        Dim gd As New GoodData(CInt(ctx.Cells("itmCode").Value))
        If gd.Type <> Good.Types.Good Then Exit Sub
        Dim gs As New frmGoodSizer
        If Not gs.MeasureGood(gd) Then Exit Sub
        ctx.Cells("itmVolume").Value = gd.VolumeM3
        If gd.IsLarge Then
            ctx.Cells("itmIsLarge").Value = Me.img_IsLarge
        Else
            ctx.Cells("itmIsLarge").Value = Nothing
        End If
        If gd.IsGlass Then
            ctx.Cells("itmIsGlass").Value = Me.img_IsGlass
        Else
            ctx.Cells("itmIsGlass").Value = Nothing
        End If
#End If
    End Sub

    ''' <summary>
    ''' Double-clicking the volume cell targets that row and runs the sizer command, just as
    ''' `SetWeight` does for weighing.
    ''' </summary>
    Private Sub SetSizes(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column117.DoubleClick
        Me.ctxItem.Tag = sender.ParentRow
        Me.btnSizer_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Adds a history row for a newly recorded count. The row is selected and scrolled into view
    ''' only while the history tab is the selected one.
    ''' </summary>
    Private Sub c_check_NewAction(ByVal id As Integer) Handles c_check.NewAction
        Dim co As New CountData(id)
        Dim r As DataRow = Me.grdHistory.DataRows.AddNew
        r.Tag = co
        Me.DrawHistoryRow(r)
        If Me.TabControl1.SelectedTab Is Me.tapHistory Then
            Me.grdHistory.SelectedRows.Clear()
            Me.grdHistory.SelectedRows.Add(r)
            r.BringIntoView()
        End If
    End Sub

    Private Sub btnSearchInternet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchInternet.Click
        Dim ie As New soldaro.pos.frmWebBrowser
        Dim itm As String = Me.ctxItem.Tag.Cells("itmArt").Value
        With ie
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Text = "Поиск"
            .Show()
            .Navigate(String.Format("https://www.google.com/search?tbm=isch&q={0}&gws_rd=ssl", System.Net.WebUtility.UrlEncode(itm)))
        End With
    End Sub

#End Region


#Region " Вспомогательные функции  "

    ''' <summary>
    ''' Fills a history row from the `CountData` held in its Tag and shows negative counts on a
    ''' khaki background. The source label comes from `c_sources`, which must contain every source
    ''' value. `EndEdit` commits the cell values.
    ''' </summary>
    Private Sub DrawHistoryRow(ByVal r As DataRow)
        Dim co As CountData = r.Tag
        With r
            .Cells("hisID").Value = co.ID
            .Cells("hisCode").Value = co.Code
            With .Cells("hisCount")
                .Value = co.Count
                If co.Count < 0 Then .BackColor = Color.DarkKhaki
            End With
            .Cells("hisName").Value = co.Name
            .Cells("hisMode").Value = c_sources(co.Source)
            .Cells("hisData").Value = co.SourceData
            .Cells("hisAuthor").Value = co.Author
            .Cells("hisComputer").Value = co.Computer
            .Cells("hisDate").Value = co.DateTime
            .EndEdit()
        End With
    End Sub

    ''' <summary>
    ''' Appends one row per record of `warecheck_history` for this packet and does not clear
    ''' existing rows first. The `BeginInit`/`EndInit` pair wraps the whole batch so the grid is
    ''' updated once.
    ''' </summary>
    Private Sub LoadHistory()
        Dim reader As SessionReader
        reader = Program.Session.ExecuteReader("select * from dbo.warecheck_history where wceDocument = " & Me.c_check.ID)
        Me.grdHistory.BeginInit()
        Do While reader.Read
            Dim r As DataRow = Me.grdHistory.DataRows.AddNew
            r.Tag = New CountData(reader)
            Me.DrawHistoryRow(r)
        Loop
        reader.Close()
        Me.grdHistory.EndInit()
    End Sub

#End Region

End Class
