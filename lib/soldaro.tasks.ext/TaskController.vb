Namespace soldaro.tasks.ext

    ''' <summary>
    ''' The current login's open tasks (its own ready ones and those where it still has a part to do),
    ''' watched every Interval while monitoring: new ones raise NewTask, changed ones are read again in place and raise ChangedTask, and when some have left the list it is loaded again (TasksLoaded). Events
    ''' come on MainWindow's thread when it is set.
    ''' </summary>
    Public NotInheritable Class TaskController
        Private Sub New()
        End Sub

        Public Shared Event TasksLoaded()
        Public Shared Event NewTask(tsk As Tasks)
        Public Shared Event ChangedTask(task As Tasks)

        Public Shared Property MainWindow As Form
        Public Shared Property Interval As Integer = 60000
        Public Shared ReadOnly Property CurrentOwner As String = ""
        Public Shared ReadOnly Property Tasks As New List(Of Tasks)

        Private Shared c_timer As Threading.Timer
        Private Shared ReadOnly c_stamps As New Dictionary(Of Integer, Date)
        Private Shared ReadOnly c_lock As New Object

        Public Shared Sub SetOwner(login As String)
            _CurrentOwner = login
        End Sub

        ''' <summary>Loads the open tasks (TasksLoaded) and starts watching them.</summary>
        Public Shared Sub StartMonitoring()
            StopMonitoring()
            Poll(True)
            c_timer = New Threading.Timer(Sub() Poll(False), Nothing, Interval, Interval)
        End Sub

        Public Shared Sub StopMonitoring()
            If c_timer IsNot Nothing Then c_timer.Dispose()
            c_timer = Nothing
        End Sub

        ''' <summary>Adds a task created here to the list (NewTask) unless it is there already.</summary>
        Public Shared Sub AddTask(t As Tasks)
            SyncLock c_lock
                If Tasks.Any(Function(x) x.ID = t.ID) Then Return
                Tasks.Add(t)
                c_stamps(t.ID) = Date.MinValue
            End SyncLock
            Raise(Sub() RaiseEvent NewTask(t))
        End Sub

        ''' <summary>A listed task was changed here: ChangedTask.</summary>
        Friend Shared Sub OnChanged(t As Tasks)
            Dim listed As Boolean
            SyncLock c_lock
                listed = Tasks.Any(Function(x) x.ID = t.ID)
            End SyncLock
            If listed Then Raise(Sub() RaiseEvent ChangedTask(t))
        End Sub

        Private Shared Sub Raise(a As Action)
            Dim w = MainWindow
            If w IsNot Nothing AndAlso w.IsHandleCreated AndAlso w.InvokeRequired Then w.BeginInvoke(a) Else a()
        End Sub

        Private Shared Sub Poll(first As Boolean)
            Dim s = Connector.Session
            If s Is Nothing OrElse CurrentOwner = "" Then Return
            Dim r = s.QueryReader(True, "select * from [dbo].[Tasks] where [taskStatus] > 0 and [taskCompleted] is null and (([taskOwner] = @p0 and [taskReady] is not null) or exists (select 1 from [dbo].[TasksLinks] where [tslParent] = [taskID] and [tslManager] = @p0 and [tslCompleted] is null)) order by [taskID]", CurrentOwner)
            If r Is Nothing Then Return
            Dim found As New List(Of Tasks)
            While r.Read()
                found.Add(New Tasks(CInt(r("taskID")), r))
            End While
            Dim added As New List(Of Tasks), changed As New List(Of Tasks), dropped As Integer
            SyncLock c_lock
                If first Then Tasks.Clear() : c_stamps.Clear()
                For Each t In found
                    Dim i = Tasks.FindIndex(Function(x) x.ID = t.ID)
                    If i < 0 Then
                        Tasks.Add(t) : added.Add(t)
                    ElseIf c_stamps(t.ID) <> t.Changed Then
                        Tasks(i).Reload() : changed.Add(Tasks(i))
                    End If
                    c_stamps(t.ID) = t.Changed
                Next
                dropped = Tasks.RemoveAll(Function(x) Not found.Any(Function(f) f.ID = x.ID) AndAlso (c_stamps(x.ID) <> Date.MinValue OrElse x.IsCompleted))
            End SyncLock
            If first OrElse dropped > 0 Then
                Raise(Sub() RaiseEvent TasksLoaded())
                Return
            End If
            For Each t In added
                Raise(Sub() RaiseEvent NewTask(t))
            Next
            For Each t In changed
                Raise(Sub() RaiseEvent ChangedTask(t))
            Next
        End Sub
    End Class
End Namespace
