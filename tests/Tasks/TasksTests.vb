Imports System.Reflection
Imports NUnit.Framework
Imports soldaro.pos
Imports Task = soldaro.tasks.ext.Tasks

' 011 (tasks) joined as the POS joins it: its connector registers its rights and connects; each
' logon sets the part's session (task monitoring) and docks the task list; 'Задачи' opens the journal.
<TestFixture>
Public Class TasksTests
    Private s As soldaro.services.Session

    Private Sub LogOn()
        ' AuthoriseApplication is non-public and static, so it is called through reflection with
        ' the session as its only argument; tests call it again to run a fresh logon after
        ' creating tasks.
        GetType(GlobalAutentification).GetMethod("AuthoriseApplication", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, {s})
    End Sub

    <OneTimeSetUp>
    Public Sub Connect()
        s = New soldaro.services.Session With {.ApplicationEx = "tests"}
        ' The order matters: log in, set the role, register the connector's rights before
        ' OnConnect, and only then run the first logon, which docks the task list the tests look
        ' for.
        Assert.That(s.Login(Program.DefaultServer, "admin", "admin", "de"), [Is].True, s.LastException?.Message)
        Assert.That(GlobalAutentification.SetRole(s), [Is].True)
        Dim c As New soldaro.tasks.connector
        Rights.RegisterModule(c)
        c.OnConnect()
        LogOn()
    End Sub

    Private Function RunningTask() As Task
        ' ID 0 makes a new task; a GUID in the title keeps it apart from tasks of other tests and
        ' runs.
        Dim t As New Task(0, Nothing) With {.Title = "Задача " & Guid.NewGuid().ToString("N")}
        ' Linking "admin" makes the logged-in administrator the performer, so the task belongs in
        ' this login's list.
        t.AddLink("admin")
        ' AndAlso runs RunInWork only when Save succeeded; on either failure the message is the
        ' session's last error.
        Assert.That(t.Save() AndAlso t.RunInWork(), [Is].True, s.LastException?.Message)
        Return t
    End Function

    ''' <summary>
    ''' Depth-first search: returns the control itself if it is a grid, else the first grid found
    ''' among its children at any depth, or Nothing when there is none.
    ''' </summary>
    Private Shared Function Grid(c As Control) As Xceed.Grid.GridControl
        Return If(TryCast(c, Xceed.Grid.GridControl), c.Controls.Cast(Of Control).Select(Function(x) Grid(x)).FirstOrDefault(Function(g) g IsNot Nothing))
    End Function

    <Test>
    Public Sub LogonLoadsTheLoginsTasksIntoTheDockedList()
        Dim t = RunningTask()
        ' The task is created before this logon, so the logon must load it into the task
        ' controller and into the docked panel's grid, whose row tags are the Task objects.
        LogOn()
        Assert.That(soldaro.tasks.ext.TaskController.Tasks.Select(Function(x) x.ID), Has.Member(t.ID))
        ' The panel is looked up by its caption among the auto-hide containers; Single fails the
        ' test if it is missing or docked twice.
        Dim panel = Program.PrimaryWindow.DockManager1.AutoHideContainers.SelectMany(Function(h) h.Controls.OfType(Of DevExpress.XtraBars.Docking.DockPanel)).Single(Function(p) p.Text = "Планировщик задач")
        Assert.That(Grid(panel).DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CType(r.Tag, Task).ID), Has.Member(t.ID))
    End Sub

    <Test>
    Public Sub ATaskInTheDockedListIsReadyOnceItsPerformerHasDoneIt()
        Dim t = RunningTask()
        LogOn()
        Threading.Thread.Sleep(1100)
        ' Done in another window (another copy of the task), then seen by the next watch of the list.
        Assert.That(New Task(t.ID, Nothing).Complete(0, "", False), [Is].True)
        ' Poll is non-public and static, so it is invoked through reflection with the argument
        ' False, as one watch of the list.
        GetType(soldaro.tasks.ext.TaskController).GetMethod("Poll", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {False})
        Dim panel = Program.PrimaryWindow.DockManager1.AutoHideContainers.SelectMany(Function(h) h.Controls.OfType(Of DevExpress.XtraBars.Docking.DockPanel)).Single(Function(p) p.Text = "Планировщик задач")
        Assert.That(Grid(panel).DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CType(r.Tag, Task)).Single(Function(x) x.ID = t.ID).IsReady, [Is].True)
    End Sub

    Private Function PanelsTaskIDs() As List(Of Integer)
        ' Polls once, then returns the IDs of the tasks shown in the docked panel's grid, so
        ' callers see the list as the next watch leaves it.
        GetType(soldaro.tasks.ext.TaskController).GetMethod("Poll", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {False})
        Dim panel = Program.PrimaryWindow.DockManager1.AutoHideContainers.SelectMany(Function(h) h.Controls.OfType(Of DevExpress.XtraBars.Docking.DockPanel)).Single(Function(p) p.Text = "Планировщик задач")
        Return Grid(panel).DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CType(r.Tag, Task).ID).ToList()
    End Function

    <Test>
    Public Sub ATaskClosedElsewhereLeavesTheDockedListAtTheNextWatch()
        Dim t = RunningTask()
        LogOn()
        ' Both the completion and the closing go through fresh copies loaded by ID, not through
        ' the list's own objects.
        Assert.That(New Task(t.ID, Nothing).Complete(0, "", False) AndAlso New Task(t.ID, Nothing).CloseTask(), [Is].True)
        Assert.That(PanelsTaskIDs(), Has.No.Member(t.ID))
    End Sub

    <Test>
    Public Sub ATaskSetFromThePanelLeavesItOnceClosed()
        Dim panel = Program.PrimaryWindow.DockManager1.AutoHideContainers.SelectMany(Function(h) h.Controls.OfType(Of DevExpress.XtraBars.Docking.DockPanel)).Single(Function(p) p.Text = "Планировщик задач")
        Dim ctl = Grid(panel).Parent
        ' Climbs from the grid to the enclosing task list control, which owns the New task button.
        While TypeOf ctl IsNot soldaro.tasks.ctrlTasksList : ctl = ctl.Parent : End While
        Field(Of ToolStripButton)(ctl, "btnNewTask").PerformClick()
        ' The editor is found by its type name among open forms; Single requires that no other
        ' task editor is still open from an earlier test.
        Dim frm = Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType.Name = "frmTask")
        Dim title = "Из панели " & Guid.NewGuid().ToString("N")
        CType(frm.GetType.GetField("txtTitle", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), TextBox).Text = title
        CType(frm.GetType.GetField("txtManagers", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), TextBox).Text = "admin"
        ' The buttons sit in the editor's single flow panel and are found by caption.
        frm.Controls.OfType(Of FlowLayoutPanel).Single().Controls.OfType(Of Button).Single(Function(b) b.Text = "В работу").PerformClick()
        ' The unique title is how the newly made task is found in the controller's list.
        Dim t = soldaro.tasks.ext.TaskController.Tasks.Single(Function(x) x.Title = title)
        Assert.That(t.Complete(0, "", False) AndAlso t.CloseTask(), [Is].True)
        Assert.That(PanelsTaskIDs(), Has.No.Member(t.ID))
    End Sub

    <Test>
    Public Sub ADraftDeletedFromTheJournalTakesItsPerformers()
        Dim draft As New Task(0, Nothing) With {.Title = "Черновик " & Guid.NewGuid().ToString("N")}
        draft.AddLink("driver")
        Assert.That(draft.Save(), [Is].True, s.LastException?.Message)
        ' frmTasks.btnDelete_Click's statement for a draft.
        s.Execute("delete from Tasks where taskID in (" & draft.ID & ") and taskStatus = 0", False, Nothing)
        Assert.That(CInt(s.QueryValue("select count(*) from [dbo].[TasksLinks] where [tslParent] = @p0", draft.ID)), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub APerformerTakenOffADraftInItsWindowIsNotKeptBySaving()
        Dim draft As New Task(0, Nothing) With {.Title = "Черновик " & Guid.NewGuid().ToString("N")}
        draft.AddLink("admin") : draft.AddLink("driver")
        Assert.That(draft.Save(), [Is].True, s.LastException?.Message)
        ' The draft is saved with two performers, then opened from a fresh copy, as the editor
        ' would be.
        Dim opened As New Task(draft.ID, Nothing)
        opened.Edit()
        Dim frm = Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType.Name = "frmTask")
        ' Replacing the managers text with "admin" alone takes "driver" off; after saving, the
        ' stored links must hold only "admin".
        CType(frm.GetType.GetField("txtManagers", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), TextBox).Text = "admin"
        frm.Controls.OfType(Of FlowLayoutPanel).Single().Controls.OfType(Of Button).Single(Function(b) b.Text = "Сохранить").PerformClick()
        ' Saving closes the editor, so its form must be disposed.
        Assert.That(frm.IsDisposed, [Is].True)
        Assert.That(New Task(draft.ID, Nothing).Links.Select(Function(l) l.Manager), [Is].EqualTo({"admin"}))
    End Sub

    <Test>
    Public Sub PanelsNewTaskOpensItsEditorAndListsItAfterSaving()
        Dim panel = Program.PrimaryWindow.DockManager1.AutoHideContainers.SelectMany(Function(h) h.Controls.OfType(Of DevExpress.XtraBars.Docking.DockPanel)).Single(Function(p) p.Text = "Планировщик задач")
        Dim ctl = Grid(panel).Parent
        While TypeOf ctl IsNot soldaro.tasks.ctrlTasksList : ctl = ctl.Parent : End While
        Field(Of ToolStripButton)(ctl, "btnNewTask").PerformClick()
        Dim frm = Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType.Name = "frmTask")
        Dim title = "Из панели " & Guid.NewGuid().ToString("N")
        CType(frm.GetType.GetField("txtTitle", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), TextBox).Text = title
        ' The task saved from the panel must appear in the panel's grid at once, matched by title.
        frm.Controls.OfType(Of FlowLayoutPanel).Single().Controls.OfType(Of Button).Single(Function(b) b.Text = "Сохранить").PerformClick()
        Assert.That(frm.IsDisposed, [Is].True)
        Assert.That(Grid(panel).DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CType(r.Tag, Task).Title), Has.Member(title))
    End Sub

    <Test>
    Public Sub TasksButtonOpensTheJournalListingTheTasksAndDrafts()
        Dim t = RunningTask()
        ' A draft saved with no performers must still be listed once the journal shows drafts.
        Dim draft As New Task(0, Nothing) With {.Title = "Черновик без исполнителей"}
        Assert.That(draft.Save(), [Is].True)
        Dim btn = Program.PrimaryWindow.btnTasks
        Program.PrimaryWindow.Show()
        Assert.That(btn.Visibility, [Is].EqualTo(DevExpress.XtraBars.BarItemVisibility.Always))
        ' PerformClick of a bar item is non-public, so it is invoked through reflection with a
        ' null argument.
        GetType(DevExpress.XtraBars.BarItem).GetMethod("PerformClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(btn, {Nothing})
        ' The journal opens as the newest MDI child of the primary window.
        Dim frm = Program.PrimaryWindow.MdiChildren.Last()
        ' Re-reads the grid on each call, since selecting another tree node reloads its rows; in
        ' this journal the row tags are task IDs.
        Dim listed = Function() Grid(frm).DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CInt(r.Tag)).ToList()
        Assert.That(listed(), Has.Member(t.ID))
        Dim tree = CType(frm.Controls.Find("treeStatus", True)(0), TreeView)
        ' Selecting the node tagged "draft" switches the list to drafts.
        tree.SelectedNode = tree.Nodes.Cast(Of TreeNode).Single(Function(n) CStr(n.Tag) = "draft")
        Assert.That(listed(), Has.Member(draft.ID))
        frm.Close()
    End Sub

    <Test>
    Public Sub PostponingSelectedTasksLeavesTheOnesTheLoginDoesNotPerform()
        Dim mine = RunningTask()
        Dim other As New Task(0, Nothing) With {.Title = "Чужая " & Guid.NewGuid().ToString("N")}
        ' "manager2" performs this task, not the logged-in administrator.
        other.AddLink("manager2")
        Assert.That(other.Save() AndAlso other.RunInWork(), [Is].True)
        Dim frm As New soldaro.tasks.frmTasks
        frm.Show()
        Dim tree = CType(frm.Controls.Find("treeStatus", True)(0), TreeView)
        tree.SelectedNode = tree.Nodes.Cast(Of TreeNode).Single(Function(n) CStr(n.Tag) = "active")
        ' Both tasks are selected, so postponing has to sort out which of them the login performs.
        For Each r In Grid(frm).DataRows.Cast(Of Xceed.Grid.DataRow).Where(Function(x) {mine.ID, other.ID}.Contains(CInt(x.Tag)))
            Grid(frm).SelectedRows.Add(r)
        Next
        ' The confirmation that the postponing asks for is answered Yes by the button caption with
        ' its accelerator "&" removed.
        OnDialog(Of Form)(Sub(m) m.Controls.OfType(Of Button).Single(Function(b) b.Text.Replace("&", "") = "Yes").PerformClick())
        Field(Of ToolStripButton)(frm, "btnDoMoved").PerformClick()
        Dim moved = Function(t As Task) CBool(s.QueryValue("select taskMoved from Tasks where taskID = @p0", t.ID))
        ' Only the login's own task is marked as moved; the other performer's task is left as it
        ' was.
        Assert.That({moved(mine), moved(other)}, [Is].EqualTo({True, False}))
        frm.Close()
    End Sub
End Class
