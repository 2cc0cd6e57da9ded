Imports System.Xml
Imports soldaro.services
Imports soldaro.services.SQL
Imports soldaro.tasks.ext

Namespace soldaro.documents.ext

    ''' <summary>A kind of document; the parts derive their own (found as plug-ins).</summary>
    Public MustInherit Class DocumentType
        Public Enum FirmSources
            ''' <summary>The head of the document's firm signs the firm-head steps.</summary>
            Document = 0
            ''' <summary>The head of the owner's own firm signs them.</summary>
            SubordinationGroup = 1
        End Enum

        Private Shared c_types As Collection

        Public Shared ReadOnly Property Types As Collection
            Get
                If c_types Is Nothing Then c_types = Plugin.GetPluginsByType(GetType(DocumentType))
                Return c_types
            End Get
        End Property

        Public MustOverride ReadOnly Property ID As Integer
        Public MustOverride ReadOnly Property Name As String
        ''' <summary>Opens the document in the type's window.</summary>
        Public MustOverride Function Open(doc As Documents) As Boolean

        ''' <summary>The title of the signing tasks.</summary>
        Public Overridable Function GetTaskDescription(doc As Documents) As String
            Return "Согласование: " & Name & " №" & doc.Number
        End Function

        Public Overridable ReadOnly Property Group As String
            Get
                Return ""
            End Get
        End Property

        ''' <summary>Whether the document is signed along a chain before it is accepted.</summary>
        Public Overridable ReadOnly Property NeedChain As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overridable ReadOnly Property FirmSource As FirmSources
            Get
                Return FirmSources.Document
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A document: a draft (status 0) is started (1) and signed along its chain, one answer per level,
    ''' through tasks for the level's signers; the last level's signature accepts it (2), a refusal
    ''' discards it (3). Its data lives in Ex (root "data"; GetEx/SetEx are the root's attributes).
    ''' </summary>
    Public Class Documents
        ''' <summary>Source of the signing tasks (the document part's task type).</summary>
        Public Const TaskSource As Integer = 1200

        Public Class DocumentArgs
            Public ReadOnly doc As Documents
            Public ReadOnly exceptions As New List(Of Exception)
            Public Sub New(doc As Documents)
                Me.doc = doc
            End Sub
        End Class

        ''' <summary>Acceptance: handlers add commands to sqls (run with the acceptance in one transaction),
        ''' or errors to exceptions, or set cancel.</summary>
        Public Class DocumentAcceptArgs
            Inherits DocumentArgs
            Public ReadOnly sqls As New QueryBatch
            Public cancel As Boolean
            Public ReadOnly chain As DocumentsChain
            Public Sub New(doc As Documents, chain As DocumentsChain)
                MyBase.New(doc)
                Me.chain = chain
            End Sub
        End Class

        Public Class DocumentDiscardArgs
            Inherits DocumentArgs
            Public ReadOnly chain As DocumentsChain
            Public ReadOnly reason As String
            Public Sub New(doc As Documents, chain As DocumentsChain, reason As String)
                MyBase.New(doc)
                Me.chain = chain : Me.reason = reason
            End Sub
        End Class

        Public Delegate Sub DocumentAcceptEventHandler(e As DocumentAcceptArgs)
        ''' <summary>Raised for every document being accepted, before the acceptance is written.</summary>
        Public Shared Event DocumentAccept As DocumentAcceptEventHandler

        Public Event ObjectPreSave(sender As Documents, ByRef cancel As Boolean)
        Public Event DocumentStarted(sender As Documents)
        Public Event DocumentStartError(e As DocumentArgs)
        Public Event DocumentChainAccepted(e As DocumentAcceptArgs)
        Public Event DocumentAccepted(e As DocumentAcceptArgs)
        Public Event DocumentDiscarded(e As DocumentDiscardArgs)

        Public Property ID As Integer
        Public Property GUID As Guid = Guid.NewGuid()
        Public Property Type As Integer
        Public Property Number As Integer
        Public Property [Date] As Date = Now
        Public Property Owner As String = ""
        Public Property Comment As String = ""
        Public Property Firm As Integer
        Public Property Devisioin As Integer
        ''' <summary>The object the document is about (e.g. the application an order follows from).</summary>
        Public Property Link As Guid
        Public Property Status As Integer
        Public Property Started As Date
        Public Property Accepted As Date
        Public Property Reason As String = ""
        Public ReadOnly Property Ex As New XmlDocument
        Public ReadOnly Property Chains As New List(Of DocumentsChain)
        Private c_saved As Object() = {}

        Private Shared ReadOnly Property S As Session
            Get
                Return Connector.Session
            End Get
        End Property

        ''' <summary>A new document with a new GUID, or (a non-empty guid) the document with that GUID.</summary>
        Public Sub New(Optional guid As Guid = Nothing, Optional r As SessionReader = Nothing)
            Ex.LoadXml("<data />")
            If r IsNot Nothing Then
                Fill(r)
            ElseIf guid <> Guid.Empty Then
                Load("[docGUID] = @p0", guid)
            Else
                Owner = If(S?.CurrentLogin?.Login, "")
                ' A new document takes the user's division (mngLastPlace, set at logon) and that division's firm.
                Dim d = S?.QueryReader("select [otdID], [otdFirm] from [dbo].[Devision] inner join [dbo].[Managers] on [mngLastPlace] = [otdID] where [mngUID] = @p0", Owner)
                If d IsNot Nothing AndAlso d.Read() Then Devisioin = CInt(d("otdID")) : Firm = CInt(d("otdFirm"))
            End If
        End Sub

        Public Sub New(id As Integer, Optional r As SessionReader = Nothing)
            Me.New(Guid.Empty, r)
            If r Is Nothing AndAlso id > 0 Then Load("[docID] = @p0", id)
        End Sub

        Private Sub Load(where As String, ParamArray values As Object())
            Dim r = S.QueryReader("select * from [dbo].[Documents] where " & where, values)
            If r Is Nothing Then Throw S.LastException
            If Not r.Read() Then Throw New Exception("Документ не найден")
            Fill(r)
        End Sub

        Private Sub Fill(r As SessionReader)
            ID = CInt(r("docID")) : GUID = Db.ToGuid(r("docGUID")) : Type = CInt(r("docType")) : Number = CInt(r("docNumber"))
            [Date] = CDate(r("docDate")) : Owner = Db.ToStr(r("docOwner")) : Comment = Db.ToStr(r("docComment"))
            Firm = CInt(r("docFirm")) : Devisioin = CInt(r("docDevisioin")) : Link = Db.ToGuid(r("docLink")) : Status = CInt(r("docStatus"))
            Started = Db.ToDate(r("docStarted")) : Accepted = Db.ToDate(r("docAccepted")) : Reason = Db.ToStr(r("docReason"))
            Ex.LoadXml(If(Db.ToStr(r("docEx")) = "", "<data />", CStr(r("docEx"))))
            c_saved = SaveSQL.Value
        End Sub

        Public Sub Reload()
            If ID > 0 Then Load("[docID] = @p0", ID)
        End Sub

        Public ReadOnly Property IsStarted As Boolean
            Get
                Return Status > 0
            End Get
        End Property

        ''' <summary>True when something differs from what was last read or written.</summary>
        Public ReadOnly Property Changed As Boolean
            Get
                Return ID = 0 OrElse Not SaveSQL.Value.SequenceEqual(c_saved)
            End Get
        End Property

        Public Function GetEx(name As String, Optional def As String = "") As String
            Dim a = Ex.DocumentElement.GetAttributeNode(name)
            Return If(a Is Nothing, def, a.Value)
        End Function

        Public Sub SetEx(name As String, value As Object)
            Ex.DocumentElement.SetAttribute(name, If(value Is Nothing, "", CStr(value)))
        End Sub

        Public Function GetDefintion() As DocumentType
            Dim t = DocumentType.Types.Cast(Of DocumentType).FirstOrDefault(Function(x) x.ID = Type)
            If t Is Nothing Then Throw New Exception("Неизвестный вид документа " & Type)
            Return t
        End Function

        Public Function Open() As Boolean
            Return GetDefintion().Open(Me)
        End Function

        ''' <summary>The commands that write the document, with their values (@p0 ...); a new one gets the next
        ''' number of its type, and @newdodcid holds its id for the commands after it in the same batch.</summary>
        Public ReadOnly Property SaveSQL As KeyValuePair(Of String, Object())
            Get
                Dim c As New classSQLCollection, b As New List(Of Object)
                c.Add("docType", Type) : c.Add("docDate", [Date]) : c.Add("docOwner", Owner) : c.Add("docComment", Comment)
                c.Add("docFirm", Firm) : c.Add("docDevisioin", Devisioin) : c.Add("docLink", If(Link = Guid.Empty, Nothing, CObj(Link)))
                c.Add("docEx", Ex.OuterXml)
                If ID > 0 Then
                    b.Add(ID)
                    Return New KeyValuePair(Of String, Object())("declare @newdodcid int = @p0" & vbCrLf & "update [dbo].[Documents]" & c.UpdateData(b) & " where [docID] = @p0", b.ToArray())
                End If
                c.Add("docGUID", GUID) : c.Add("docAuthor", "suser_sname()", True)
                Dim v = c.InsertData(, b)
                Dim cols = v.Substring(0, v.IndexOf(") VALUES (") + 1)
                Dim vals = v.Substring(cols.Length + " VALUES (".Length)
                vals = vals.Substring(0, vals.Length - 1)
                Return New KeyValuePair(Of String, Object())("declare @newdodcid int" & vbCrLf &
                    "insert into [dbo].[Documents]" & cols.Substring(0, cols.Length - 1) & ", [docNumber]) select " & vals & ", isnull(max([docNumber]), 0) + 1 from [dbo].[Documents] where [docType] = @p0" & vbCrLf &
                    "set @newdodcid = @@IDENTITY", b.ToArray())
            End Get
        End Property

        ''' <summary>Writes the document unless an ObjectPreSave handler cancels; False with Session.LastException on failure.</summary>
        Public Function Save(Optional connection As Object = Nothing) As Boolean
            Dim cancel As Boolean
            RaiseEvent ObjectPreSave(Me, cancel)
            If cancel Then Return False
            Dim sql = SaveSQL
            If ID = 0 Then
                Dim v = S.QueryValue(sql.Key & vbCrLf & "select @newdodcid", sql.Value)
                If S.LastException IsNot Nothing Then Return False
                ID = CInt(v)
                Reload()
                ' A new document gets its chain from the signing flows as it is first written, as a reopened draft does.
                FillChain()
            Else
                S.QueryExecute(sql.Key, sql.Value)
                If S.LastException IsNot Nothing Then Return False
                c_saved = sql.Value
            End If
            Return True
        End Function

        ''' <summary>Reads the chain; a draft without one gets it from the signing flows of its type, firm and division.</summary>
        Public Sub FillChain()
            LoadChains()
            If Chains.Count > 0 OrElse IsStarted OrElse ID = 0 Then Return
            Dim firm_ = If(GetDefintion().FirmSource = DocumentType.FirmSources.Document, "@p1", "(select [mngFirm] from [dbo].[Managers] where [mngUID] = @p4)")
            S.QueryExecute("insert into [dbo].[DocumentsChain] ([dchDocument], [dchLevel], [dchManager]) select distinct @p0, f.[dtmLevel], m.[mngID] from [dbo].[DocumentsFlows] f " &
                "inner join [dbo].[Managers] m on (f.[dtmLinkType] = 2 and m.[mngID] = f.[dtmObjectID]) " &
                "or (f.[dtmLinkType] = 1 and m.[mngID] = (select [orgEx].value('(data/direcotr)[1]', 'int') from [dbo].[Organisations] where [orgID] = " & firm_ & ")) " &
                "or (f.[dtmLinkType] = 0 and m.[mngUID] in (select [devmManager] from [dbo].[DevisionManagers] where [devmRole] = f.[dtmObjectID] and [devmDeivision] = @p2 and getdate() between [devmBegins] and [devmEnds])) " &
                "where f.[dtmDocumentType] = @p3 and f.[dtmFirm] = @p1 and (f.[dtmDevision] = @p2" &
                " or f.[dtmWarehouse] = (select [otdWarehouse] from [dbo].[Devision] where [otdID] = @p2) or (f.[dtmDevision] is null and f.[dtmWarehouse] is null))", ID, Firm, Devisioin, Type, Owner)
            LoadChains()
        End Sub

        Private Sub LoadChains()
            Chains.Clear()
            Chains.AddRange(DocumentsChain.Load("[dchDocument] = @p0", ID))
        End Sub

        ''' <summary>Adds a signer (manager id) at a level of the chain.</summary>
        Public Function AddChain(manager As Integer, level As Integer) As Boolean
            S.QueryExecute("insert into [dbo].[DocumentsChain] ([dchDocument], [dchLevel], [dchManager]) values (@p0, @p1, @p2)", ID, level, manager)
            If S.LastException IsNot Nothing Then Return False
            LoadChains()
            Return True
        End Function

        ''' <summary>Whether the level has its answer (one signer of a level answers for it), read afresh.</summary>
        Public Function GetLevelIsSigned(level As Integer) As Boolean
            Return CInt(S.QueryValue("select count(*) from [dbo].[DocumentsChain] where [dchDocument] = @p0 and [dchLevel] = @p1 and [dchAnswerStatus] > 0", ID, level)) > 0
        End Function

        ''' <summary>The signers of the lowest level still without an answer (none when all have answered).</summary>
        Public Function GetFirstChain() As List(Of DocumentsChain)
            Dim open = DocumentsChain.Load("[dchDocument] = @p0", ID).GroupBy(Function(c) c.Level).Where(Function(g) g.All(Function(c) c.AnswerStatus = 0)).OrderBy(Function(g) g.Key).FirstOrDefault()
            Return If(open Is Nothing, New List(Of DocumentsChain), open.ToList())
        End Function

        ''' <summary>Adds to sqls the commands creating one task (title) for the signers, each signer's part linked to its chain step.</summary>
        Public Shared Sub CreateTaskForDocumentChain(doc As Documents, chains As List(Of DocumentsChain), title As String, sqls As QueryBatch)
            Dim c As New classSQLCollection, b As New List(Of Object)
            c.Add("taskGUID", Guid.NewGuid()) : c.Add("taskSource", TaskSource) : c.Add("taskOwner", doc.Owner) : c.Add("taskAuthor", "suser_sname()", True)
            c.Add("taskTitle", title) : c.Add("taskGroup", "Документы") : c.Add("taskLink", doc.GUID) : c.Add("taskStatus", 1)
            c.Add("taskRun", "getdate()", True) : c.Add("taskChanged", "getdate()", True)
            sqls.Add("declare @newtaskid int")
            sqls.Add("insert into [dbo].[Tasks]" & c.InsertData(, b), b.ToArray())
            sqls.Add("set @newtaskid = @@IDENTITY")
            For Each ch In chains
                sqls.Add("insert into [dbo].[TasksLinks] ([tslGUID], [tslParent], [tslManager], [tslLink]) select @p0, @newtaskid, [mngUID], @p1 from [dbo].[Managers] where [mngID] = @p2", Guid.NewGuid(), ch.GUID, ch.Manager)
            Next
        End Sub

        ''' <summary>Starts a draft: its first chain level gets its signing task; without a chain (where the type
        ''' needs none) the document is accepted at once. Errors come as DocumentStartError.</summary>
        Public Function StartDocument(Optional gui As Boolean = True) As Boolean
            Dim e As New DocumentArgs(Me)
            If IsStarted Then e.exceptions.Add(New Exception("Документ уже запущен"))
            If e.exceptions.Count = 0 AndAlso Changed AndAlso Not Save() Then e.exceptions.Add(S.LastException)
            Dim first As New List(Of DocumentsChain)
            If e.exceptions.Count = 0 Then
                FillChain()
                first = GetFirstChain()
                If first.Count = 0 AndAlso GetDefintion().NeedChain Then e.exceptions.Add(New Exception("Для документа не настроена цепочка согласования"))
            End If
            If e.exceptions.Count = 0 Then
                Dim sqls As New QueryBatch From {{"update [dbo].[Documents] set [docStatus] = 1, [docStarted] = getdate() where [docID] = @p0 and [docStatus] = 0", ID}}
                If first.Count > 0 Then CreateTaskForDocumentChain(Me, first, GetDefintion().GetTaskDescription(Me), sqls)
                If Not S.QueryCollection(sqls) Then e.exceptions.Add(S.LastException)
            End If
            If e.exceptions.Count > 0 Then
                RaiseEvent DocumentStartError(e)
                Return False
            End If
            Reload()
            RaiseEvent DocumentStarted(Me)
            Return first.Count > 0 OrElse Finish(Nothing, gui)
        End Function

        ''' <summary>Without a chain step: marks the document accepted as it stands. With one: the step's signer
        ''' signs; the next level then gets its task, or after the last level the document is accepted.</summary>
        Public Function Accept(Optional chain As DocumentsChain = Nothing, Optional gui As Boolean = False) As Boolean
            If chain Is Nothing Then
                S.QueryExecute("update [dbo].[Documents] set [docStatus] = 2, [docAccepted] = getdate() where [docID] = @p0", ID)
                Return S.LastException Is Nothing
            End If
            If Not Answer(chain, 1, "Согласовано", gui) Then Return False
            Dim nextLevel = GetFirstChain()
            If nextLevel.Count = 0 Then Return Finish(chain, gui)
            Dim sqls As New QueryBatch
            CreateTaskForDocumentChain(Me, nextLevel, GetDefintion().GetTaskDescription(Me), sqls)
            If Not S.QueryCollection(sqls) Then Return Failed(gui)
            RaiseEvent DocumentChainAccepted(New DocumentAcceptArgs(Me, chain))
            Return True
        End Function

        ''' <summary>The step's signer refuses: the document is discarded with the reason.</summary>
        Public Function Discard(chain As DocumentsChain, reason As String, Optional gui As Boolean = False) As Boolean
            If Not Answer(chain, 2, reason, gui) Then Return False
            S.QueryExecute("update [dbo].[Documents] set [docStatus] = 3, [docAccepted] = getdate(), [docReason] = @p0 where [docID] = @p1", reason, ID)
            If S.LastException IsNot Nothing Then Return Failed(gui)
            Reload()
            RaiseEvent DocumentDiscarded(New DocumentDiscardArgs(Me, chain, reason))
            Return True
        End Function

        Private Function Answer(chain As DocumentsChain, status As Integer, memo As String, gui As Boolean) As Boolean
            Dim sqls As New QueryBatch From {
                {"update [dbo].[DocumentsChain] set [dchAnswerStatus] = @p0, [dchAnswered] = getdate(), [dchMemo] = @p1 where [dchID] = @p2 and [dchAnswerStatus] = 0", status, memo, chain.ID},
                {"update [dbo].[TasksLinks] set [tslCompleted] = getdate(), [tslChanged] = getdate(), [tslFeedback] = @p0, [tslResult] = @p1 where [tslLink] = @p2 and [tslCompleted] is null", memo, status, chain.GUID},
                {"update [dbo].[Tasks] set [taskChanged] = getdate(), [taskReady] = case when [taskReady] is null and not exists (select 1 from [dbo].[TasksLinks] where [tslParent] = [taskID] and [tslCompleted] is null) then getdate() else [taskReady] end where [taskLink] = @p0 and [taskCompleted] is null", GUID}}
            If Not S.QueryCollection(sqls) Then Return Failed(gui)
            chain.Reload()
            LoadChains()
            Return True
        End Function

        ''' <summary>Final acceptance: DocumentAccept handlers' commands and the status in one transaction.</summary>
        Private Function Finish(chain As DocumentsChain, gui As Boolean) As Boolean
            Dim e As New DocumentAcceptArgs(Me, chain)
            RaiseEvent DocumentAccept(e)
            If e.cancel OrElse e.exceptions.Count > 0 Then
                If gui Then taa.ui.UI.Error(String.Join(vbCrLf, e.exceptions.Where(Function(x) x IsNot Nothing).Select(Function(x) x.Message)))
                Return False
            End If
            e.sqls.Add("update [dbo].[Documents] set [docStatus] = 2, [docAccepted] = getdate() where [docID] = @p0", ID)
            If Not S.QueryCollection(e.sqls) Then Return Failed(gui)
            Reload()
            RaiseEvent DocumentAccepted(e)
            Return True
        End Function

        Private Function Failed(gui As Boolean) As Boolean
            If gui Then taa.ui.UI.Error(S.LastException)
            Return False
        End Function
    End Class

    ''' <summary>One signer (manager id) at one level of a document's chain, and its answer (1 signed, 2 refused).</summary>
    Public Class DocumentsChain
        Public Property ID As Integer
        Public Property GUID As Guid
        Public Property Document As Integer
        Public Property Level As Integer
        Public Property Manager As Integer
        Public Property ManagerName As String = ""
        Public Property AnswerStatus As Integer
        Public Property Answered As Date
        Public Property Memo As String = ""

        Public Sub New(id As Integer, Optional r As SessionReader = Nothing)
            If r Is Nothing Then LoadOne("[dchID] = @p0", id) Else Fill(r)
        End Sub

        Public Sub New(guid As Guid, Optional r As SessionReader = Nothing)
            If r Is Nothing Then LoadOne("[dchGUID] = @p0", guid) Else Fill(r)
        End Sub

        Private Const SelectSQL As String = "select c.*, m.[mngName] from [dbo].[DocumentsChain] c left outer join [dbo].[Managers] m on m.[mngID] = c.[dchManager] where "

        Friend Shared Function Load(where As String, ParamArray values As Object()) As List(Of DocumentsChain)
            Dim r = Connector.Session.QueryReader(SelectSQL & where & " order by [dchLevel], [dchID]", values)
            If r Is Nothing Then Throw Connector.Session.LastException
            Dim l As New List(Of DocumentsChain)
            While r.Read()
                l.Add(New DocumentsChain(0, r))
            End While
            Return l
        End Function

        Private Sub LoadOne(where As String, ParamArray values As Object())
            Dim l = Load(where, values)
            If l.Count = 0 Then Throw New Exception("Звено цепочки согласования не найдено")
            Dim c = l(0)
            ID = c.ID : GUID = c.GUID : Document = c.Document : Level = c.Level : Manager = c.Manager
            ManagerName = c.ManagerName : AnswerStatus = c.AnswerStatus : Answered = c.Answered : Memo = c.Memo
        End Sub

        Private Sub Fill(r As SessionReader)
            ID = CInt(r("dchID")) : GUID = Db.ToGuid(r("dchGUID")) : Document = CInt(r("dchDocument")) : Level = CInt(r("dchLevel"))
            Manager = CInt(r("dchManager")) : ManagerName = Db.ToStr(r("mngName")) : AnswerStatus = CInt(r("dchAnswerStatus"))
            Answered = Db.ToDate(r("dchAnswered")) : Memo = Db.ToStr(r("dchMemo"))
        End Sub

        Public Sub Reload()
            LoadOne("[dchID] = @p0", ID)
        End Sub
    End Class

    ''' <summary>A signing step set up for a document type and firm (and a division or warehouse): who signs
    ''' at which level: LinkType 0 the holders of role ObjectID in the document's division, 1 the firm's
    ''' head, 2 manager ObjectID.</summary>
    Public Class DocumentsFlows
        Public Property ID As Integer
        Public Property DocumentType As Integer
        Public Property Firm As Integer
        Public Property Devision As Integer
        Public Property Warehouse As Integer
        Public Property LinkType As Integer
        Public Property ObjectID As Integer

        Public Sub New(Optional id As Integer = 0, Optional r As SessionReader = Nothing)
            Me.ID = id
        End Sub

        ''' <summary>Writes a new step at the level after the last one of its document type, firm and place.</summary>
        Public Function Save(Optional connection As Object = Nothing) As Boolean
            Dim c As New classSQLCollection
            c.Add("dtmDocumentType", DocumentType) : c.Add("dtmFirm", Firm) : c.Add("dtmDevision", If(Devision <= 0, Nothing, CObj(Devision)))
            c.Add("dtmWarehouse", If(Warehouse <= 0, Nothing, CObj(Warehouse))) : c.Add("dtmLinkType", LinkType) : c.Add("dtmObjectID", ObjectID)
            Dim s = Connector.Session
            If ID > 0 Then
                Dim b As New List(Of Object) From {ID}
                s.QueryExecute("update [dbo].[DocumentsFlows]" & c.UpdateData(b) & " where [dtmID] = @p0", b.ToArray())
                Return s.LastException Is Nothing
            End If
            Dim place = If(Devision <= 0, "[dtmDevision] is null", "[dtmDevision] = @p2") & " and " & If(Warehouse <= 0, "[dtmWarehouse] is null", "[dtmWarehouse] = @p3")
            Dim level = s.QueryValue("select isnull(max([dtmLevel]), 0) + 1 from [dbo].[DocumentsFlows] where [dtmDocumentType] = @p0 and [dtmFirm] = @p1 and " & place, DocumentType, Firm, Devision, Warehouse)
            If s.LastException IsNot Nothing Then Return False
            c.Add("dtmLevel", CInt(level))
            ID = Insert(s, "DocumentsFlows", c)
            Return ID > 0
        End Function
    End Class
End Namespace
