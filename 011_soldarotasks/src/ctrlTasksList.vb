' Keeps a grid in step with TaskController's task list, with each row holding its task object in
' Tag and redrawn from it by DrawRow. StartServices must run first: it subscribes to the
' controller's load, new-task and changed-task events and fills the grid. Double-clicking a row
' edits its task and refreshes that row when the task is saved.
Imports System.Collections.Generic
Imports soldaro.tasks.ext

Public Class ctrlTasksList
    Private Delegate Sub AddTaskCallback(ByVal tsk As ext.Tasks)
    ''' <summary>
    ''' Tasks that already have an ObjectSaved handler, so repeated double-clicks don't attach
    ''' duplicate handlers.
    ''' </summary>
    Private ReadOnly savedHandlerTasks As New HashSet(Of ext.Tasks)

    Private Sub btnNewTask_Click(sender As Object, e As EventArgs) Handles btnNewTask.Click
        Dim tsk As New ext.Tasks(0, Nothing)

        ' The new task is handed to the controller only after its ObjectCreated event fires, not
        ' when it is constructed.
        AddHandler tsk.ObjectCreated, Sub()
                                          TaskController.AddTask(tsk)
                                      End Sub
        tsk.Edit()
    End Sub

    Private Sub DrawRow(ByVal r As Xceed.Grid.DataRow)
        Dim t As ext.Tasks = r.Tag

        With r
            .Cells("itmID").Value = t.ID
            .Cells("itmTitle").Value = t.Title
            .EndEdit()
        End With
    End Sub

    Private Sub ReloadTasks()
        ' The grid is wrapped in BeginInit/EndInit while all rows are cleared and rebuilt.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()

        For Each tsk In TaskController.Tasks
            Dim drw As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
            drw.Tag = tsk
            Me.DrawRow(drw)
        Next
        grdItems.EndInit()
    End Sub

    Private Sub AddTask(ByVal tsk As ext.Tasks)
        ' NewTask may arrive on another thread, so the call re-enters itself on the control's
        ' thread.
        If Me.InvokeRequired Then
            ' Сделаем вызов делегата внутри вызова основного потока контрола, таким образом избежим использования примитивов синхронизации
            Dim d As New AddTaskCallback(AddressOf AddTask)
            Invoke(d, New Object() {tsk})
        Else
            Dim drw As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
            drw.Tag = tsk
            Me.DrawRow(drw)
        End If
    End Sub

    Public Sub StartServices()
        TaskController.MainWindow = soldaro.pos.Program.PrimaryWindow
        AddHandler TaskController.TasksLoaded, AddressOf ReloadTasks
        AddHandler TaskController.NewTask, AddressOf AddTask
        AddHandler TaskController.ChangedTask, AddressOf ChangeTask
        Me.ReloadTasks()
    End Sub

    Private Sub ChangeTask(ByVal task As ext.Tasks)
        For Each r As Xceed.Grid.DataRow In grdItems.DataRows
            ' Rows are matched by task ID, and only the first match is redrawn.
            If r.Tag.ID = task.ID Then
                Me.DrawRow(r)
                Exit For
            End If
        Next
    End Sub

    Private Sub EditTask(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column12.DoubleClick
        Dim tsk As ext.Tasks = sender.ParentRow.Tag

        If savedHandlerTasks.Add(tsk) Then
            AddHandler tsk.ObjectSaved, Sub() Me.ChangeTask(tsk)
        End If
        tsk.Edit()
    End Sub

    Private Sub btnComplete_Click(sender As Object, e As EventArgs) Handles btnComplete.Click
        If grdItems.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        ' Only the first selected row is completed.
        Dim tsk As ext.Tasks = grdItems.SelectedRows(0).Tag

        tsk.Complete(0, "", True)
    End Sub
End Class
