Imports System.Reflection
Imports NUnit.Framework
Imports soldaro.wms
Imports DevExpress.XtraBars.Ribbon

' 009 (warehouse queues and transport) joined as the POS joins it: its jobs from their ribbon entries
' (or other entry points) through its own classes and the database stand-in.
<TestFixture>
Public Class WmsTests
    Private s As soldaro.services.Session
    Private good, wh2, dev2 As Integer
    Private Const Flags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    <OneTimeSetUp>
    Public Sub LogOn()
        ' Opens one session that every test reuses and logs on with the default server; the
        ' session's last exception is shown if the logon fails.
        s = New soldaro.services.Session With {.ApplicationEx = "tests"}
        Assert.That(s.Login(soldaro.pos.Program.DefaultServer, "admin", "admin", "de"), [Is].True, s.LastException?.Message)
        ' Entry and role checks must pass before any module is connected, because the ribbon
        ' buttons that Click presses are checked for being enabled.
        Assert.That(soldaro.pos.GlobalAutentification.CanEnter(s) AndAlso soldaro.pos.GlobalAutentification.SetRole(s), [Is].True)
        ' A second warehouse and a division on it serve as the destination of every queue entry,
        ' so tests can tell destination data from division 1's.
        wh2 = CInt(s.QueryValue("insert into Warehouse (whName) values ('Склад Север') SELECT @@IDENTITY"))
        dev2 = CInt(s.QueryValue("insert into Devision (otdName, otdWarehouse) values ('Магазин Север', @p0) SELECT @@IDENTITY", wh2))
        ' Builds each concrete journal subclass that has a parameterless constructor from the
        ' three assemblies, skipping any type whose module a rights definition already holds, and
        ' orders them by Priority so they register and connect in priority order.
        For Each c In {GetType(soldaro.pos.classEmptyJournal).Assembly, GetType(soldaro.shop.connector).Assembly, GetType(Connector).Assembly}.SelectMany(Function(a) a.GetTypes()).
                Where(Function(t) t.IsSubclassOf(GetType(soldaro.pos.classEmptyJournal)) AndAlso Not t.IsAbstract AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing AndAlso
                      Not soldaro.pos.Rights.RightsDefinotions.Any(Function(d) d.Module IsNot Nothing AndAlso d.Module.GetType() Is t)).
                Select(Function(t) CType(Activator.CreateInstance(t), soldaro.pos.classEmptyJournal)).OrderBy(Function(x) x.Priority).ToList()
            soldaro.pos.Rights.RegisterModule(c)
            c.OnConnect()
        Next
        ' The private AuthoriseApplication builds the main window and its ribbon; it must run
        ' after the modules connect, or their ribbon entries would be missing.
        GetType(soldaro.pos.GlobalAutentification).GetMethod("AuthoriseApplication", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, {s})
        ' The window is shown so its ribbon items can be clicked and its MDI children exist.
        soldaro.pos.Program.PrimaryWindow.Show()
        ' The article gets the current tick count, so each run inserts a distinct article; the
        ' sale price of 5000 is what the write-off test multiplies by 3.
        good = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice) values (@p0, 'Аккумулятор', 5000) SELECT @@IDENTITY", "W-" & Now.Ticks))
    End Sub

    ''' <summary>A queue entry of 3 of the good from division src to division dst, in status st.</summary>
    Private Function Entry(st As Integer, src As Integer, dst As Integer) As Integer
        ' Maps a division to its warehouse, so the source and destination warehouse columns always
        ' match the divisions passed in.
        Dim w = Function(d As Integer) s.QueryValue("select otdWarehouse from Devision where otdID = @p0", d)
        Return CInt(s.QueryValue("insert into WMSQueueIO (queueSource, queueStatus, queueCode, queueCount, queueSourceWH, queueSourceDevision, queueDestinationWH, queueDestinationDevision) values (2, @p0, @p1, 3, @p2, @p3, @p4, @p5) SELECT @@IDENTITY",
                                 st, good, w(src), src, w(dst), dst))
    End Function

    Private Function Q(sql As String, ParamArray v As Object()) As Object
        Return s.QueryValue(sql, v)
    End Function

    ''' <summary>
    ''' Looks through every group of the one ribbon page with that text; Single throws if the
    ''' caption is missing or appears twice.
    ''' </summary>
    Private Function Click(caption As String) As Form
        Dim item = CType(soldaro.pos.Program.PrimaryWindow, RibbonForm).Ribbon.Pages.Cast(Of RibbonPage).Single(Function(p) p.Text = "Логистика").Groups.Cast(Of RibbonPageGroup).
            SelectMany(Function(g) g.ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink)).Select(Function(l) l.Item).Single(Function(i) i.Caption = caption)
        Assert.That(item.Enabled, [Is].True, caption)
        ' Snapshot of the open MDI children, so the window this click adds can be told from those
        ' already open.
        Dim before = soldaro.pos.Program.PrimaryWindow.MdiChildren.ToList()
        ' PerformClick is reached through reflection with the shared binding flags and run with no
        ' argument, as a user's click would.
        GetType(DevExpress.XtraBars.BarItem).GetMethod("PerformClick", Flags).Invoke(item, {Nothing})
        ' A newly opened child is returned if there is one; otherwise the active child, for clicks
        ' that reuse an open window. Clicks that open only a modal dialog return after it closes.
        Return If(soldaro.pos.Program.PrimaryWindow.MdiChildren.FirstOrDefault(Function(f) Not before.Contains(f)), soldaro.pos.Program.PrimaryWindow.ActiveMdiChild)
    End Function

    Private Shared Function Grid(c As Control) As Xceed.Grid.GridControl
        ' Finds the first control named grdItems at any depth; the indexing throws if there is
        ' none.
        Return CType(c.Controls.Find("grdItems", True)(0), Xceed.Grid.GridControl)
    End Function

    Private Shared Function Tags(c As Control) As List(Of Integer)
        ' Each data row's Tag holds the row's ID, so the result is the list of IDs the grid shows,
        ' in row order.
        Return Grid(c).DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CInt(r.Tag)).ToList()
    End Function

    Private Shared Sub Invoke(o As Object, name As String, ParamArray args As Object())
        ' Calls a method by name, private ones included, so event handlers can be run directly
        ' with a Nothing sender.
        o.GetType().GetMethod(name, Flags).Invoke(o, args)
    End Sub

    Private Shared Sub SetField(o As Object, name As String, v As Object)
        ' Sets a field by name, private ones included, to give a dialog the object it would
        ' otherwise receive from its caller.
        o.GetType().GetField(name, Flags).SetValue(o, v)
    End Sub

    ''' <summary>Runs act on the modal dialog of type T that the next call opens.</summary>
    Private Shared Sub WhenShown(Of T As Form)(act As Action(Of T))
        ' A form timer ticks on the UI thread even while a modal dialog runs its own message loop,
        ' so it can reach a dialog that blocks the calling code; it must be started before that
        ' call.
        Dim tm As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.OfType(Of T).FirstOrDefault()
                                ' Polls until the dialog exists and is visible, so act never sees
                                ' a form that is still loading.
                                If f Is Nothing OrElse Not f.Visible Then Return
                                ' Stopped first so act runs only once, even if it takes longer
                                ' than a tick.
                                tm.Stop()
                                Try
                                    act(f)
                                Finally
                                    ' Closing in Finally lets ShowDialog return and the test carry
                                    ' on, even when act throws or leaves the dialog open.
                                    If f.Visible Then f.Close()
                                End Try
                            End Sub
        tm.Start()
    End Sub

    <Test>
    Public Sub OutgoingQueueListsOurEntriesAndLoadingPreparesTheCollected()
        ' Status 1, from division 1 to the second division; the outgoing list is expected to show
        ' it on opening.
        Dim id = Entry(1, 1, dev2)
        Dim frm = Click("Исходящая очередь")
        Assert.That(frm, [Is].InstanceOf(Of frmOutput))
        Assert.That(Tags(frm), Has.Member(id))
        frm.Close()
        ' A second entry is marked collected; opening the loading window alone must move it to
        ' status 3, as the check below reads it right after the click.
        Dim collected = Entry(1, 1, dev2)
        s.QueryExecute("update WMSQueueIO set queueCollected = now() where queueID = @p0", collected)
        frm = Click("Погрузка товара")
        Assert.That(frm, [Is].InstanceOf(Of frmQueueDirectLoading))
        Assert.That(Q("select queueStatus from WMSQueueIO where queueID = @p0", collected), [Is].EqualTo(3))
        frm.Close()
    End Sub

    <Test>
    Public Sub OutgoingLabelNamesTheDestinationWarehouseAndDivision()
        Dim id = Entry(1, 1, dev2)
        Dim frm = Click("Исходящая очередь")
        Dim ctrl = frm.Controls.Find("ctrlQueue", True)(0)
        ' Selects just our row, so the label dialog is filled from this entry's destination.
        Grid(ctrl).SelectedRows.Add(Grid(ctrl).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = id))
        Dim wh As String = Nothing
        ' Registered before the button handler, because the handler blocks in the dialog; the
        ' value is read from the grid row whose first cell is "warehouse".
        WhenShown(Of soldaro.device.client.LabelDialog)(Sub(f) wh = f.Controls.OfType(Of DataGridView).Single().Rows.Cast(Of DataGridViewRow).
                                                            Single(Function(r) CStr(r.Cells(0).Value) = "warehouse").Cells(1).Value)
        Invoke(ctrl, "btnOnePerGood_Click", Nothing, EventArgs.Empty)
        ' The expected text is the warehouse and division names inserted in LogOn, joined by " /
        ' ".
        Assert.That(wh, [Is].EqualTo("Склад Север / Магазин Север"))
        frm.Close()
    End Sub

    <Test>
    Public Sub DiscardedEntryLeavesTheOutgoingQueue()
        ' Status 2 entries are not in the default list, so the control is switched to status 2 and
        ' reloaded before the row can be found.
        Dim id = Entry(2, 1, dev2)
        Dim frm = Click("Исходящая очередь")
        Dim ctrl = frm.Controls.Find("ctrlQueue", True)(0)
        ctrl.GetType().GetMethod("SwitchStatus").Invoke(ctrl, {2})
        ctrl.GetType().GetMethod("LoadItems", Type.EmptyTypes).Invoke(ctrl, Nothing)
        Grid(ctrl).SelectedRows.Add(Grid(ctrl).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = id))
        ' The confirmation dialog is found by its window title and answered by the button whose
        ' text, without its accelerator ampersand, is Yes; the timer runs before the handler
        ' because the handler waits on that dialog.
        Dim tm As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                Dim q = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.Text = "Вопрос")
                                If q Is Nothing Then Return
                                tm.Stop() : q.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Yes").PerformClick()
                            End Sub
        tm.Start()
        Invoke(ctrl, "btnDiscard_Click", Nothing, EventArgs.Empty)
        ' The row must be gone from the reloaded grid and the entry must carry a completion time;
        ' in this SQL dialect a comparison yields 1 or 0.
        Assert.That(Tags(ctrl), Has.No.Member(id))
        Assert.That(Q("select queueCompleted is not null from WMSQueueIO where queueID = @p0", id), [Is].EqualTo(1))
        frm.Close()
    End Sub

    <Test>
    Public Sub OutgoingQueueFilterRowFiltersTheOpenedList()
        ' Two entries, so the filter has something to remove: other is listed before filtering and
        ' must not be after.
        Dim id = Entry(1, 1, dev2), other = Entry(1, 1, dev2)
        Dim frm = Click("Исходящая очередь")
        Dim ctrl = frm.Controls.Find("ctrlQueue", True)(0)
        Assert.That(Tags(ctrl), Has.Member(other))
        ' The filter row is a non-public property read through reflection; typing the ID into its
        ' itmID cell filters the grid at once, as the rows are read on the next line.
        CType(ctrl.GetType().GetProperty("c_filterrow", Flags).GetValue(ctrl), soldaro.exceed.FilterRow).Row.Cells("itmID").Value = CStr(id)
        Dim listed = Tags(ctrl)
        frm.Close()
        ' Compared after closing the window, using the list captured before.
        Assert.That(listed, [Is].EqualTo({id}))
    End Sub

    <Test>
    Public Sub IncomingQueueListsArrivingEntriesAndUnloadedCompletesThem()
        ' Status 4, arriving from the second division to division 1, with a transit record tied to
        ' it through queueGUID, as a sent entry would have.
        Dim id = Entry(4, dev2, 1)
        s.QueryExecute("insert into WareTransitEntry (wteLink, wteDevision, wteGood, wteCount) select queueGUID, 1, queueCode, 3 from WMSQueueIO where queueID = @p0", id)
        Dim frm = Click("Входящая очередь")
        Assert.That(frm, [Is].InstanceOf(Of frmQueueIncoming))
        Dim ctrl = frm.Controls.Find("ctrlQueue", True)(0)
        ' Status 4 entries need the list switched and reloaded before the row is there.
        ctrl.GetType().GetMethod("SwitchStatus").Invoke(ctrl, {4})
        ctrl.GetType().GetMethod("LoadItems", Type.EmptyTypes).Invoke(ctrl, Nothing)
        Dim row = Grid(ctrl).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = id)
        Grid(ctrl).SelectedRows.Add(row)
        Invoke(ctrl, "btnUnloaded_Click", Nothing, EventArgs.Empty)
        ' Unloading must set status 5 and a completion time, giving "5:1", and remove the transit
        ' record that the join below counts.
        Assert.That(Q("select concat(queueStatus, ':', queueCompleted is not null) from WMSQueueIO where queueID = @p0", id), [Is].EqualTo("5:1"))
        Assert.That(Q("select count(*) from WareTransitEntry t inner join WMSQueueIO on queueGUID = wteLink where queueID = @p0", id), [Is].EqualTo(0))
        frm.Close()
    End Sub

    <Test>
    Public Sub QueueStateCountsOpenEntriesPerWarehouse()
        Entry(1, 1, dev2)
        Dim frm = Click("Состояние")
        ' The state window's rows are tagged with warehouse IDs; at least 1 rather than exactly 1,
        ' since entries from other tests also count toward the second warehouse.
        Dim row = Grid(frm).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = wh2)
        Assert.That(CDbl(row.Cells("itmInItems").Value), [Is].GreaterThanOrEqualTo(1))
        frm.Close()
    End Sub

    <Test>
    Public Sub LoadingCompleteSendsCollectedEntriesWithAnInternalMove()
        ' Status 3 is the collected state that loading prepares; the completion window is built
        ' directly and given manager 1 as its driver.
        Dim id = Entry(3, 1, dev2)
        Dim f As New frmLoadingComplete
        SetField(f, "c_driver", soldaro.pos.ManagersService.ManagerByID(1))
        ' With no car chosen, this box lets OK go through without one.
        CType(f.Controls.Find("chkNoCar", True)(0), CheckBox).Checked = True
        Invoke(f, "btnOK_Click", Nothing, EventArgs.Empty)
        Assert.That(Q("select queueStatus from WMSQueueIO where queueID = @p0", id), [Is].EqualTo(4), s.LastException?.Message)
        ' Completion must write an internal move document of type 2000 whose entry links to the
        ' queue entry, and put the 3 units into the destination division.
        Assert.That(Q("select wdcType from WareDocuments inner join WareDocumentsEntry on wdeDocument = wdcID inner join WMSQueueIO on queueGUID = wdeLink where queueID = @p0", id), [Is].EqualTo(2000))
        Assert.That(Q("select sum(wioCount) from WareIO inner join WMSQueueIO on queueGUID = wioDirectLink where queueID = @p0 and wioDevision = @p1", id, dev2), [Is].EqualTo(3))
        ' Completion opens a report window; Single also checks that exactly one was opened.
        soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of soldaro.services.Reporting.frmReport).Single().Close()
    End Sub

    <Test>
    Public Sub SplitKeepsTheTotalAndReturnUndoesTheSending()
        ' A sent entry of 3; splitting off 1 must leave 2 on the original and create a new entry
        ' of 1 whose queueStatusEx names the original's ID.
        Dim id = Entry(4, 1, dev2)
        Dim sp As New frmQueueSplit
        SetField(sp, "qe", New soldaro.wms.ext.WMSQueueIO(id))
        CType(sp.Controls.Find("numCount", True)(0), NumericUpDown).Value = 1
        Invoke(sp, "btnOK_Click", Nothing, EventArgs.Empty)
        Assert.That(Q("select count(*) from WMSQueueIO where queueID = @p0 and queueCount = 2", id), [Is].EqualTo(1), s.LastException?.Message)
        Assert.That(Q("select count(*) from WMSQueueIO where queueCount = 1 and queueStatusEx = @p0", "Выделено из №" & id), [Is].EqualTo(1))
        ' A stock move of -2 at division 1 tied to the entry, so there is a sending for the return
        ' to undo.
        s.QueryExecute("insert into WareIO (wioDirectLink, wioGood, wioCount, wioDevision) select queueGUID, queueCode, -2, 1 from WMSQueueIO where queueID = @p0", id)
        Dim rt As New frmQueueReturn
        SetField(rt, "c_en", New soldaro.wms.ext.WMSQueueIO(id))
        Invoke(rt, "btnOK_Click", Nothing, EventArgs.Empty)
        ' The return sets status 7 with its reason text and deletes every stock move linked to the
        ' entry.
        Assert.That(Q("select concat(queueStatus, ' ', queueStatusEx) from WMSQueueIO where queueID = @p0", id), [Is].EqualTo("7 Возврат: Не приехало"))
        Assert.That(Q("select count(*) from WareIO inner join WMSQueueIO on queueGUID = wioDirectLink where queueID = @p0", id), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub SplittingASentEntrySplitsItsStockMovesAndTransit()
        Dim id = Entry(4, 1, dev2)
        ' Fakes a sending of 3: -3 at division 1 and +3 at the destination, plus a transit record
        ' of 3 at the destination.
        For Each d In {1, dev2}
            s.QueryExecute("insert into WareIO (wioDirectLink, wioGood, wioCount, wioDevision) select queueGUID, queueCode, @p1, @p2 from WMSQueueIO where queueID = @p0", id, If(d = 1, -3, 3), d)
        Next
        s.QueryExecute("insert into WareTransitEntry (wteLink, wteDevision, wteGood, wteCount) select queueGUID, @p1, queueCode, 3 from WMSQueueIO where queueID = @p0", id, dev2)
        Dim sp As New frmQueueSplit
        SetField(sp, "qe", New soldaro.wms.ext.WMSQueueIO(id))
        CType(sp.Controls.Find("numCount", True)(0), NumericUpDown).Value = 1
        Invoke(sp, "btnOK_Click", Nothing, EventArgs.Empty)
        ' The split-off part is found through the note it carries, "Выделено из №" followed by the
        ' original ID.
        Dim part = Q("select queueID from WMSQueueIO where queueStatusEx = @p0", "Выделено из №" & id)
        ' For an entry, its stock sum at the destination and its transit sum, space-separated;
        ' splitting 1 off 3 gives "2 2" to the original and "1 1" to the part.
        Dim sent = Function(e As Object) Q("select concat((select sum(wioCount) from WareIO where wioDirectLink = queueGUID and wioDevision = @p1), ' ', (select sum(wteCount) from WareTransitEntry where wteLink = queueGUID)) from WMSQueueIO where queueID = @p0", e, dev2)
        Assert.That(sent(id), [Is].EqualTo("2 2"))
        Assert.That(sent(part), [Is].EqualTo("1 1"))
    End Sub

    <Test>
    Public Sub TaskWithNothingOutstandingClosesWithoutTheDialog()
        ' A new task on warehouse 1; Save gives it the ID the entry is tied to.
        Dim t As New WMSQueueTasks(0) With {.Title = "Сборка", .Warehouse = 1, .Manager = "admin", .Date = Now}
        Assert.That(t.Save(), [Is].True, s.LastException?.Message)
        ' A status 2 entry leaves nothing outstanding, so CheckTask must succeed and complete the
        ' task without showing its dialog; no dialog handler is set, so a dialog would block the
        ' test.
        Dim id = Entry(2, 1, dev2)
        s.QueryExecute("update WMSQueueIO set queueTask = @p0 where queueID = @p1", t.ID, id)
        Assert.That(New frmQueueTaskDifferents().CheckTask(CStr(t.ID)), [Is].True)
        Assert.That(Q("select qctCompleted is not null from WMSQueueTasks where qctID = @p0", t.ID), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub GoodsNotFoundByATaskAreWrittenOffInStockAndMoney()
        Dim t As New WMSQueueTasks(0) With {.Title = "Сборка", .Warehouse = 1, .Manager = "admin", .Date = Now}
        Assert.That(t.Save(), [Is].True, s.LastException?.Message)
        ' A status 1 entry is still outstanding, so CheckTask shows the differences dialog, whose
        ' OK writes the goods off.
        Dim id = Entry(1, 1, dev2)
        s.QueryExecute("update WMSQueueIO set queueTask = @p0 where queueID = @p1", t.ID, id)
        WhenShown(Of frmQueueTaskDifferents)(Sub(f) Invoke(f, "btnOK_Click", Nothing, EventArgs.Empty))
        Dim mb As New Windows.Forms.Timer With {.Interval = 300} ' a refused OK shows its error: close it, so the test fails instead of waiting
        AddHandler mb.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "MessageBoxForm").ToList().ForEach(Sub(x) x.Close())
        mb.Start()
        Try
            ' The message box closer stops in Finally, so it cannot act on later tests.
            Assert.That(New frmQueueTaskDifferents().CheckTask(CStr(t.ID)), [Is].True, s.LastException?.Message)
        Finally
            mb.Stop()
        End Try
        Dim g = Q("select qctGUID from WMSQueueTasks where qctID = @p0", t.ID)
        ' The write-off is linked through the task's GUID: 3 units out of division 1, and 3 × 5000
        ' = 15000 out in money, both negative.
        Assert.That(Q("select concat(sum(wioCount), ' ', min(wioDevision)) from WareIO where wioLink = @p0", g), [Is].EqualTo("-3 1"))
        Assert.That(Q("select concat(sum(pioSum), ' ', min(pioDevision)) from MoneyIO where pioLink = @p0", g), [Is].EqualTo("-15000 1"))
        Assert.That(Q("select queueDiscarded is not null from WMSQueueIO where queueID = @p0", id), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub ScanningWABarcodeTogglesCollected()
        Dim id = Entry(1, 1, dev2)
        ' A barcode of "DE:WA:" and the entry ID; one scan takes queueCollected from empty to set.
        soldaro.pos.GlobalBarcode.OnBarcodeEmulation("DE:WA:" & id)
        Assert.That(Q("select queueCollected is not null from WMSQueueIO where queueID = @p0", id), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub NewRouteIsTheUsersAndTakesStops()
        Dim frm = Click("Новый маршрут")
        Assert.That(frm, [Is].InstanceOf(Of frmWMSTrack))
        Dim t = CType(frm, frmWMSTrack).Track
        ' A new route's driver is manager 1, the user logged on here.
        Assert.That(Q("select wmstDriver from WMSTracks where wmstID = @p0", t.ID), [Is].EqualTo(1))
        Dim menu = CType(frm.Controls.Find("toolPrimary", True)(0), ToolStrip).Items.OfType(Of ToolStripDropDownButton).Single(Function(m) m.Name = "mnuAddPoint")
        ' The add-stop menu items carry a warehouse in Tag, read late-bound for its ID.
        Dim point = menu.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Tag.ID = wh2)
        Invoke(frm, "mnuAddPoint_DropDownItemClicked", menu, New ToolStripItemClickedEventArgs(point))
        ' Adding a stop must show in the route object and be stored with the warehouse as its
        ' point.
        Assert.That(t.Items.Count, [Is].EqualTo(1))
        Assert.That(Q("select wmtePoint from WMSTrackEntry where wmteTrack = @p0", t.ID), [Is].EqualTo(wh2))
        frm.Close()
    End Sub

    ''' <summary>A new route's window with a stop at each of the warehouses made at these coordinates, and their IDs.</summary>
    Private Function Route(ByRef whs As Integer(), ParamArray coords As String()) As frmWMSTrack
        ' Each coordinate string gets its own warehouse; the IDs come back through whs in the same
        ' order.
        whs = coords.Select(Function(c) CInt(Q("insert into Warehouse (whName, whCoords) values ('Остановка', @p0) SELECT @@IDENTITY", c))).ToArray()
        ' Reloads the warehouse list before the window opens, as the menu items are then looked up
        ' by these new IDs.
        soldaro.pos.Warehouse.GetWarehouses(True)
        Dim frm = CType(Click("Новый маршрут"), frmWMSTrack)
        Dim menu = CType(frm.Controls.Find("toolPrimary", True)(0), ToolStrip).Items.OfType(Of ToolStripDropDownButton).Single(Function(m) m.Name = "mnuAddPoint")
        For Each w In whs
            ' Stops are added in coordinate order, so whs(i) ends up at position i.
            Invoke(frm, "mnuAddPoint_DropDownItemClicked", menu, New ToolStripItemClickedEventArgs(menu.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Tag.ID = w)))
        Next
        Return frm
    End Function

    ''' <summary>Selects the stop at warehouse wh and clicks the route window's button.</summary>
    Private Sub StopAction(frm As frmWMSTrack, wh As Integer, button As String)
        ' Cleared first so the button acts on this one stop only.
        Grid(frm).SelectedRows.Clear()
        ' Rows are tagged with route entries, whose Point is the stop's warehouse.
        Grid(frm).SelectedRows.Add(Grid(frm).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) r.Tag.Point = wh))
        Invoke(frm, button, Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>The route's stops as stored, in order: "warehouse:position:leg metres" for each.</summary>
    Private Function Stops(t As WMSTracks) As String
        ' Comma-joined in position order, with the entry ID breaking ties, so a test can compare
        ' the whole route as one string.
        Return CStr(Q("select group_concat(concat(wmtePoint, ':', wmtePosition, ':', wmteDistance) order by wmtePosition, wmteID) from WMSTrackEntry where wmteTrack = @p0", t.ID))
    End Function

    Private Shared Function Leg(t As WMSTracks, a As Integer, b As Integer) As Integer
        ' Only the first entry carries the route, so the distance can use the route's data.
        Return WMSTracks.GetDistance(New WMSTrackEntry(0) With {.Track = t.ID, .Point = a}, New WMSTrackEntry(0) With {.Point = b}).Distance
    End Function

    <Test>
    Public Sub DeletingAMiddleStopRenumbersTheRestAndMeasuresTheNewLeg()
        Dim w As Integer() = Nothing
        Dim frm = Route(w, "55.7558, 37.6173", "56.8587, 35.9176", "59.9343, 30.3351")
        StopAction(frm, w(1), "btnDeletepoint_Click")
        ' Deleting the middle stop of three moves the last stop to position 1 and measures its leg
        ' from the first stop; the first stop's leg stays 0.
        Assert.That(Stops(frm.Track), [Is].EqualTo($"{w(0)}:0:0,{w(2)}:1:{Leg(frm.Track, w(0), w(2))}"))
        frm.Close()
    End Sub

    <Test>
    Public Sub MovingStopsDownAndUpMeasuresTheLegsAroundThem()
        Dim w As Integer() = Nothing
        Dim frm = Route(w, "55.7558, 37.6173", "56.8587, 35.9176", "59.9343, 30.3351")
        Dim t = frm.Track
        StopAction(frm, w(0), "btnDown_Click")
        ' Moving the first stop down swaps it with the second: order w1, w0, w2 at positions 0 to
        ' 2, with both legs after the first measured again.
        Assert.That(Stops(t), [Is].EqualTo($"{w(1)}:0:0,{w(0)}:1:{Leg(t, w(1), w(0))},{w(2)}:2:{Leg(t, w(0), w(2))}"))
        StopAction(frm, w(2), "btnUp_Click")
        ' Moving the last stop up swaps it with w0: order w1, w2, w0.
        Assert.That(Stops(t), [Is].EqualTo($"{w(1)}:0:0,{w(2)}:1:{Leg(t, w(1), w(2))},{w(0)}:2:{Leg(t, w(2), w(0))}"))
        frm.Close()
    End Sub

    <Test>
    Public Sub LegIsTheGreatCircleDistanceAtTheCarsSpeed()
        Dim w = Function(c As String) CInt(Q("insert into Warehouse (whName, whCoords) values ('Точка', @p0) SELECT @@IDENTITY", c))
        Dim a = w("55.7558, 37.6173"), b = w("59.9343, 30.3351")
        soldaro.pos.Warehouse.GetWarehouses(True)
        ' At an average speed of 60 km/h, that is 60 / 3.6 ≈ 16.67 m/s.
        Dim car As New WMSCars With {.Title = "Фура", .AvgSpeed = 60}
        Assert.That(car.Save(), [Is].True, s.LastException?.Message)
        Dim t As New WMSTracks(0) With {.Car = car.ID}
        Assert.That(t.Save(Nothing), [Is].True)
        Dim d = WMSTracks.GetDistance(New WMSTrackEntry(0) With {.Track = t.ID, .Point = a}, New WMSTrackEntry(0) With {.Point = b})
        ' The two coordinates lie about 635 km apart on the great circle, so the range is 630 000
        ' to 640 000 m.
        Assert.That(d.Distance, [Is].InRange(630000, 640000))
        ' Time is distance over speed in seconds: 635 000 / 16.67 gives about 38 100.
        Assert.That(d.Time, [Is].EqualTo(CInt(d.Distance / (60 / 3.6))))
    End Sub

    <Test>
    Public Sub TransportDirectoryEditsAndListsCars()
        Dim car As New WMSCars With {.Title = "Газель"}
        ' The car dialog is modal, so its title is typed and OK pressed from the timer; Edit must
        ' then report True.
        WhenShown(Of frmWMSCar)(Sub(f)
                                    CType(f.Controls.Find("txtTitle", True)(0), TextBox).Text = "Газель 3302"
                                    CType(f.Controls.Find("btnOK", True)(0), Button).PerformClick()
                                End Sub)
        Assert.That(New frmWMSCar().Edit(car), [Is].True)
        Dim listed As New List(Of String)
        ' The ribbon entry opens the car list as a modal dialog, so its items are read from the
        ' timer before it closes and Click returns.
        WhenShown(Of frmWMSCars)(Sub(f) listed.AddRange(CType(f.Controls.Find("lstItems", True)(0), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.Text)))
        Click("Транспорт")
        Assert.That(listed, Has.Member("Газель 3302"))
    End Sub

    <Test>
    Public Sub RouteScenarioSendsGoodsThroughItsDivision()
        Dim via = CInt(Q("insert into Devision (otdName, otdWarehouse) values ('Хаб', @p0) SELECT @@IDENTITY", wh2))
        ' A chain from division 1 to the second division that goes through a new hub division on
        ' the second warehouse.
        Dim c As New WMSChains(0) With {.SourceWH = 1, .SourceDevision = 1, .DestinationWH = wh2, .DestinationDevision = dev2, .Via = via}
        Assert.That(c.Save(), [Is].True, s.LastException?.Message)
        ' The database function must give the hub as the next division on that chain.
        Assert.That(Q("select wms_GetChainNextDevision(1, @p0, 2)", dev2), [Is].EqualTo(via))
        Dim frm = Click("Маршруты")
        ' The window's list items carry WMSChains objects in Tag, matched by ID.
        Assert.That(CType(frm.Controls.Find("lstItems", True)(0), ListView).Items.Cast(Of ListViewItem).Select(Function(i) CType(i.Tag, WMSChains).ID), Has.Member(c.ID))
        frm.Close()
    End Sub

    <Test>
    Public Sub RouteCheckWindowClosesWithItsCloseButton()
        Dim frm = Click("Маршруты")
        ' The check window opens modally from the button handler, so the timer presses its close
        ' button while the handler waits.
        Dim tm As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.OfType(Of frmMoveChainTest).FirstOrDefault(Function(x) x.Visible)
                                If f Is Nothing Then Return
                                tm.Stop() : CType(f.Controls.Find("btnClose", True)(0), Button).PerformClick()
                            End Sub
        tm.Start()
        Invoke(frm, "btnTest_Click", Nothing, EventArgs.Empty)
        ' Once the handler returns, no check window may stay visible.
        Assert.That(Application.OpenForms.OfType(Of frmMoveChainTest).Any(Function(f) f.Visible), [Is].False)
        frm.Close()
    End Sub

    <Test>
    Public Sub RouteAssignmentsJournalListsRoutes()
        ' Saved with a driver; the journal's rows are tagged with route IDs.
        Dim t As New WMSTracks(0) With {.Driver = 1}
        Assert.That(t.Save(Nothing), [Is].True)
        Dim frm = Click("Маршрутные задания")
        Assert.That(Tags(frm), Has.Member(t.ID))
        frm.Close()
    End Sub

    <Test>
    Public Sub InternalMoveOpensInItsWindowAndPostingSendsItsEntries()
        Dim id = Entry(3, 1, dev2)
        ' 100 units of stock at division 1, so posting the move has stock to send.
        s.QueryExecute("insert into WareIO (wioGood, wioCount, wioDevision) values (@p0, 100, 1)", good)
        ' An internal move document of type 2000 with one entry of -3 at division 1, linked to the
        ' queue entry through queueGUID.
        Dim doc As New soldaro.shop.WareDocument(0, Nothing) With {.Type = 2000, .Comment = "Перемещение"}
        Assert.That(doc.Save(Nothing), [Is].True, s.LastException?.Message)
        s.QueryExecute("insert into WareDocumentsEntry (wdeDocument, wdeDevision, wdeCode, wdeCount, wdeLink) select @p0, 1, queueCode, -3, queueGUID from WMSQueueIO where queueID = @p1", doc.ID, id)
        Dim t As New WareIODocumentWMSMoving
        ' Opening it must show the dedicated move window as an MDI child; Single also checks that
        ' there is one.
        t.Open(doc)
        Dim frm = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmWMSWareDocumentMoving).Single()
        frm.Close()
        ' The accept event fills e.sql with the posting statements; running them must move the
        ' linked entry from status 3 to 4.
        Dim e As New soldaro.shop.GlobalEvents.WareDocumentAcceptArgs With {.document = doc}
        soldaro.shop.GlobalEvents.OnWareDocumentCompleteAccept(e)
        Assert.That(s.ExecuteCollection(e.sql), [Is].True, s.LastException?.Message)
        Assert.That(Q("select queueStatus from WMSQueueIO where queueID = @p0", id), [Is].EqualTo(4))
    End Sub
End Class
