' Builds a pick-and-pack screen over the warehouse output queue (WMSQueueIO). It gathers a pack of
' up to 50 goods waiting in the queue, lets the user assign chosen goods to a worker as a new
' task, and then marks goods of chosen tasks as collected. DoCollect must run first: it sets
' c_isolated from the warehouse setting and rewrites the first condition of the shared filter, and
' every later query reads c_isolated. In isolated mode rows are limited to the current devision
' plus warehouse rows with no devision; otherwise they are limited to the whole current warehouse.
' The items grid has two modes: LoadGoodItems shows the unassigned pack with the assign menu, and
' LoadTask shows a task's goods with the Collected button.
Imports soldaro.shop
Imports soldaro.services
Imports soldaro.pos
Imports soldaro.services.Reporting
Imports soldaro.wms.ext
Imports taa.ui
Imports Xceed.Grid

Public Class frmOutputCollectPack
    ''' <summary>
    ''' Set only by DoCollect. It switches every query between devision-level scope and
    ''' warehouse-level scope.
    ''' </summary>
    Dim c_isolated As Boolean = False
    ''' <summary>
    ''' Comma-separated goods codes of the current pack, built by BuildQueuePack and used in the
    ''' "tvCode in (...)" clause of LoadGoodItems; empty when the queue has nothing to pack.
    ''' </summary>
    Dim c_ids As String = ""
    ''' <summary>
    ''' Shared conditions for queue rows that are ready to pack. Element 0 is a placeholder that
    ''' DoCollect overwrites with the source scope. The array is reused by BuildQueuePack and copied
    ''' as the base of the assignment update.
    ''' </summary>
    Dim filter() As String = {"queueTask is null",
                              "[queueStatus] = 1",
                              "[queueCompleted] is null",
                              "[queueCode] > 0",
                              "[queueCount] > 0.0",
                              "[queueCompleted] is null"}

    ''' <summary>
    ''' The call order matters: BuildQueuePack fills c_ids before LoadGoodItems reads it, and the
    ''' scope filter must be set before any loader runs.
    ''' </summary>
    Public Sub DoCollect()
        Dim daoWarehouse = New Warehouse(DevisionServices.CurrentDevision.Warehouse, Nothing)
        ' The warehouse extra value "endsisolation" must be exactly the text "True" to turn on
        ' isolated mode.
        If daoWarehouse.GetEx("endsisolation", "") = "True" Then
            c_isolated = True
            ' Isolated scope: rows of this devision, or rows from this warehouse that carry no
            ' devision at all.
            filter(0) = $"([queueSourceDevision] = {DevisionServices.CurrentDevision.ID} or ([queueSourceDevision] is null and [queueSourceWH] = {DevisionServices.CurrentDevision.Warehouse}))"
        Else
            filter(0) = $"[queueSourceWH] = {DevisionServices.CurrentDevision.Warehouse}"
        End If

        LoadTasks()
        LoadManagers()
        BuildQueuePack()
        LoadGoodItems()
        BuildTree()
    End Sub

    Private Sub BuildTree()
        Dim rdr As SessionReader = Nothing
        ' The conditions exclude the current warehouse, so the tree lists only other warehouses
        ' and their devisions. The second, empty slot is passed to GetFilter unchanged.
        Dim condotions() As String = {$"whID <> {DevisionServices.CurrentDevision.Warehouse}", ""}

        ' Only active devisions whose otdType is not 2 are joined, so warehouses without such a
        ' devision do not appear.
        rdr = Program.Session.ExecuteReader($"select * from [dbo].[Warehouse] 
                                                                        inner join Towns on townID = whTown
                                                                        inner join Devision on otdWarehouse = whID and otdActive = 1 and otdType <> 2
                                                                       {GetFilter(condotions)} order by townOrder, townID, [whShotName], whID, otdName", True, Nothing)
        Dim townNode As TreeNode = Nothing
        ' Starting at -1 makes the first row always open a new town node.
        Dim townID As Integer = -1
        Dim warehouseNode As TreeNode = Nothing
        Dim warehouseID As Integer = 0

        treeObjects.BeginUpdate()
        While rdr.Read()
            ' Grouping depends on the "order by townOrder, townID, ..., whID" clause: a new town
            ' or warehouse node is opened only when the ID changes from the previous row, so rows
            ' of one group must be adjacent.
            If rdr("townID") <> townID Then
                townID = rdr("townID")
                Dim n = New Towns(rdr)
                Dim node = New TreeNode(n.Title)
                node.Tag = n
                townNode = node
                treeObjects.Nodes.Add(townNode)

            End If

            If warehouseID <> rdr("whID") Then
                warehouseID = rdr("whID")
                Dim n = New Warehouse(rdr)
                Dim node = New TreeNode(rdr("whName"))
                node.Tag = n
                warehouseNode = node
                townNode.Nodes.Add(warehouseNode)
            End If

            ' Each row is one devision and becomes a leaf under the current warehouse node, with
            ' the devision object kept in Tag.
            Dim d = New shop.Devision(rdr)
            warehouseNode.Nodes.Add(d.Name).Tag = d
        End While
        rdr.Close()
        treeObjects.EndUpdate()
    End Sub

    Private Sub LoadManagers()
        Dim rdr As SessionReader = Nothing
        ' Only managers flagged as workers are offered. The first slot is filled below with the
        ' scope condition.
        Dim condotions() As String = {"", "mngIsWorker = 1"}
        If c_isolated Then
            condotions(0) = $"mngOtdel = {DevisionServices.CurrentDevision.ID}"
        Else
            ' Non-isolated mode offers workers from every devision that belongs to the current
            ' warehouse.
            condotions(0) = $"mngOtdel in (select otdID from Devision where otdWarehouse = {DevisionServices.CurrentDevision.Warehouse})"
        End If

        rdr = Program.Session.ExecuteReader($"select * from Managers {GetFilter(condotions)} order by mngName", False, Nothing)

        While rdr.Read()
            Dim m = New Manager(rdr)
            ' Each menu item keeps its Manager in Tag; mnuAssignTo_DropDownItemClicked reads it to
            ' set the task's manager.
            mnuAssignTo.DropDownItems.Add(m.Name).Tag = m
        End While
        rdr.Close()
    End Sub

    Private Sub BuildQueuePack()
        ' Queue preparation for the current warehouse runs before the pack is read, so the select
        ' sees its result.
        QueueServices.PrepareQueueToLoading(DevisionServices.CurrentDevision.Warehouse)

        ' Rows with queueMust come first, then rows by priority. At most 200 rows are read because
        ' one good can occupy many rows.
        Dim rdr As SessionReader = Program.Session.ExecuteReader($"select top 200 queueCode from [dbo].[WMSQueueIO] {GetFilter(filter)} order by [queueMust] desc, [queuePriority]", False, Nothing)

        Dim codes = New Collection()
        While rdr.Read()
            ' The Collection is keyed by the code, so a good is added once however many queue rows
            ' it has. For example, rows with codes 7, 7 and 12 give two entries.
            If Not codes.Contains(rdr("queueCode")) Then
                codes.Add(rdr("queueCode"), rdr("queueCode"))
                ' The pack stops at 50 distinct goods even if more rows remain in the reader.
                If codes.Count = 50 Then
                    Exit While
                End If
            End If
        End While
        rdr.Close()

        ' Joins the codes into an SQL list. For example, codes 7 and 12 give "7,12". When no rows
        ' are found c_ids stays empty, and LoadGoodItems shows an empty grid.
        c_ids = ""
        For Each i As Integer In codes
            c_ids &= If(c_ids = "", "", ",") & i
        Next
    End Sub

    Private Sub LoadGoodItems()
        grdItems.BeginInit()
        grdItems.DataRows.Clear()

        ' Switches the items grid to pack mode: goods can be assigned but not marked collected.
        mnuAssignTo.Visible = True
        btnCollected.Visible = False
        If c_ids <> "" Then
            Dim filterString = ""
            If c_isolated Then
                filterString = $"and ((queueSourceWH = {DevisionServices.CurrentDevision.Warehouse} and [queueSourceDevision] is null) or ([queueSourceDevision] = {DevisionServices.CurrentDevision.ID}))"
            Else
                filterString = $"and queueSourceWH = {DevisionServices.CurrentDevision.Warehouse}"
            End If

            ' Quantities are summed per good over every open, undiscarded, unassigned queue row in
            ' scope. The outer "tvCode in" keeps only goods in the current pack.
            Dim rdr As SessionReader = Program.Session.ExecuteReader($"select tvCode, tvName, queueCount from Goods
inner join (select [queueCode], sum([queueCount]) as [queueCount] from [dbo].[WMSQueueIO] where [queueDiscarded] is null and [queueCompleted] is null and [queueCode] > 0 and [queueTask] is null {filterString} group by queueCode) counts on queueCode  = tvCode
where tvCode in ({c_ids})
order by tvName", False, Nothing)
            While rdr.Read()
                Dim row As DataRow = grdItems.DataRows.AddNew()
                row.Cells("itmCode").Value = CInt(rdr("tvCode"))
                row.Cells("itmName").Value = CStr(rdr("tvName"))
                ' Rounds to two decimals away from zero. For example, 0.125 shows as 0.13, where
                ' banker's rounding would give 0.12.
                row.Cells("itmCount").Value = CDbl(Math.Round(rdr("queueCount"), 2, MidpointRounding.AwayFromZero))
                row.EndEdit()
            End While
            rdr.Close()

        End If
        grdItems.EndInit()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the pack from the current queue state and reloads the items grid. The tasks grid is
    ''' left as is.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        BuildQueuePack()
        LoadGoodItems()
    End Sub

    Private Sub mnuAssignTo_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles mnuAssignTo.DropDownItemClicked
        ' Only the per-good tab assigns goods. The per-destination tab shows an error message
        ' instead.
        If tabSource.SelectedTabPage Is tapPerGood Then
            If grdItems.SelectedRows.Count = 0 Then
                Return
            End If

            Dim condition As String = ""
            Dim assignedItems As New List(Of DataRow)
            ' SelectedRows can also hold rows that are not DataRow (for example group rows), so
            ' only data rows add codes.
            For Each r In grdItems.SelectedRows
                If TypeOf r Is DataRow Then
                    condition &= If(condition = "", "", ",") & r.Cells("itmCode").Value
                    assignedItems.Add(r)
                End If
            Next
            If condition <> "" Then
                Dim m = CType(e.ClickedItem.Tag, Manager)
                ' A new task is created with ID 0 and gets its ID from Save. The queue rows are
                ' tied to it only after Save returns True.
                Dim task = New WMSQueueTasks(0, Nothing)
                With task
                    .Manager = m.UID
                    If Not c_isolated Then
                        ' Outside isolated mode the task gets devision 0 instead of the current
                        ' devision.
                        .Devision = 0
                    End If

                    If .Save(Nothing) Then
                        ' An upper bound of filter.Length + 2 gives three extra slots. With six
                        ' base conditions this is nine entries: indices 0–5 are copied, 6
                        ' restricts to unassigned rows, 7 restricts to the chosen codes, and 8
                        ' restricts to the source scope.
                        Dim whFilter(filter.Length + 2) As String
                        Array.Copy(filter, whFilter, filter.Length)
                        whFilter(filter.Length) = "[queueTask] is null"
                        whFilter(filter.Length + 1) = $"[queueCode] in ({condition})"
                        If c_isolated Then
                            whFilter(filter.Length + 2) = $"((queueSourceWH = {DevisionServices.CurrentDevision.Warehouse} and [queueSourceDevision] is null) or ([queueSourceDevision] = {DevisionServices.CurrentDevision.ID}))"
                        Else
                            whFilter(filter.Length + 2) = $"queueSourceWH = {DevisionServices.CurrentDevision.Warehouse}"
                        End If

                        ' Moves the matching queue rows to status 6, stamps the time and SQL
                        ' login, writes the task number into queueStatusEx and links the rows to
                        ' the task through queueTask.
                        Program.Session.Execute($"update [dbo].[WMSQueueIO] set [queueStatus] = 6, [queueStatusDate] = getdate(), [queueStatusAuthor] = suser_sname(), [queueStatusEx] = 'Задача {task.ID}', [queueTask] = {.ID}{GetFilter(whFilter)}", False, Nothing)

                        ' Execute reports failure through LastException instead of throwing, so
                        ' the grid changes only if the update succeeded.
                        If Program.Session.LastException Is Nothing Then
                            ' Assigned goods leave the pack grid, and the tasks grid is reloaded
                            ' so the new task and its count appear.
                            For Each row In assignedItems
                                row.Remove()
                            Next
                            assignedItems = Nothing
                            GC.Collect()
                            LoadTasks()
                        Else
                            UI.Error(Program.Session.LastException, Nothing)
                        End If
                    End If
                End With
            End If
        ElseIf tabSource.SelectedTabPage Is tapPerDest Then
            UI.Error("Не реализовано", Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Updates counts in grid rows already present instead of rebuilding the grid. Tasks not
    ''' returned, for example completed ones, keep their old values.
    ''' </summary>
    Private Sub RefreshTasks(ids As String)
        Dim sqlString = $"select * from dbo.wms_QueueTasks where [qctCompleted] is null and [qctID] in ({ids})"
        If c_isolated Then
            sqlString &= $"and (([qctWarehouse] = {DevisionServices.CurrentDevision.Warehouse} and [qctDevision] is null) or ([qctDevision] = {DevisionServices.CurrentDevision.ID}))"
        Else
            sqlString &= $"and [qctWarehouse] = {DevisionServices.CurrentDevision.Warehouse}"
        End If
        Dim rdr = Program.Session.ExecuteReader(sqlString, False, Nothing)

        While rdr.Read()
            For Each r As DataRow In grdTasks.DataRows
                ' A linear search finds the grid row whose tskID equals the returned qctID; the
                ' search stops at the first match.
                If r.Cells("tskID").Value = rdr("qctID") Then
                    If Not IsDBNull(rdr("taskCount")) Then
                        r.Cells("tskCount").Value = CInt(rdr("taskCount"))
                    Else
                        ' A NULL taskCount clears the cell instead of leaving the old count.
                        r.Cells("tskCount").Value = Nothing
                    End If
                    Exit For
                End If
            Next
        End While

        rdr.Close()
    End Sub

    Private Sub LoadTasks()
        ' Only tasks that are not completed are listed, limited to the same scope as the queue
        ' rows.
        Dim sqlString = "select * from dbo.wms_QueueTasks where [qctCompleted] is null "
        If c_isolated Then
            sqlString &= $"and (([qctWarehouse] = {DevisionServices.CurrentDevision.Warehouse} and [qctDevision] is null) or ([qctDevision] = {DevisionServices.CurrentDevision.ID}))"
        Else
            sqlString &= $"and [qctWarehouse] = {DevisionServices.CurrentDevision.Warehouse}"
        End If
        Dim rdr = Program.Session.ExecuteReader(sqlString, False, Nothing)

        grdTasks.BeginInit()
        grdTasks.DataRows.Clear()
        While rdr.Read()
            Dim task = New WMSQueueTasks(rdr)
            Dim row As DataRow = grdTasks.DataRows.AddNew()
            ' The row Tag holds qctID. The delete, print, accept and select handlers build their
            ' ID lists from it.
            row.Tag = rdr("qctID")
            row.Cells("tskID").Value = CInt(rdr("qctID"))
            row.Cells("tskManager").Value = CStr(rdr("mngName"))
            If Not IsDBNull(rdr("taskCount")) Then
                row.Cells("tskCount").Value = CInt(rdr("taskCount"))
            End If
            row.EndEdit()
        End While
        rdr.Close()
        grdTasks.EndInit()
    End Sub

    Private Sub btnDeleteTask_Click(sender As Object, e As EventArgs) Handles btnDeleteTask.Click
        If grdTasks.SelectedRows.Count = 0 Then
            Return
        End If
        Dim condition As String = ""
        For Each s In grdTasks.SelectedRows
            If TypeOf s Is DataRow Then
                ' Builds a comma list of the selected task IDs from row Tags. For example, tasks
                ' 15 and 18 give "15,18".
                condition &= If(condition = "", "", ",") & s.Tag
            End If
        Next

        If condition <> "" Then
            Program.Session.Execute($"delete from [dbo].[WMSQueueTasks] where [qctID] in ({condition})", False, Nothing)
            If Program.Session.LastException Is Nothing Then
                LoadTasks()
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Switches the items grid to task mode: the assign menu is hidden and the Collected button is
    ''' shown. It lists goods from the given tasks, summed over rows still in status 1, so rows
    ''' already marked collected drop out.
    ''' </summary>
    Private Sub LoadTask(ids As String)
        If ids = "" Then
            Return
        End If
        mnuAssignTo.Visible = False
        btnCollected.Visible = True

        Dim rdr = Program.Session.ExecuteReader($"select tvCode, tvName, queueCount from Goods
inner join (select [queueCode], sum([queueCount]) as [queueCount] from [dbo].[WMSQueueIO] where [queueStatus] = 1 and [queueDiscarded] is null and [queueCompleted] is null and [queueCode] > 0 and [queueTask] in ({ids}) group by queueCode) counts on queueCode  = tvCode
order by tvName", False, Nothing)
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        While rdr.Read()
            Dim row As DataRow = grdItems.DataRows.AddNew()
            row.Cells("itmCode").Value = CInt(rdr("tvCode"))
            row.Cells("itmName").Value = CStr(rdr("tvName"))
            row.Cells("itmCount").Value = CDbl(Math.Round(rdr("queueCount"), 2, MidpointRounding.AwayFromZero))
            row.EndEdit()
        End While
        rdr.Close()
        grdItems.EndInit()
    End Sub

    Private Sub btnPrintTasks_Click(sender As Object, e As EventArgs) Handles btnPrintTasks.Click
        If grdTasks.SelectedRows.Count = 0 Then
            UI.Warning("Не выбраны задачи", Nothing)
            Return
        End If

        Dim tasksString As String = ""

        For Each row In grdTasks.SelectedRows
            If TypeOf row Is DataRow Then
                ' The report receives the task IDs as one comma-separated string in its "tasks"
                ' parameter.
                tasksString &= If(tasksString = "", "", ",") & row.Tag
            End If
        Next

        If tasksString <> "" Then
            Dim frmReport = New frmReport
            Dim reportparams = New Collection()
            reportparams.Add(New frmReport.ReportSettings.ReportParams(
                                        "tasks",
                                        tasksString
                                        ))
            With frmReport
                .LoadReport(".\reports\repWMSCollectTasks.rpt",
                            Program.Session,
                            reportparams
                           )
                ' The report opens as a child window of the application's main MDI window.
                .MdiParent = soldaro.pos.Program.PrimaryWindow
                .Show()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns the item codes of the selected data rows as a comma list, or an empty string when
    ''' nothing is selected.
    ''' </summary>
    Private Function GetSelected() As String
        Dim condition As String = ""
        For Each r In grdItems.SelectedRows
            If TypeOf r Is DataRow Then
                condition &= If(condition = "", "", ",") & r.Cells("itmCode").Value
            End If
        Next

        Return condition
    End Function

    ''' <summary>
    ''' Requires task mode (LoadTask) so that the item codes belong to the selected tasks. Only rows
    ''' in status 1 with a positive count move to status 2.
    ''' </summary>
    Private Sub btnCollected_Click(sender As Object, e As EventArgs) Handles btnCollected.Click
        Dim condition = GetSelected()
        Dim tasksCond = GetSelectedTasks()
        If condition <> "" Then
            If c_isolated Then
                Program.Session.Execute($"update [dbo].[WMSQueueIO] set [queueStatus] = 2, [queueStatusDate] = getdate(), [queueStatusAuthor] = suser_sname() where [queueStatus] = 1 and queueCode in ({condition}) and queueTask in ({tasksCond}) and [queueCount] > 0 and [queueCompleted] is null", False, Nothing)
            Else
                Program.Session.Execute($"update [dbo].[WMSQueueIO] set [queueStatus] = 2, [queueStatusDate] = getdate(), [queueStatusAuthor] = suser_sname() where [queueStatus] = 1 and queueCode in ({condition}) and queueTask in ({tasksCond}) and [queueCount] > 0 and [queueCompleted] is null", False, Nothing)
            End If

            If Not Program.Session.LastException Is Nothing Then
                UI.Error(Program.Session.LastException, Nothing)
            Else
                ' Rows are first copied into a list and then removed. Removing them while looping
                ' over SelectedRows would change the collection being looped over.
                Dim removedRows As New List(Of DataRow)
                For Each r In grdItems.SelectedRows
                    If TypeOf r Is DataRow Then
                        removedRows.Add(r)
                    End If
                Next

                For Each r In removedRows
                    r.Remove()
                Next

                ' After collection, the counts of the affected tasks are refreshed from the
                ' database.
                RefreshTasks(tasksCond)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns the qctID values (from Tags) of the selected task rows as a comma list, or an empty
    ''' string.
    ''' </summary>
    Private Function GetSelectedTasks() As String
        Dim condition As String = ""
        For Each r In grdTasks.SelectedRows
            If TypeOf r Is DataRow Then
                condition &= If(condition = "", "", ",") & r.Tag
            End If
        Next

        Return condition
    End Function

    Private Sub btnTasksAccept_Click(sender As Object, e As EventArgs) Handles btnTasksAccept.Click
        Dim condition = GetSelectedTasks()
        If condition <> "" Then
            Dim f = New frmQueueTaskDifferents
            ' The tasks grid is reloaded only when CheckTask returns True.
            If f.CheckTask(condition) Then
                LoadTasks()
            End If
        End If
    End Sub

    Private Sub LoadSelectedTasks()
        LoadTask(GetSelectedTasks())
    End Sub

    ''' <summary>
    ''' Detail rows are loaded each time a good's detail grid is expanded, so they always reflect
    ''' the current queue. Collapsing does nothing.
    ''' </summary>
    Private Sub grdQueueDetails_CollapsedChanged(sender As Object, e As EventArgs) Handles grdQueueDetails.CollapsedChanged
        Dim d As DetailGrid = sender
        If d.Collapsed Then
            Return
        End If

        Dim filterString = ""
        If c_isolated Then
            filterString = $"and ((queueSourceWH = {DevisionServices.CurrentDevision.Warehouse} and [queueSourceDevision] is null) or ([queueSourceDevision] = {DevisionServices.CurrentDevision.ID}))"
        Else
            filterString = $"and queueSourceWH = {DevisionServices.CurrentDevision.Warehouse}"
        End If

        ' Lists the individual open queue entries in status 1 for the parent row's good, in the
        ' same scope as the pack.
        Dim rdr = Program.Session.ExecuteReader($"select * from [dbo].[wms_QueueEntry] where [queueCompleted] is null and [queueStatus] = 1 {filterString} and queueCode = {d.ParentDataRow.Cells("itmCode").Value}", False, Nothing)

        d.BeginInit()
        d.DataRows.Clear()
        While rdr.Read()
            Dim row As DataRow = d.DataRows.AddNew()
            row.Cells("qID").Value = CInt(rdr("queueID"))
            ' Queue entries with queueMust set are marked with the red bookmark icon. A NULL
            ' source devision leaves its cell empty.
            If rdr("queueMust") Then
                row.Cells("qMust").Value = My.Resources.bookmark_red
            End If
            If Not IsDBNull(rdr("srcDev")) Then
                row.Cells("qSrcDev").Value = CStr(rdr("srcDev"))
            End If
            row.Cells("qCount").Value = CDbl(rdr("queueCount"))
            row.Cells("qDest").Value = CStr(rdr("dstWH"))
            row.EndEdit()
        End While
        rdr.Close()
        d.EndInit()
    End Sub

    ''' <summary>
    ''' Clicking any of the four cells of a task row loads the goods of all selected tasks into the
    ''' items grid.
    ''' </summary>
    Private Sub SelectTasks_Click(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.Click, celldataRowTemplate1Column11.Click, celldataRowTemplate1Column12.Click, celldataRowTemplate1Column13.Click
        LoadSelectedTasks()
    End Sub

    Private Sub btnRefreshTasks_Click(sender As Object, e As EventArgs) Handles btnRefreshTasks.Click
        LoadTasks()
    End Sub

    Private Sub btnDiscard_Click(sender As Object, e As EventArgs) Handles btnDiscard.Click

    End Sub

    Private Sub LoadPerDestination(condition As String)

    End Sub


End Class
