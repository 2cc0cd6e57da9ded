Imports NUnit.Framework
Imports soldaro.services
Imports soldaro.tasks.ext
Imports soldaro.wms.ext
Imports soldaro.documents.ext
Imports Doc = soldaro.documents.ext.Documents
Imports Task = soldaro.tasks.ext.Tasks

' soldaro.tasks.ext, soldaro.wms.ext and soldaro.documents.ext against the SQL Server stand-in,
' logged in as the seeded administrator (manager 1, login admin).
<TestFixture>
Public Class ExtTests
    ''' <summary>
    ''' One session serves every test in the fixture: it is opened in LogIn and closed in LogOut.
    ''' </summary>
    Private s As Session

    <OneTimeSetUp>
    Public Sub LogIn()
        s = New Session With {.ApplicationEx = "tests"}
        Assert.That(s.Login(New FailProtector("primary").Servers(0).IP, "admin", "admin", "de"), [Is].True, s.LastException?.Message)
        ' Both library entry points get the same session, so the task, queue and document classes
        ' below work under one login.
        Connector.Session = s
        soldaro.wms.ext.Program.Session = s
    End Sub

    <OneTimeTearDown>
    Public Sub LogOut()
        s.Close()
    End Sub

    Private Function NewTask(ParamArray managers As String()) As Task
        ' The random six-character suffix keeps titles from different runs apart. The task is
        ' saved before it is returned, so callers get a real ID.
        Dim t As New Task(0, Nothing) With {.Title = "Проверить приход №" & Guid.NewGuid().ToString("N").Substring(0, 6), .Group = "Тест"}
        For Each m In managers
            t.AddLink(m)
        Next
        Assert.That(t.Save(), [Is].True, s.LastException?.Message)
        Return t
    End Function

    <Test>
    Public Sub TaskIsSavedAndReadBack()
        Dim created = 0
        Dim t As New Task(0, Nothing) With {.Title = "Позвонить клиенту", .Memo = "до обеда", .Link = Guid.NewGuid()}
        AddHandler t.ObjectCreated, Sub() created += 1
        t.AddLink("admin")
        Assert.That(t.Save(), [Is].True, s.LastException?.Message)
        ' Reading back by ID through a new object checks what was stored. Owner is expected to be
        ' the logged-in login, even though only Title, Memo and Link were set.
        Dim back As New Task(t.ID, Nothing)
        Assert.That({back.Title, back.Memo, back.Owner, back.Links.Single().Manager}, [Is].EqualTo({"Позвонить клиенту", "до обеда", "admin", "admin"}))
        Assert.That(back.Link = t.Link AndAlso created = 1, [Is].True)
        ' The lookup by GUID must find the same row as the lookup by ID.
        Assert.That(New Task(back.GUID).ID, [Is].EqualTo(t.ID))
    End Sub

    <Test>
    Public Sub TaskIsReadyOnlyWhenEveryPerformerHasCompleted()
        Dim two = NewTask("admin", "kladov")
        ' With two performers, Complete(0, …) completes only the current login's link. IsReady
        ' stays False until the second performer has also completed.
        Assert.That(two.RunInWork(), [Is].True)
        Assert.That(two.Complete(0, "сделано", False), [Is].True)
        Assert.That(two.IsReady, [Is].False)
        Assert.That(two.GetMyLink().Feedback, [Is].EqualTo("сделано"))
        Dim one = NewTask("admin")
        Assert.That(one.RunInWork() AndAlso one.Complete(0, "", False), [Is].True)
        ' With a single performer, completing makes the task ready but not completed. Only
        ' CloseTask completes it, and reloading by ID shows that this was stored.
        Assert.That(one.IsReady AndAlso Not one.IsCompleted, [Is].True)
        Assert.That(one.CloseTask() AndAlso New Task(one.ID, Nothing).IsCompleted, [Is].True)
    End Sub

    <Test>
    Public Sub MonitoringListsTheLoginsOpenTasks()
        Dim mine = NewTask("admin")
        Dim other = NewTask("kladov")
        Assert.That(mine.RunInWork() AndAlso other.RunInWork(), [Is].True)
        Dim loaded = 0
        ' TasksLoaded is a shared event. The handler is kept in a variable so that exactly this
        ' delegate can be removed again.
        Dim h As TaskController.TasksLoadedEventHandler = Sub() loaded += 1
        AddHandler TaskController.TasksLoaded, h
        TaskController.SetOwner("admin")
        TaskController.StartMonitoring()
        TaskController.StopMonitoring()
        RemoveHandler TaskController.TasksLoaded, h
        ' Starting and then stopping monitoring is expected to load the task list exactly once.
        Assert.That(loaded, [Is].EqualTo(1))
        ' The list holds only tasks of the owner set through SetOwner: the one linked to admin,
        ' not the one linked to the other login.
        Assert.That(TaskController.Tasks.Any(Function(t) t.ID = mine.ID) AndAlso Not TaskController.Tasks.Any(Function(t) t.ID = other.ID), [Is].True)
    End Sub

    <Test>
    Public Sub QueueEntryIsSavedReadBackAndDiscarded()
        Dim link = Guid.NewGuid()
        Dim p As New WMSQueuePackage
        ' Count is negative here. Reading back is expected to give Status 1 and a
        ' ResultDestination equal to the DestinationDevision of 3.
        p.Add(New WMSQueueIO With {.Source = IOSource.Doc, .SourceEx = "15", .Link = link, .Code = 1001, .Name = "Фильтр масляный",
                                   .Count = -5, .SourceWH = 1, .SourceDevision = 1, .DestinationWH = 2, .DestinationDevision = 3, .Priority = 300})
        Assert.That(p.Save(), [Is].True, s.LastException?.Message)
        Dim back As New WMSQueuePackage
        back.LoadByLink(link, IOSource.Doc)
        Dim q = back.Items.Single()
        Assert.That({q.Name, CStr(q.Count), CStr(q.Status), CStr(q.ResultDestination), q.SourceDefinition.Name},
                    [Is].EqualTo({"Фильтр масляный", "-5", "1", "3", "Перемещение по документу"}))
        Assert.That(New WMSQueueIO(q.ID).Code, [Is].EqualTo(1001))
        ' Discard alone changes only the object. The package has to be saved before a new
        ' LoadByLink with the same link and source finds nothing.
        q.Discard("Правка пакета")
        Assert.That(back.Save(), [Is].True)
        Dim after As New WMSQueuePackage
        after.LoadByLink(link, IOSource.Doc)
        Assert.That(after.Items, [Is].Empty)
    End Sub

    <Test>
    Public Sub OnlyCollectedEntriesArePreparedForLoading()
        ' Next(999) gives 0 to 998, so the warehouse is 9000 to 9998. PrepareQueueToLoading works
        ' per warehouse, so a random one keeps entries from other runs out of the result.
        Dim wh = 9000 + New Random().Next(999)
        Dim p As New WMSQueuePackage
        p.Add(New WMSQueueIO With {.Source = IOSource.CheckMove, .Name = "собрано", .Count = 1, .SourceWH = wh})
        p.Add(New WMSQueueIO With {.Source = IOSource.CheckMove, .Name = "не собрано", .Count = 1, .SourceWH = wh})
        Assert.That(p.Save(), [Is].True)
        Dim toggled As WMSQueueIO = Nothing
        ' CollectedToggle is shared, so the handler is removed right after the toggle. The item it
        ' receives must carry a Collected time other than Date.MinValue.
        Dim h As WMSQueueIO.CollectedToggleEventHandler = Sub(e) toggled = e
        AddHandler WMSQueueIO.CollectedToggle, h
        Assert.That(p.Items(0).ToggleCollected(), [Is].True)
        RemoveHandler WMSQueueIO.CollectedToggle, h
        Assert.That(toggled.Collected, [Is].Not.EqualTo(Date.MinValue))
        Assert.That(QueueServices.PrepareQueueToLoading(wh), [Is].True, s.LastException?.Message)
        ' Both entries are reloaded by ID: the collected one is expected at status 3, the other
        ' still at 1.
        Assert.That({New WMSQueueIO(p.Items(0).ID).Status, New WMSQueueIO(p.Items(1).ID).Status}, [Is].EqualTo({3, 1}))
    End Sub

    <Test>
    Public Sub DocumentIsSavedReadBackAndAcceptedWithItsHandlersCommands()
        ' TestOrderType sets NeedChain to False, so StartDocument can accept this document without
        ' a signing chain.
        Dim d As New Doc With {.Type = TestOrderType.TypeID, .Comment = "Приказ", .Firm = 1, .Devisioin = 1}
        d.SetEx("begin", "01.02.2027")
        ' An element appended straight into the Ex XML must survive Save and come back under data
        ' after reloading.
        d.Ex.Item("data").AppendChild(d.Ex.CreateElement("items"))
        Assert.That(d.Save(), [Is].True, s.LastException?.Message)
        Dim back As New Doc(d.ID, Nothing)
        Assert.That({back.Comment, back.GetEx("begin", ""), back.Owner, CStr(back.Ex.Item("data").Item("items") IsNot Nothing)}, [Is].EqualTo({"Приказ", "01.02.2027", "admin", "True"}))
        ' Save assigns a positive number, and an object freshly loaded from the database reports
        ' no changes.
        Assert.That(back.Number, [Is].GreaterThan(0))
        Assert.That(back.Changed, [Is].False)
        ' DocumentAccept is shared. The handler adds its statement only for this document's ID and
        ' is removed in Finally, so later tests see no extra SQL.
        Dim h As Doc.DocumentAcceptEventHandler = Sub(e) If e.doc.ID = d.ID Then e.sqls.Add("update [dbo].[Documents] set [docComment] = 'проведен' where [docID] = " & e.doc.ID)
        AddHandler Doc.DocumentAccept, h
        Try
            Assert.That(back.StartDocument(False), [Is].True, s.LastException?.Message)
        Finally
            RemoveHandler Doc.DocumentAccept, h
        End Try
        ' Status 2 and the comment written by the handler's statement show that the added
        ' statement ran as part of the accept.
        Assert.That({CStr(back.Status), back.Comment}, [Is].EqualTo({"2", "проведен"}))
    End Sub

    <Test>
    Public Sub DocumentIsSignedLevelByLevelThroughTasks()
        ' A random firm has no signing flows yet. TestApplicationType keeps the base NeedChain, so
        ' the first start is expected to fail and report the missing chain.
        Dim d As New Doc With {.Type = TestApplicationType.TypeID, .Comment = "Заявление", .Firm = 5000 + New Random().Next(10000)}
        Assert.That(d.Save(), [Is].True, s.LastException?.Message)
        Dim errors As New List(Of Exception)
        AddHandler d.DocumentStartError, Sub(e) errors.AddRange(e.exceptions)
        Assert.That(d.StartDocument(False), [Is].False)
        Assert.That(errors.Single().Message, Does.Contain("цепочка"))
        For i = 1 To 2
            ' Two identical flow records with LinkType 2 are expected to produce two chain levels,
            ' 1 and 2, once FillChain runs.
            Assert.That(New DocumentsFlows With {.DocumentType = d.Type, .Firm = d.Firm, .LinkType = 2, .ObjectID = 1}.Save(), [Is].True)
        Next
        d.FillChain()
        Assert.That(d.Chains.Select(Function(c) c.Level), [Is].EqualTo({1, 2}))
        Dim chained = 0
        AddHandler d.DocumentChainAccepted, Sub(e) chained += 1
        Assert.That(d.StartDocument(False), [Is].True, s.LastException?.Message)
        ' The newest task whose taskLink equals the document's GUID is the signing task raised by
        ' StartDocument.
        Dim task = New Task(CInt(s.ExecuteScalar("select max([taskID]) from [dbo].[Tasks] where [taskLink] = '" & d.GUID.ToString() & "'")), Nothing)
        Dim link = task.GetMyLink()
        ' While signatures are pending, the document stays at status 1 and the task carries the
        ' document task source.
        Assert.That({task.Source, d.Status}, [Is].EqualTo({Doc.TaskSource, 1}))
        ' The task link's Link value identifies the chain step that the current login has to sign.
        Dim level1 As New DocumentsChain(link.Link, Nothing)
        Assert.That(level1.Level, [Is].EqualTo(1))
        Assert.That(d.Accept(level1, False), [Is].True)
        ' Signing level 1 raises DocumentChainAccepted once but leaves the status at 1. Level 2 is
        ' still unsigned, and the level 1 task is ready.
        Assert.That({chained, d.Status}, [Is].EqualTo({1, 1}))
        Assert.That(d.GetLevelIsSigned(1) AndAlso Not d.GetLevelIsSigned(2) AndAlso New Task(task.ID, Nothing).IsReady, [Is].True)
        ' GetFirstChain yields the next unsigned step. Signing it moves the document to status 2
        ' and leaves no steps.
        Assert.That(d.Accept(d.GetFirstChain().Single(), False), [Is].True)
        Assert.That({d.Status, d.GetFirstChain().Count}, [Is].EqualTo({2, 0}))
    End Sub

    Public Class TestOrderType
        Inherits DocumentType
        ''' <summary>
        ''' Fixed type IDs let the tests build documents of these types. Open returns False, so no
        ''' window is shown for them.
        ''' </summary>
        Public Const TypeID As Integer = 901
        Public Overrides ReadOnly Property ID As Integer = TypeID
        Public Overrides ReadOnly Property Name As String = "Тестовый приказ"
        Public Overrides ReadOnly Property NeedChain As Boolean = False
        Public Overrides Function Open(doc As Doc) As Boolean
            Return False
        End Function
    End Class

    Public Class TestApplicationType
        Inherits DocumentType
        Public Const TypeID As Integer = 902
        Public Overrides ReadOnly Property ID As Integer = TypeID
        Public Overrides ReadOnly Property Name As String = "Тестовое заявление"
        Public Overrides Function Open(doc As Doc) As Boolean
            Return False
        End Function
    End Class
End Class
