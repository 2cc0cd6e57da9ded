Imports soldaro.services

Namespace soldaro.tasks.ext

    ''' <summary>
    ''' A kind of task (its Source). The parts derive their own; the base runs, completes and shows tasks
    ''' in the plain task window.
    ''' </summary>
    Public MustInherit Class TaskType
        ''' <summary>
        ''' Filled on the first read of TaskTypes and kept from then on; Find reads it on every
        ''' lookup.
        ''' </summary>
        Private Shared c_types As Collection

        ''' <summary>Every task type of the loaded soldaro.* assemblies, keyed by CStr(ID).</summary>
        Public Shared ReadOnly Property TaskTypes As Collection
            Get
                If c_types Is Nothing Then
                    Dim c As New Collection
                    For Each t As TaskType In Plugin.GetPluginsByType(GetType(TaskType))
                        ' Collection.Add throws on a repeated key, so the first plugin with a
                        ' given ID wins and later ones are skipped. Keys are CStr(ID), for example
                        ' 3 becomes "3".
                        If Not c.Contains(CStr(t.ID)) Then c.Add(t, CStr(t.ID))
                    Next
                    ' The cache is assigned only after the whole collection is built.
                    c_types = c
                End If
                Return c_types
            End Get
        End Property

        ''' <summary>The type of a task source; an unknown source is handled as a plain task.</summary>
        Public Shared Function Find(source As Integer) As TaskType
            ' A source with no matching key, for example 7, gets a new TaskTypePlain on every call
            ' rather than a cached instance.
            Return If(TaskTypes.Contains(CStr(source)), CType(TaskTypes(CStr(source)), TaskType), New TaskTypePlain)
        End Function

        Public MustOverride ReadOnly Property ID As Integer
        Public MustOverride ReadOnly Property Name As String

        ''' <summary>Marks the current login's part as read and started, then opens the task window.</summary>
        Public Overridable Sub Edit(task As Tasks)
            ' New tasks (ID 0) have no performer rows yet. The isnull calls keep the first read
            ' and start times, while every open refreshes tslChanged. The server's own login,
            ' suser_sname(), picks the row, so a login that is not a performer updates nothing.
            If task.ID > 0 Then Connector.Session.QueryExecute("update [dbo].[TasksLinks] set [tslReaded] = isnull([tslReaded], getdate()), [tslStart] = isnull([tslStart], getdate()), [tslChanged] = getdate() where [tslParent] = @p0 and [tslManager] = suser_sname()", task.ID)
            ' Each call opens a separate window, shown modelessly.
            Dim f As New frmTask
            f.Edit(task, Me)
        End Sub

        ''' <summary>Sends a draft to its performers.</summary>
        Public Overridable Function RunInWork(t As Tasks) As Boolean
            ' The count is taken from the in-memory Links. The thrown message reaches the user
            ' through the Done method of Tasks when gui is on.
            If t.Links.Count = 0 Then Throw New Exception("Не указаны исполнители задачи")
            ' The taskStatus = 0 condition limits this to drafts. A task already running updates
            ' no row, yet the method still returns True when no exception was recorded.
            Connector.Session.QueryExecute("update [dbo].[Tasks] set [taskStatus] = 1, [taskRun] = getdate(), [taskChanged] = getdate() where [taskID] = @p0 and [taskStatus] = 0", t.ID)
            Return Connector.Session.LastException Is Nothing
        End Function

        ''' <summary>Completes one performer's part with its Feedback and Result; the last one makes the task ready.</summary>
        Public Overridable Function Complete(tl As TasksLinks) As Boolean
            ' Both statements run in one batch. The first completes this part only if it is still
            ' open. The second sets taskReady once no open part remains and keeps any existing
            ' value. For example, with three performers and two done, the third's completion sets
            ' it. taskChanged is bumped either way, which is the stamp TaskController's poll
            ' compares.
            Dim sqls As New QueryBatch From {
                {"update [dbo].[TasksLinks] set [tslCompleted] = getdate(), [tslChanged] = getdate(), [tslFeedback] = @p0, [tslResult] = @p1 where [tslID] = @p2 and [tslCompleted] is null", tl.Feedback, tl.Result, tl.ID},
                {"update [dbo].[Tasks] set [taskChanged] = getdate(), [taskReady] = case when [taskReady] is null and not exists (select 1 from [dbo].[TasksLinks] where [tslParent] = @p0 and [tslCompleted] is null) then getdate() else [taskReady] end where [taskID] = @p0", tl.Parent}}
            Return Connector.Session.QueryCollection(sqls)
        End Function

        ''' <summary>Shows what a performer answered.</summary>
        Public Overridable Sub ShowResult(tl As TasksLinks)
            ' Date.MinValue means a null completion time (see ToDate), so the part is reported as
            ' not done; otherwise the completion time and feedback are shown.
            taa.ui.UI.Alert(If(tl.Completed = Date.MinValue, tl.Manager & ": не выполнено", tl.Manager & ", " & tl.Completed & ": " & tl.Feedback))
        End Sub
    End Class

    ''' <summary>A task set by hand.</summary>
    Public Class TaskTypePlain
        Inherits TaskType
        Public Overrides ReadOnly Property ID As Integer
            Get
                ' Zero is also what Find falls back to for unknown sources.
                Return 0
            End Get
        End Property
        Public Overrides ReadOnly Property Name As String
            Get
                Return "Задача"
            End Get
        End Property
    End Class

    ''' <summary>A report of work already done, set by hand.</summary>
    Public Class TaskTypeDoneWork
        Inherits TaskType
        Public Overrides ReadOnly Property ID As Integer
            Get
                Return 3
            End Get
        End Property
        Public Overrides ReadOnly Property Name As String
            Get
                Return "Выполненная работа"
            End Get
        End Property
    End Class

    ''' <summary>The plain task window: the owner edits a draft and its performers and runs it, a performer
    ''' completes its part with a comment, the owner closes a ready task.</summary>
    Friend Class frmTask
        Inherits Form
        Private ReadOnly txtTitle As New TextBox With {.Dock = DockStyle.Top}
        Private ReadOnly txtGroup As New TextBox With {.Dock = DockStyle.Top}
        Private ReadOnly txtMemo As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ScrollBars = ScrollBars.Vertical}
        Private ReadOnly txtManagers As New TextBox With {.Dock = DockStyle.Top}
        Private ReadOnly lstLinks As New ListBox With {.Dock = DockStyle.Bottom, .Height = 70}
        Private ReadOnly txtFeedback As New TextBox With {.Dock = DockStyle.Bottom}
        Private ReadOnly pnlButtons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34, .FlowDirection = FlowDirection.RightToLeft}
        Private c_task As Tasks
        Private c_type As TaskType

        Public Sub New()
            Size = New Size(560, 480) : StartPosition = FormStartPosition.CenterScreen
            ' Later-added controls dock first. Each Top label listed after its box ends up above
            ' it, the button panel (added last) takes the very bottom, and the Fill memo (added
            ' first) gets the remaining space.
            Controls.AddRange({txtMemo, New Label With {.Text = "Описание", .Dock = DockStyle.Top}, txtManagers,
                               New Label With {.Text = "Исполнители (логины через запятую)", .Dock = DockStyle.Top}, txtGroup,
                               New Label With {.Text = "Группа", .Dock = DockStyle.Top}, txtTitle, New Label With {.Text = "Тема", .Dock = DockStyle.Top},
                               lstLinks, txtFeedback, New Label With {.Text = "Комментарий исполнителя", .Dock = DockStyle.Bottom}, pnlButtons})
            ' Indexes match Links because Edit fills the list once, in Links order.
            AddHandler lstLinks.DoubleClick, Sub() If lstLinks.SelectedIndex >= 0 Then c_type.ShowResult(c_task.Links(lstLinks.SelectedIndex))
        End Sub

        Private Sub Button(text As String, visible As Boolean, click As Action)
            ' Buttons that should be hidden are simply never created. With right-to-left flow, the
            ' first button added sits rightmost.
            If Not visible Then Return
            Dim b As New Button With {.Text = text, .AutoSize = True}
            AddHandler b.Click, Sub() click()
            pnlButtons.Controls.Add(b)
        End Sub

        Public Sub Edit(t As Tasks, type As TaskType)
            c_task = t : c_type = type
            ' A new task (ID 0) counts as the owner's; the login comparison ignores case.
            Dim isOwner = t.ID = 0 OrElse String.Equals(t.Owner, Connector.Session.CurrentLogin.Login, StringComparison.OrdinalIgnoreCase)
            ' Only the owner of a status 0 task gets editable fields and the Save and Run buttons.
            Dim draft = t.Status = 0 AndAlso isOwner
            Text = If(t.ID = 0, "Новая задача", "Задача №" & t.ID) & " (" & type.Name & ")"
            txtTitle.Text = t.Title : txtGroup.Text = t.Group : txtMemo.Text = t.Memo
            txtManagers.Text = String.Join(", ", t.Links.Select(Function(l) l.Manager))
            For Each c In {txtTitle, txtGroup, txtMemo, txtManagers}
                c.ReadOnly = Not draft
            Next
            For Each l In t.Links
                lstLinks.Items.Add(l.Manager & If(l.Completed = Date.MinValue, "", " — выполнено " & l.Completed))
            Next
            Dim mine = t.GetMyLink()
            ' Feedback is editable only for a performer whose part is still open, on a task that
            ' has already been run.
            txtFeedback.ReadOnly = mine Is Nothing OrElse mine.Completed <> Date.MinValue OrElse t.Status = 0
            Button("Закрыть", True, AddressOf Close)
            Button("Сохранить", draft, Sub() If SaveDraft() Then Close())
            ' Saving first writes the task and its new performers and gives a new task its ID; if
            ' saving fails, AndAlso skips the run.
            Button("В работу", draft, Sub() If SaveDraft() AndAlso c_task.RunInWork() Then Close())
            ' Shown exactly when the feedback box is editable; it completes with result 0 and the
            ' typed comment.
            Button("Выполнить", Not txtFeedback.ReadOnly, Sub() If c_task.Complete(0, txtFeedback.Text, True) Then Close())
            Button("Принять результат", isOwner AndAlso t.IsReady AndAlso Not t.IsCompleted, Sub() If c_task.CloseTask() Then Close())
            Show(TaskController.MainWindow)
        End Sub

        Private Function SaveDraft() As Boolean
            With c_task
                .Title = txtTitle.Text : .Group = txtGroup.Text : .Memo = txtMemo.Text
                ' Commas and semicolons both separate logins, and blanks are dropped: "a; b,, "
                ' gives a and b.
                Dim typed = txtManagers.Text.Split({","c, ";"c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(x) x.Trim()).Where(Function(x) x <> "").ToList()
                ' Performers no longer typed are dropped, ignoring case. AddLink then skips logins
                ' that are already listed, so a login typed twice is added once.
                For Each l In .Links.Where(Function(x) Not typed.Contains(x.Manager, StringComparer.OrdinalIgnoreCase)).ToList()
                    .RemoveLink(l.Manager)
                Next
                For Each m In typed
                    .AddLink(m)
                Next
                If .Save() Then Return True
            End With
            ' On failure the error is shown and the window stays open.
            taa.ui.UI.Error(Connector.Session.LastException, Me)
            Return False
        End Function
    End Class
End Namespace
