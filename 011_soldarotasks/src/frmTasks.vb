' Shows the current login's tasks in an Xceed grid, filtered by a status tree, four ownership
' radio buttons, a date range and a search box. Nearly every control event ends in LoadItems.
' LoadItems calls SetFilter to fill the three c_filter slots, queries
' dbo.task_ListByCurrentManager, paints each record with DrawRow, then refreshes the tree counts
' with RebuildTree and widens the title column. c_loading and c_rebuildtree stop control events
' from starting reloads during form start-up or while the tree is rebuilt. After a task editor
' saves or creates a task, only that row is re-queried, through ReDrawRow.
Imports soldaro.pos
Imports soldaro.tasks.ext
Imports soldaro.services
Imports lordetra.ui

Public Class frmTasks

    ''' <summary>
    ''' Pairs an identifier with filter text; both are set only through the constructor.
    ''' </summary>
    Public Class NodeFilter
        Public ID As String = ""
        Public Filter As String
        Public Sub New(nID As String, nFilter As String)
            ID = nID
            Filter = nFilter
        End Sub
    End Class

    ''' <summary>
    ''' Stays True until frmTasks_Load runs, so events raised while the designer sets up controls
    ''' exit without querying.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Slot 0 holds the status condition from SetFilter, slot 1 the search condition from the
    ''' search buttons, slot 2 the ownership condition from the radio buttons. All three are handed
    ''' together to mdlSQL.GetFilter.
    ''' </summary>
    Private c_filter() As String = {"", "", ""}
    ''' <summary>
    ''' One bold font shared by every unread row, so DrawRow does not create a font per row.
    ''' </summary>
    Private c_boldfont As New Font("Tahoma", 8, FontStyle.Bold)
    Private img_att As Image = My.Resources.attach
    Private img_red As Image = My.Resources.tag_red
    Private img_yellow As Image = My.Resources.tag_yellow
    ''' <summary>
    ''' True only while RebuildTree runs, so treeStatus_AfterSelect ignores the selections that
    ''' RebuildTree makes itself instead of recursing into LoadItems.
    ''' </summary>
    Private c_rebuildtree As Boolean = False
    ''' <summary>
    ''' Set only around the LoadItems call in btnFullSearch_Click, where it makes SetFilter empty
    ''' slots 0 and 2 and leave only the search condition.
    ''' </summary>
    Private c_globalsearch As Boolean = False

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' First resets buttons, columns and calendars to their defaults, then picks the status
    ''' condition from the selected node's Tag. Tags are either fixed keys set in RebuildTree or
    ''' group names on the children of the active node.
    ''' </summary>
    Private Sub SetFilter()
        calBegin.Enabled = False
        calEnd.Enabled = False
        itmGroup.Visible = True
        ' The draft branch below shows the button again, so drafts can always be deleted.
        If Rights.GetRight("task_anydelete") <> "True" Then btnDelete.Visible = False
        itmBegins.Visible = False
        btnDoMoved.Visible = False
        If c_globalsearch Then
            c_filter(0) = ""
            c_filter(2) = ""
        Else
            Dim stat As String = ""
            ' With no node selected, stat stays empty and falls through to the group branch,
            ' giving a taskGroup = '' condition.
            If treeStatus.SelectedNode IsNot Nothing Then stat = CStr(treeStatus.SelectedNode.Tag)
            If stat = "active" Then
                btnDoMoved.Visible = True
                ' Matches the current login's own unfinished tasks that are not yet marked ready,
                ' or tasks from other owners whose link row is not completed. Either way the start
                ' date has passed or is unset, and the task is not postponed.
                c_filter(0) = "((taskCompleted is null and [taskStatus] > 0 and taskReady is null and taskOwner = suser_sname()) or ([taskStatus] > 0 and [tslCompleted] is null and taskOwner <> suser_sname())) and (taskBegins is null or taskBegins < getdate()) and taskMoved = 0"
            ElseIf stat = "moved" Then
                itmGroup.Visible = True
                ' Same condition as the active node, but only for tasks that are postponed.
                c_filter(0) = "((taskCompleted is null and [taskStatus] > 0 and taskReady is null and taskOwner = suser_sname()) or ([taskStatus] > 0 and [tslCompleted] is null and taskOwner <> suser_sname())) and (taskBegins is null or taskBegins < getdate()) and taskMoved = 1"
            ElseIf stat = "completed" Then
                calBegin.Enabled = True
                calEnd.Enabled = True
                ' The calendars are enabled only here. The end date is extended to 23:59:59 so
                ' that tasks finished on the last day are included. Doubling single quotes keeps a
                ' login such as O'Neil inside the quoted SQL literal.
                c_filter(0) = String.Format("(([tslCompleted] is not null and [tslCompleted] between '{0}' and '{1} 23:59:59' and [tslManager] = '{2}' and taskOwner <> suser_sname()) or (([taskCompleted] is not null and [taskCompleted] between '{0}' and '{1} 23:59:59' and taskOwner = '{2}')))", calBegin.Value.ToShortDateString, calEnd.Value.ToShortDateString, program.Session.CurrentLogin.Login.Replace("'", "''"))
            ElseIf stat = "draft" Then
                btnDelete.Visible = True
                c_filter(0) = "([taskStatus] = 0 and [taskOwner] = suser_sname())"
            ElseIf stat = "ready" Then
                c_filter(0) = "(taskReady is not null and taskCompleted is null and [taskOwner] = suser_sname())"
            ElseIf stat = "future" Then
                itmBegins.Visible = True
                c_filter(0) = "(taskCompleted is null and [tslCompleted] is null and [taskStatus] > 0 and (taskBegins is not null and taskBegins > getdate()) and taskReady is null)"
            ElseIf stat = "failmy" Then
                c_filter(0) = "(taskEnds is not null and taskOwner <> suser_sname() and tslManager is not null and tslManager = suser_sname() and tslCompleted is null and taskStatus > 0 and taskEnds < getdate())"
            ElseIf stat = "failother" Then
                c_filter(0) = "(taskEnds is not null and taskOwner = suser_sname() and taskReady is null and tslManager is null and tslCompleted is null and taskStatus > 0 and taskEnds < getdate())"
            Else ' GROUP
                ' Any Tag that is not a fixed key is a group name from RebuildTree. The group
                ' column is hidden because every row then has the same group.
                itmGroup.Visible = False
                btnDoMoved.Visible = True
                c_filter(0) = "((taskCompleted is null and [taskStatus] > 0 and taskReady is null and taskOwner = suser_sname()) or ([taskStatus] > 0 and [tslCompleted] is null and taskOwner <> suser_sname())) and (taskBegins is null or taskBegins < getdate()) and taskGroup = '" & stat.Replace("'", "''") & "' and taskMoved = 0"
            End If
            ' When no radio button is checked, slot 2 keeps the condition from the previous call.
            If rbtAll.Checked Then
                c_filter(2) = ""
            ElseIf rbtMy.Checked Then
                c_filter(2) = "[taskOwner] = suser_sname() and [tslManager] is not null and [tslManager] = suser_sname()"
            ElseIf rbtTaskForOther.Checked Then
                c_filter(2) = "[taskOwner] = suser_sname() and [tslManager] is null"
            ElseIf rbtTaskForMe.Checked Then
                c_filter(2) = "[taskOwner] <> suser_sname() and [tslManager] is not null and [tslManager] = suser_sname()"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills one grid row from the reader's current record between BeginEdit and EndEdit. It
    ''' returns without changes if the grid or form is disposed or BeginEdit throws, because
    ''' ReDrawRow can call it after the form has closed.
    ''' </summary>
    Private Sub DrawRow(r As Xceed.Grid.DataRow, reader As SessionReader)
        If grdItems.IsDisposed Then Exit Sub
        If Me.IsDisposed Then Exit Sub
        ' Looks up the task type by the taskSource text. Its Name fills the source column.
        Dim type As TaskType = CType(TaskType.TaskTypes(CStr(reader("taskSource"))), TaskType)
        Try : r.BeginEdit() : Catch ex As Exception : Exit Sub : End Try
        r.Tag = CInt(reader("taskID"))
        r.Cells("itmID").Value = CInt(reader("taskID"))
        Dim CrDate As Date = CDate(reader("taskCreated"))
        Dim CrDateShort = CrDate.ToShortDateString
        r.Cells("itmDate").Value = CDate(reader("taskCreated"))
        ' Compares short date strings to choose a format. Created today or yesterday shows a
        ' labelled time, earlier this year shows day and month, and other years show dd.MM.yyyy;
        ' for example, 3 March of last year appears as 03.03.<year>.
        Select Case CrDateShort
            Case Today.ToShortDateString
                r.Cells("itmDate").FormatSpecifier = "Сегодня, HH:mm"
            Case Today.AddDays(-1).ToShortDateString
                r.Cells("itmDate").FormatSpecifier = "Вчера, HH:mm"
            Case Else
                If Today.Year = CDate(reader("taskCreated")).Year Then
                    r.Cells("itmDate").FormatSpecifier = "dd MMM"
                Else
                    r.Cells("itmDate").FormatSpecifier = "dd.MM.yyyy"
                End If
        End Select
        r.Cells("itmAuthor").Value = CStr(reader("taskAuthor"))
        r.Cells("itmGroup").Value = CStr(reader("taskGroup"))
        r.Cells("itmTitle").Value = CStr(reader("taskTitle"))
        r.Cells("itmManagers").Value = CStr(reader("taskManagersList"))
        r.Cells("itmSource").Value = type.Name
        If Not IsDBNull(reader("taskEnds")) Then
            Dim e As Date = CDate(reader("taskEnds"))
            Dim ShortDate = e.ToShortDateString
            With r.Cells("itmTill")
                .Value = e
                ' Compares against Now, including the time, so a task due at 10:00 today turns
                ' khaki after 10:00.
                If e < Now Then .BackColor = Color.Khaki Else .ResetBackColor()
            End With

            ' Same scheme as the created date, with two more labels for tomorrow and the day
            ' after.
            Select Case ShortDate
                Case Today.ToShortDateString
                    r.Cells("itmTill").FormatSpecifier = "Сегодня, HH:mm"
                Case Today.AddDays(-1).ToShortDateString
                    r.Cells("itmTill").FormatSpecifier = "Вчера, HH:mm"
                Case Today.AddDays(1).ToShortDateString
                    r.Cells("itmTill").FormatSpecifier = "Завтра, HH:mm"
                Case Today.AddDays(2).ToShortDateString
                    r.Cells("itmTill").FormatSpecifier = "После завтра, HH:mm"
                Case Else
                    If Today.Year = e.Year Then
                        r.Cells("itmTill").FormatSpecifier = "dd MMM"
                    Else
                        r.Cells("itmTill").FormatSpecifier = "dd.MM.yyyy"
                    End If
            End Select
        Else
            r.Cells("itmTill").Value = Nothing
            r.Cells("itmTill").ResetBackColor()
        End If
        If Not IsDBNull(reader("taskBegins")) Then r.Cells("itmBegins").Value = CDate(reader("taskBegins"))

        ' Bold marks a task whose link has no read time and that belongs to someone other than
        ' TaskController.CurrentOwner.
        If IsDBNull(reader("tslReaded")) And reader("taskOwner") <> TaskController.CurrentOwner Then
            r.Font = c_boldfont
        Else
            r.ResetFont()
        End If

        ' A flag of 2 shows the red tag, 1 the yellow tag, and any other value shows none.
        If reader("taskFlag") = 2 Then
            r.Cells("itmFlag").Value = img_red
        ElseIf reader("taskFlag") = 1 Then
            r.Cells("itmFlag").Value = img_yellow
        Else
            r.Cells("itmFlag").Value = Nothing
        End If

        ' Counters, progress and duration are filled only for tasks with status above 0, so drafts
        ' leave these cells as they are.
        If reader("taskStatus") > 0 Then
            If reader("unrCount") > 0 Then r.Cells("itmUnread").Value = CInt(reader("unrCount")) Else r.Cells("itmUnread").Value = Nothing
            If reader("unbCount") > 0 Then r.Cells("itmUnbegin").Value = CInt(reader("unbCount")) Else r.Cells("itmUnbegin").Value = Nothing
            If reader("uncCount") > 0 Then r.Cells("itmUnComplete").Value = CInt(reader("uncCount")) Else r.Cells("itmUnComplete").Value = Nothing
            ' Progress is the share of finished links. With cntCount 4 and uncCount 1 it is (4 -
            ' 1) / 4 * 100 = 75.
            If reader("cntCount") > 0 Then r.Cells("itmProgress").Value = CInt(((reader("cntCount") - reader("uncCount")) / reader("cntCount")) * 100)

            ' Duration counts from taskRun to taskCompleted, or to Now while the task is open, and
            ' stays 0 when taskRun is null.
            Dim workhours As Double = 0
            If Not IsDBNull(reader("taskRun")) Then
                If IsDBNull(reader("taskCompleted")) Then
                    workhours = DateDiff(DateInterval.Hour, CDate(reader("taskRun")), Now)
                Else
                    workhours = DateDiff(DateInterval.Hour, CDate(reader("taskRun")), CDate(reader("taskCompleted")))
                End If
            End If
            ' Converts whole hours to days rounded to one decimal. For example, 30 hours gives
            ' 1.25, which rounds away from zero to 1.3.
            workhours = Math.Round(workhours / 24, 1, MidpointRounding.AwayFromZero)
            r.Cells("itmDuration").Value = workhours
        End If

        If CBool(reader("taskAttachments")) Then
            r.Cells("itmAtt").Value = img_att
        Else
            r.Cells("itmAtt").Value = Nothing
        End If
        r.EndEdit()
    End Sub

    ''' <summary>
    ''' Checks only the top-level nodes, comparing each Tag with id, so group children under the
    ''' active node are never returned. Returns Nothing when no node matches.
    ''' </summary>
    Private Function GetStatusNode(id As String) As TreeNode
        For Each n As TreeNode In treeStatus.Nodes
            If n.Tag = id Then Return n
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Creates the fixed status nodes on the first call only. Every call then reloads the counts
    ''' from dbo.tasks_TreeStatus and recreates the group children of the active node. The previous
    ''' selection is restored by matching its Tag.
    ''' </summary>
    Private Sub RebuildTree()
        c_rebuildtree = True
        treeStatus.BeginUpdate()
        Dim lastStatusID As String = ""
        If treeStatus.SelectedNode IsNot Nothing Then lastStatusID = CStr(treeStatus.SelectedNode.Tag)
        ' The tree is empty only on the first call, so the fixed nodes are added once. Later calls
        ' change only their text and colour.
        If treeStatus.Nodes.Count = 0 Then
            Dim draft As New TreeNode("Черновики") With {.Tag = "draft"}
            treeStatus.Nodes.Add(draft)
            If lastStatusID = "draft" Then treeStatus.SelectedNode = draft

            Dim future As New TreeNode("Будущие задачи") With {.Tag = "future"}
            treeStatus.Nodes.Add(future)
            If lastStatusID = "future" Then treeStatus.SelectedNode = future

            Dim moved As New TreeNode("Отложенные") With {.Tag = "moved"}
            treeStatus.Nodes.Add(moved)
            If lastStatusID = "moved" Then treeStatus.SelectedNode = moved

            Dim active As New TreeNode("Активные задачи") With {.Tag = "active"}
            treeStatus.Nodes.Add(active)
            If lastStatusID = "active" Then treeStatus.SelectedNode = active

            Dim failme As New TreeNode("Просроченные задачи") With {.Tag = "failmy", .ToolTipText = "Поручения не выполенные в срок"}
            treeStatus.Nodes.Add(failme)
            Dim failother As New TreeNode("Просроченные поручения") With {.Tag = "failother", .ToolTipText = "Ваши поручения не выполненные в срок"}
            treeStatus.Nodes.Add(failother)

            Dim ready As New TreeNode("Выполненные поручения") With {.Tag = "ready"}
            treeStatus.Nodes.Add(ready)
            If lastStatusID = "ready" Then treeStatus.SelectedNode = ready

            Dim completed As New TreeNode("Завершенные") With {.Tag = "completed"}
            treeStatus.Nodes.Add(completed)
            If lastStatusID = "completed" Then treeStatus.SelectedNode = completed
        End If
        ' Counts are read from the first record only, which the lastNode flag tracks. Each record
        ' with a non-null taskGroup adds one group child.
        Dim reader As SessionReader = program.Session.ExecuteReader("exec dbo.tasks_TreeStatus", False, Nothing)
        Dim lastNode As Boolean = True
        Dim activeNode As TreeNode = GetStatusNode("active")
        ' Group children are cleared and recreated on every rebuild. A selected group therefore
        ' stays selected only if a group with the same name comes back in the loop below.
        activeNode.Nodes.Clear()
        Do While reader.Read
            If lastNode Then
                lastNode = False
                If reader("drafts") > 0 Then GetStatusNode("draft").Text = "Черновики (" & reader("drafts") & ")" Else GetStatusNode("draft").Text = "Черновики"
                If reader("future") > 0 Then GetStatusNode("future").Text = "Будущие задачи (" & reader("future") & ")" Else GetStatusNode("future").Text = "Будущие задачи"
                If reader("ready") > 0 Then GetStatusNode("ready").Text = "Выполненные поручения (" & reader("ready") & ")" Else GetStatusNode("ready").Text = "Выполненные поручения"
                If reader("active") > 0 Then GetStatusNode("active").Text = "Активные задачи (" & reader("active") & ")" Else GetStatusNode("active").Text = "Активные задачи"
                If reader("moved") > 0 Then GetStatusNode("moved").Text = "Отложенные (" & reader("moved") & ")" Else GetStatusNode("moved").Text = "Отложенные"
                ' The overdue nodes turn red when their count is above zero and grey otherwise.
                If reader("failme") > 0 Then
                    With GetStatusNode("failmy")
                        .Text = "Просроченные задачи (" & reader("failme") & ")"
                        .ForeColor = Color.Red
                    End With
                Else
                    With GetStatusNode("failmy")
                        .Text = "Просроченные задачи"
                        .ForeColor = Color.Gray
                    End With
                End If
                If reader("failother") > 0 Then
                    With GetStatusNode("failother")
                        .Text = "Просроченные поручения (" & reader("failother") & ")"
                        .ForeColor = Color.Red
                    End With
                Else
                    With GetStatusNode("failother")
                        .Text = "Просроченные поручения"
                        .ForeColor = Color.Gray
                    End With
                End If
            End If
            If Not IsDBNull(reader("taskGroup")) Then
                ' The Tag holds the bare group name, which SetFilter's group branch turns into a
                ' taskGroup condition. The text adds the count, for example "Sales (3)".
                Dim n As New TreeNode(CStr(reader("taskGroup") & " (" & reader("taskCount") & ")")) With {.Tag = reader("taskGroup")}
                activeNode.Nodes.Add(n)
                If lastStatusID = reader("taskGroup") Then treeStatus.SelectedNode = n
            End If
        Loop
        reader.Close()
        If activeNode.Nodes.Count > 0 Then activeNode.Expand()
        treeStatus.EndUpdate()
        c_rebuildtree = False
    End Sub

    ''' <summary>
    ''' A full reload. SetFilter must run first so the query sees the current slots. BeginInit and
    ''' EndInit wrap the row adds. Rows are sorted by flag, then priority, then ID. The tree counts
    ''' and the title width are refreshed afterwards.
    ''' </summary>
    Private Sub LoadItems()
        SetFilter()
        Dim reader As SessionReader = program.Session.ExecuteReader(String.Format("select * from dbo.task_ListByCurrentManager {0} order by taskFlag desc, taskPriority desc, taskID", mdlSQL.GetFilter(c_filter)), False, Nothing)
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Do While reader.Read
            Dim r As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            DrawRow(r, reader)
        Loop
        reader.Close()
        grdItems.EndInit()
        RebuildTree()
        ResizeTitle()
    End Sub

    ''' <summary>
    ''' Radio-style buttons raise this event both when checked and when unchecked. Only the one that
    ''' becomes checked reloads.
    ''' </summary>
    Private Sub btnActive_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If c_loading Or sender.Checked = False Then Exit Sub
        LoadItems()
    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    ''' <summary>
    ''' c_loading is cleared before the first LoadItems, so control changes after start-up reload
    ''' the list.
    ''' </summary>
    Private Sub frmTasks_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        btnRemoveFromWorkers.Visible = (Rights.GetRight("task_removeme") = "True")
        c_loading = False
        LoadItems()
    End Sub

    ''' <summary>
    ''' Re-queries the single task whose ID is in the row's Tag. The callback redraws the row from
    ''' the first record, or removes the row when the task no longer appears in the current
    ''' manager's list.
    ''' </summary>
    Private Sub ReDrawRow(r As Xceed.Grid.DataRow)
        program.Session.ExecuteReader(String.Format("select * from dbo.task_ListByCurrentManager where taskID = {0}", r.Tag),
                                      Sub(e As Session.ReaderArgs)
                                          If e.Reader.Read Then
                                              DrawRow(r, e.Reader)
                                          Else
                                              r.Remove()
                                          End If
                                      End Sub, 60)
    End Sub

    ''' <summary>
    ''' Double-clicking any of the listed cells opens the editor for the task in that row's Tag.
    ''' After a save, only that row and the tree counts are refreshed, and only if the form still
    ''' exists.
    ''' </summary>
    Private Sub OpenTask(sender As Object, e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column15.DoubleClick
        With New ext.Tasks(CInt(sender.ParentRow.Tag), Nothing)
            AddHandler .ObjectSaved, Sub()
                                         If Me.IsDisposed Then Exit Sub
                                         ReDrawRow(sender.ParentRow)
                                         RebuildTree()
                                     End Sub
            .Edit()
        End With
    End Sub

    ''' <summary>
    ''' The dates affect only the completed node's condition, but any change to either calendar
    ''' reloads the list.
    ''' </summary>
    Private Sub calBegin_ValueChanged(sender As System.Object, e As System.EventArgs) Handles calBegin.ValueChanged, calEnd.ValueChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    ''' <summary>
    ''' A task with ID 0 opens as new. When it is created, it is registered with TaskController even
    ''' if the form has closed. Its row is then added with the new ID and filled by ReDrawRow, which
    ''' removes the row again if the task does not belong in this list.
    ''' </summary>
    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.Click
        Dim newTask As New ext.Tasks(0, Nothing)
        AddHandler newTask.ObjectCreated, Sub()
                                              TaskController.AddTask(newTask)
                                              If Me.IsDisposed Then Exit Sub
                                              Dim r As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
                                              r.Tag = newTask.ID
                                              ReDrawRow(r)
                                          End Sub
        newTask.Edit()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Handled stops the Enter key reaching the text box, and the search runs through
        ' btnSearch.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click
        ' Slot 1 keeps this condition for every later reload until another search replaces it.
        c_filter(1) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "taskID,[taskGroup],[taskTitle],[taskMemo],taskManagersList")
        LoadItems()
    End Sub


    ''' <summary>
    ''' Searches across all statuses and owners, because c_globalsearch makes SetFilter empty slots
    ''' 0 and 2. The next normal LoadItems rebuilds those slots.
    ''' </summary>
    Private Sub btnFullSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnFullSearch.Click
        c_filter(1) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "taskID,[taskGroup],[taskTitle],[taskMemo],taskManagersList")
        c_globalsearch = True
        LoadItems()
        c_globalsearch = False
    End Sub

    Private Sub treeStatus_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles treeStatus.AfterSelect
        ' Skips the reloads caused by selection changes made inside RebuildTree and during
        ' start-up.
        If c_loading Or c_rebuildtree Then Exit Sub
        LoadItems()
    End Sub

    ''' <summary>
    ''' Joins the IDs of the selected data rows with commas, for example "12,15", skipping other row
    ''' types. Users with the task_anydelete right delete any listed task; others delete only tasks
    ''' with status 0.
    ''' </summary>
    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        Dim taskIds As String = ""
        For Each i In grdItems.SelectedRows
            If TypeOf i Is Xceed.Grid.DataRow Then
                taskIds &= If(taskIds = "", "", ",") & i.Tag
            End If
        Next
        If taskIds <> "" AndAlso UI.Question("Вы действительно хотите удалить выбранные черновики?", Nothing) Then
            If Rights.GetRight("task_anydelete") = "True" Then
                program.Session.Execute("delete from Tasks where taskID in (" & taskIds & ")", False, Nothing)
            Else
                program.Session.Execute("delete from Tasks where taskID in (" & taskIds & ") and taskStatus = 0", False, Nothing)
            End If
            ' Failure is detected through Session.LastException after Execute. The list reloads
            ' only when no error was recorded.
            If program.Session.LastException Is Nothing Then
                LoadItems()
            Else
                UI.Error(program.Session.LastException, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' All four ownership radio buttons share this handler. Unchecking one also raises the event,
    ''' so only the newly checked button reloads.
    ''' </summary>
    Private Sub rbtTaskForMe_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbtMy.CheckedChanged, rbtAll.CheckedChanged, rbtTaskForOther.CheckedChanged, rbtTaskForMe.CheckedChanged
        If c_loading Then Exit Sub
        If sender.Checked = False Then Exit Sub
        LoadItems()
    End Sub

    Private Sub btnCompleted_Click(sender As System.Object, e As System.EventArgs) Handles btnCompleted.Click
        ' Same flow as btnNew_Click, except Source is set to 3 before the editor opens.
        Dim newTask As New ext.Tasks(0, Nothing) With {.Source = 3}
        AddHandler newTask.ObjectCreated, Sub()
                                              TaskController.AddTask(newTask)
                                              If Me.IsDisposed Then Exit Sub
                                              Dim r As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
                                              r.Tag = newTask.ID
                                              ReDrawRow(r)
                                          End Sub
        newTask.Edit()
    End Sub

    Private Sub btnDoMoved_Click(sender As System.Object, e As System.EventArgs) Handles btnDoMoved.Click
        ' Builds the same comma-joined ID list as btnDelete_Click.
        Dim taskIds As String = ""
        For Each i In grdItems.SelectedRows
            If TypeOf i Is Xceed.Grid.DataRow Then
                taskIds &= If(taskIds = "", "", ",") & i.Tag
            End If
        Next
        If taskIds <> "" AndAlso UI.Question("Вы действительно хотите отложить выбранные задачи?", Nothing) Then
            ' Only tasks not yet postponed change. A task changes only when the current login
            ' appears in TasksLinks for that task.
            program.Session.Execute("update Tasks set taskMoved = 1 where taskID in (" & taskIds & ") and taskMoved = 0 and suser_sname() in (select [tslManager] from [dbo].[TasksLinks] where [tslParent] = Tasks.taskID)", False, Nothing)
            If program.Session.LastException Is Nothing Then
                LoadItems()
            Else
                UI.Error(program.Session.LastException, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds up the widths of the visible columns other than the title. The title gets the remaining
    ''' grid width less 30, but never less than 495. For example, a 1200 grid with 600 used gives
    ''' 570, while a 1000 grid gives 370, which is raised to 495.
    ''' </summary>
    Private Sub ResizeTitle()
        Dim size As Integer = 0
        For Each c As Xceed.Grid.Column In grdItems.Columns
            If Not c Is itmTitle And c.Visible Then size += c.Width
        Next
        If (grdItems.Width > size) Then
            itmTitle.Width = Math.Max(grdItems.Width - size - 30, 495)
        Else
            itmTitle.Width = 495
        End If
    End Sub

    Private Sub GrdItems_SizeChanged(sender As Object, e As System.EventArgs) Handles grdItems.SizeChanged
        ResizeTitle()
    End Sub

    ''' <summary>
    ''' The row comes from the cell that the MouseUp handler stored in ctxManagers.Tag. After the
    ''' link is deleted, the grid is not reloaded.
    ''' </summary>
    Private Sub btnRemoveFromWorkers_Click(sender As Object, e As EventArgs) Handles btnRemoveFromWorkers.Click
        Dim TaskID As Integer = ctxManagers.Tag.ParentRow.Tag
        If UI.Question("Вы действительно хотите удалить себя из исполнителей", Nothing) Then
            program.Session.Execute("delete from [dbo].[TasksLinks] where [tslParent] = " & TaskID & " and [tslManager] = suser_sname()", False, Nothing)
            ' An error is shown only when Execute leaves an exception in LastException.
            If program.Session.LastException IsNot Nothing Then UI.Error(program.Session.LastException, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' A right click opens the managers menu at the cell's bottom-left corner. Subtracting the
    ''' mouse offset finds the cell's top, and the row height is then added. With e.Y 5 and a row
    ''' height of 20, z.Y moves down 15.
    ''' </summary>
    Private Sub celldataRowTemplate1Column17_MouseUp(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column17.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Dim z As Point = Cursor.Position
            z.X -= e.X
            z.Y -= e.Y - sender.ParentRow.Height
            With ctxManagers
                .Tag = sender
                .Show(z)
            End With
        End If
    End Sub
End Class
