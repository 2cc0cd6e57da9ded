Imports soldaro.services
Imports soldaro.services.SQL

Namespace soldaro.tasks.ext

    ''' <summary>The session the task classes (and the document classes built on them) work through.</summary>
    Public NotInheritable Class Connector
        Public Shared Property Session As Session
    End Class

    ''' <summary>Values of a row as the classes keep them.</summary>
    Public Module Db
        Public Function ToGuid(v As Object) As Guid
            If v Is Nothing OrElse IsDBNull(v) OrElse v.ToString() = "" Then Return Guid.Empty
            Return If(TypeOf v Is Guid, CType(v, Guid), New Guid(v.ToString()))
        End Function
        Public Function ToDate(v As Object) As Date
            Return If(v Is Nothing OrElse IsDBNull(v), Date.MinValue, CDate(v))
        End Function
        Public Function ToStr(v As Object) As String
            Return If(v Is Nothing OrElse IsDBNull(v), "", CStr(v))
        End Function
        ''' <summary>Runs an insert whose text ends with "SELECT @@IDENTITY" and returns the new id (0 on failure).</summary>
        Public Function Insert(s As Session, table As String, c As classSQLCollection) As Integer
            Dim b As New List(Of Object)
            Dim v = s.QueryValue("insert into [dbo].[" & table & "]" & c.InsertData(, b) & " SELECT @@IDENTITY", b.ToArray())
            Return If(s.LastException Is Nothing AndAlso v IsNot Nothing AndAlso Not IsDBNull(v), CInt(v), 0)
        End Function
    End Module

    ''' <summary>A performer of a task: one login, when it read, started and completed its part, and its answer.</summary>
    Public Class TasksLinks
        Public Property ID As Integer
        Public Property GUID As Guid = Guid.NewGuid()
        Public Property Parent As Integer
        Public Property Manager As String = ""
        ''' <summary>The object this performer's part is about (e.g. a document chain step).</summary>
        Public Property Link As Guid
        Public Property Readed As Date
        Public Property Start As Date
        Public Property Completed As Date
        Public Property Feedback As String = ""
        Public Property Result As Integer

        Public Sub New(manager As String)
            Me.Manager = manager
        End Sub

        Public Sub New(r As SessionReader)
            ID = CInt(r("tslID")) : GUID = ToGuid(r("tslGUID")) : Parent = CInt(r("tslParent"))
            Manager = ToStr(r("tslManager")) : Link = ToGuid(r("tslLink")) : Readed = ToDate(r("tslReaded"))
            Start = ToDate(r("tslStart")) : Completed = ToDate(r("tslCompleted")) : Feedback = ToStr(r("tslFeedback"))
            Result = CInt(r("tslResult"))
        End Sub

        Friend Function InsertSQL(parent As Integer) As KeyValuePair(Of String, Object())
            Dim c As New classSQLCollection, b As New List(Of Object)
            c.Add("tslGUID", GUID) : c.Add("tslParent", parent) : c.Add("tslManager", Manager)
            If Link <> Guid.Empty Then c.Add("tslLink", Link)
            Return New KeyValuePair(Of String, Object())("insert into [dbo].[TasksLinks]" & c.InsertData(, b), b.ToArray())
        End Function
    End Class

    ''' <summary>
    ''' A task: its owner sets it (draft, status 0), runs it (status 1) for its performers (Links); each
    ''' performer completes its part, the task is ready when all have, and the owner then closes it.
    ''' </summary>
    Public Class Tasks
        Public Property ID As Integer
        Public Property GUID As Guid = Guid.NewGuid()
        Public Property Source As Integer
        Public Property Owner As String = ""
        Public Property Author As String = ""
        Public Property Group As String = ""
        Public Property Title As String = ""
        Public Property Memo As String = ""
        Public Property Link As Guid
        Public Property Status As Integer
        Public Property Flag As Integer
        Public Property Priority As Integer
        Public Property Created As Date
        Public Property Begins As Date
        Public Property Ends As Date
        Public Property Run As Date
        Public Property Ready As Date
        Public Property Completed As Date
        ''' <summary>When the task or a performer's part last changed.</summary>
        Public Property Changed As Date
        Public ReadOnly Property Links As New List(Of TasksLinks)
        ''' <summary>Performer entries dropped by RemoveLink, deleted by the next save.</summary>
        Private ReadOnly c_removed As New List(Of Integer)

        ''' <summary>Raised by the first save, which writes the task.</summary>
        Public Event ObjectCreated()
        Public Event ObjectSaved()

        Public Sub New()
        End Sub

        ''' <summary>The task of that id (0: a new one), from the row r when given.</summary>
        Public Sub New(id As Integer, Optional r As SessionReader = Nothing)
            If r IsNot Nothing Then
                Fill(r)
                ReloadLinks()
            ElseIf id > 0 Then
                Load("[taskID] = @p0", id)
            End If
        End Sub

        ''' <summary>The task with that GUID.</summary>
        Public Sub New(guid As Guid, Optional r As SessionReader = Nothing)
            If r Is Nothing Then Load("[taskGUID] = @p0", guid) Else Fill(r) : ReloadLinks()
        End Sub

        Private Sub Load(where As String, ParamArray values As Object())
            Dim r = Connector.Session.QueryReader("select * from [dbo].[Tasks] where " & where, values)
            If r Is Nothing Then Throw Connector.Session.LastException
            If Not r.Read() Then Throw New Exception("Задача не найдена")
            Fill(r)
            ReloadLinks()
        End Sub

        Private Sub Fill(r As SessionReader)
            ID = CInt(r("taskID")) : GUID = ToGuid(r("taskGUID")) : Source = CInt(r("taskSource"))
            Owner = ToStr(r("taskOwner")) : Author = ToStr(r("taskAuthor")) : Group = ToStr(r("taskGroup"))
            Title = ToStr(r("taskTitle")) : Memo = ToStr(r("taskMemo")) : Link = ToGuid(r("taskLink"))
            Status = CInt(r("taskStatus")) : Flag = CInt(r("taskFlag")) : Priority = CInt(r("taskPriority"))
            Created = ToDate(r("taskCreated")) : Begins = ToDate(r("taskBegins")) : Ends = ToDate(r("taskEnds"))
            Run = ToDate(r("taskRun")) : Ready = ToDate(r("taskReady")) : Completed = ToDate(r("taskCompleted"))
            Changed = ToDate(r("taskChanged"))
        End Sub

        Public Sub Reload()
            If ID > 0 Then Load("[taskID] = @p0", ID)
        End Sub

        Public Sub ReloadLinks(Optional r As SessionReader = Nothing)
            Links.Clear()
            If r Is Nothing Then r = Connector.Session.QueryReader("select * from [dbo].[TasksLinks] where [tslParent] = @p0 order by [tslID]", ID)
            If r Is Nothing Then Return
            While r.Read()
                Links.Add(New TasksLinks(r))
            End While
        End Sub

        Public ReadOnly Property IsReady As Boolean
            Get
                Return Ready <> Date.MinValue
            End Get
        End Property

        Public ReadOnly Property IsCompleted As Boolean
            Get
                Return Completed <> Date.MinValue
            End Get
        End Property

        ''' <summary>Adds a performer (a login) unless it is one already; written by the next save.</summary>
        Public Sub AddLink(manager As String)
            If Not Links.Any(Function(l) String.Equals(l.Manager, manager, StringComparison.OrdinalIgnoreCase)) Then Links.Add(New TasksLinks(manager))
        End Sub

        ''' <summary>Drops a performer (a login); one already written is deleted by the next save.</summary>
        Public Sub RemoveLink(manager As String)
            For Each l In Links.Where(Function(x) String.Equals(x.Manager, manager, StringComparison.OrdinalIgnoreCase)).ToList()
                If l.ID > 0 Then c_removed.Add(l.ID)
                Links.Remove(l)
            Next
        End Sub

        ''' <summary>The current login's performer entry, or Nothing.</summary>
        Public Function GetMyLink() As TasksLinks
            Dim me_ = Connector.Session.CurrentLogin.Login
            Return Links.FirstOrDefault(Function(l) String.Equals(l.Manager, me_, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>Writes the task and its new performers in one batch; False with Session.LastException set on failure.</summary>
        Public Function Save() As Boolean
            Dim s = Connector.Session
            Dim c As New classSQLCollection
            c.Add("taskSource", Source) : c.Add("taskGroup", Group) : c.Add("taskTitle", Title) : c.Add("taskMemo", Memo)
            c.Add("taskLink", If(Link = Guid.Empty, Nothing, CObj(Link))) : c.Add("taskFlag", Flag) : c.Add("taskPriority", Priority)
            c.Add("taskBegins", If(Begins = Date.MinValue, Nothing, CObj(Begins))) : c.Add("taskEnds", If(Ends = Date.MinValue, Nothing, CObj(Ends))) : c.Add("taskChanged", "getdate()", True)
            Dim created = ID = 0
            If created Then
                c.Add("taskGUID", GUID) : c.Add("taskStatus", Status)
                c.Add("taskOwner", If(Owner = "", s.CurrentLogin.Login, Owner)) : c.Add("taskAuthor", "suser_sname()", True)
                Dim id_ = Insert(s, "Tasks", c)
                If id_ = 0 Then Return False
                ID = id_
            Else
                Dim b As New List(Of Object) From {ID}
                s.QueryExecute("update [dbo].[Tasks]" & c.UpdateData(b) & " where [taskID] = @p0", b.ToArray())
                If s.LastException IsNot Nothing Then Return False
            End If
            Dim sqls As New QueryBatch
            For Each l In Links.Where(Function(x) x.ID = 0)
                sqls.Add(l.InsertSQL(ID))
            Next
            For Each i In c_removed
                sqls.Add("delete from [dbo].[TasksLinks] where [tslID] = @p0", i)
            Next
            If Not s.QueryCollection(sqls) Then Return False
            c_removed.Clear()
            Reload()
            If created Then RaiseEvent ObjectCreated()
            RaiseEvent ObjectSaved()
            TaskController.OnChanged(Me)
            Return True
        End Function

        Private ReadOnly Property Definition As TaskType
            Get
                Return TaskType.Find(Source)
            End Get
        End Property

        ''' <summary>Opens the task in its type's window.</summary>
        Public Sub Edit()
            Definition.Edit(Me)
        End Sub

        ''' <summary>Sends the task to its performers (through its type).</summary>
        Public Function RunInWork() As Boolean
            Return Done(Function() Definition.RunInWork(Me), True)
        End Function

        ''' <summary>Completes the current login's part with the answer and comment (through the task's type).</summary>
        Public Function Complete(Optional result As Integer = 0, Optional memo As String = "", Optional gui As Boolean = True) As Boolean
            Dim l = GetMyLink()
            If l Is Nothing Then
                If gui Then taa.ui.UI.Error("Вы не являетесь исполнителем задачи")
                Return False
            End If
            l.Result = result : l.Feedback = memo
            Return Done(Function() Definition.Complete(l), gui)
        End Function

        ''' <summary>The owner accepts a ready task and closes it.</summary>
        Public Function CloseTask() As Boolean
            Return Done(Function()
                            If Not IsReady Then Throw New Exception("Задача еще не выполнена исполнителями")
                            Connector.Session.QueryExecute("update [dbo].[Tasks] set [taskCompleted] = getdate(), [taskChanged] = getdate() where [taskID] = @p0 and [taskCompleted] is null", ID)
                            Return Connector.Session.LastException Is Nothing
                        End Function, True)
        End Function

        Private Function Done(work As Func(Of Boolean), gui As Boolean) As Boolean
            Dim ok As Boolean
            Try
                ok = work()
                If Not ok AndAlso gui Then taa.ui.UI.Error(Connector.Session.LastException)
            Catch ex As Exception
                If gui Then taa.ui.UI.Error(ex)
            End Try
            If ok Then
                Reload()
                RaiseEvent ObjectSaved()
                TaskController.OnChanged(Me)
            End If
            Return ok
        End Function
    End Class
End Namespace
