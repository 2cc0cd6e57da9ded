Imports System.Collections.Specialized
Imports soldaro.services
Imports soldaro.services.SQL

Namespace soldaro.wms.ext

    ''' <summary>The session the WMS classes work through (set by the WMS part after logon).</summary>
    Public NotInheritable Class Program
        Public Shared Property Session As Session
    End Class

    ''' <summary>What put an entry in the queue (WMSQueueIO.Source).</summary>
    Public Enum IOSource
        Doc = 2
        CheckReturn = 6
        CheckMove = 7
    End Enum

    ''' <summary>Where an entry stands (WMSQueueIO.Status).</summary>
    Public Enum IOStatuses
        CommandRequired = 1
        Collecting = 2
        Collected = 3
        Transit = 4
        Completed = 5
        InTask = 6
    End Enum

    Public Enum ioQueueStates
        inserted = 1
    End Enum

    ''' <summary>The status pair of the loading step: entries go from DestProcessing (collected) to SourceProcessing (sent).</summary>
    Public Enum WMSQueueStatus
        DestProcessing = 3
        SourceProcessing = 4
    End Enum

    ''' <summary>
    ''' A kind of queue entry (its Source). Its StatusChange/Completed/Loaded give the commands that keep
    ''' the source's own objects in step when entries change status, complete or are loaded (Nothing: none).
    ''' </summary>
    Public Class QueueSource
        Private Shared c_sources As Collection

        ''' <summary>Every queue source of the loaded soldaro.* assemblies, keyed by CStr(ID).</summary>
        Public Shared ReadOnly Property Sources As Collection
            Get
                If c_sources Is Nothing Then
                    Dim c As New Collection
                    For Each s In {New QueueSource(IOSource.Doc, "Перемещение по документу"), New QueueSource(IOSource.CheckReturn, "Возврат по пакету проверки"),
                                   New QueueSource(IOSource.CheckMove, "Перемещение по пакету проверки")}.Concat(Plugin.GetPluginsByType(GetType(QueueSource)).Cast(Of QueueSource))
                        If Not c.Contains(CStr(s.ID)) Then c.Add(s, CStr(s.ID))
                    Next
                    c_sources = c
                End If
                Return c_sources
            End Get
        End Property

        Public ReadOnly Property ID As Integer
        Public ReadOnly Property Name As String

        Protected Sub New(id As Integer, name As String)
            Me.ID = id : Me.Name = name
        End Sub

        Public Overrides Function ToString() As String
            Return Name
        End Function

        ''' <summary>Whether an entry of this source may be split in two.</summary>
        Public Overridable ReadOnly Property AllowSplit As Boolean
            Get
                Return True
            End Get
        End Property

        ''' <summary>Commands for entries ids (comma list) going from fromstatus (comma list) to newstatus.</summary>
        Public Overridable Function StatusChange(ids As String, newstatus As Integer, fromstatus As String) As StringCollection
            Return Nothing
        End Function

        ''' <summary>Commands for entries ids (comma list) that were unloaded at their destination.</summary>
        Public Overridable Function Completed(ids As String) As StringCollection
            Return Nothing
        End Function

        ''' <summary>Commands for the goods codes (comma list) that were loaded for sending.</summary>
        Public Overridable Function Loaded(codes As String) As StringCollection
            Return Nothing
        End Function
    End Class

    Public NotInheritable Class QueueServices
        Private Sub New()
        End Sub

        ''' <summary>Entries leaving warehouse wh that were marked collected while still waiting (statuses 1, 2, 6)
        ''' become collected (3), ready for loading, with their sources told in the same transaction.</summary>
        Public Shared Function PrepareQueueToLoading(wh As Integer) As Boolean
            Dim s = Program.Session
            Dim r = s.QueryReader("select [queueID] from [dbo].[WMSQueueIO] where [queueSourceWH] = @p0 and [queueStatus] in (1, 2, 6) and [queueCollected] is not null and [queueDiscarded] is null and [queueCompleted] is null", wh)
            If r Is Nothing Then Return False
            Dim ids As New List(Of Object)
            While r.Read()
                ids.Add(r("queueID"))
            End While
            If ids.Count = 0 Then Return True
            Dim list = String.Join(",", ids)
            Dim sqls As New QueryBatch
            For Each src As QueueSource In QueueSource.Sources
                Dim cm = src.StatusChange(list, IOStatuses.Collected, "1,2,6")
                If cm IsNot Nothing Then sqls.AddRange(cm.Cast(Of String).ToArray())
            Next
            sqls.Add("update [dbo].[WMSQueueIO] set [queueStatus] = 3, [queueStatusDate] = getdate(), [queueStatusAuthor] = suser_sname() where [queueID] in (" & String.Join(", ", ids.Select(Function(x, k) "@p" & k)) & ") and [queueStatus] in (1, 2, 6)", ids.ToArray())
            Return s.QueryCollection(sqls)
        End Function
    End Class

    ''' <summary>One queue entry: Count of good Code (or a named item) to move from a warehouse/division to another.</summary>
    Public Class WMSQueueIO
        Public Property ID As Integer
        Public Property GUID As Guid = Guid.NewGuid()
        Public Property [Date] As Date
        Public Property Source As Integer
        Public Property SourceEx As String = ""
        Public Property Status As Integer = IOStatuses.CommandRequired
        Public Property Link As Guid
        Public Property Code As Integer
        Public Property Name As String = ""
        Public Property Count As Double
        Public Property SourceWH As Integer
        Public Property SourceDevision As Integer
        Public Property DestinationWH As Integer
        Public Property DestinationDevision As Integer
        Public Property Weight As Double
        Public Property Volume As Double
        Public Property IsLarge As Boolean
        Public Property Must As Boolean
        Public Property Locked As Boolean
        Public Property Priority As Integer
        Public Property Comment As String = ""
        Public Property Collected As Date
        Public Property Completed As Date
        Public Property Discarded As Date
        Public Property DiscardReason As String = ""

        ''' <summary>Raised (for any entry) when an entry's collected mark is toggled.</summary>
        Public Shared Event CollectedToggle(e As WMSQueueIO)

        Public Sub New()
        End Sub

        ''' <summary>The entry id (0: a new one), from the row r when given.</summary>
        Public Sub New(id As Integer, Optional r As SessionReader = Nothing)
            If r IsNot Nothing Then
                Fill(r)
            ElseIf id > 0 Then
                r = Program.Session.QueryReader("select * from [dbo].[WMSQueueIO] where [queueID] = @p0", id)
                If r Is Nothing Then Throw Program.Session.LastException
                If Not r.Read() Then Throw New Exception("Позиция очереди №" & id & " не найдена")
                Fill(r)
            End If
        End Sub

        Public Sub New(r As SessionReader)
            Fill(r)
        End Sub

        Private Shared Function D(v As Object) As Date
            Return If(IsDBNull(v), Date.MinValue, CDate(v))
        End Function
        Private Shared Function I(v As Object) As Integer
            Return If(IsDBNull(v), 0, CInt(v))
        End Function

        Private Sub Fill(r As SessionReader)
            ID = CInt(r("queueID")) : GUID = If(TypeOf r("queueGUID") Is Guid, r("queueGUID"), New Guid(CStr(r("queueGUID"))))
            [Date] = D(r("queueDate")) : Source = CInt(r("queueSource")) : SourceEx = CStr(r("queueSourceEx")) : Status = CInt(r("queueStatus"))
            Link = If(IsDBNull(r("queueLink")), Guid.Empty, If(TypeOf r("queueLink") Is Guid, r("queueLink"), New Guid(CStr(r("queueLink")))))
            Code = CInt(r("queueCode")) : Name = CStr(r("queueName")) : Count = CDbl(r("queueCount"))
            SourceWH = I(r("queueSourceWH")) : SourceDevision = I(r("queueSourceDevision"))
            DestinationWH = I(r("queueDestinationWH")) : DestinationDevision = I(r("queueDestinationDevision"))
            Weight = CDbl(r("queueWeight")) : Volume = CDbl(r("queueVolume")) : IsLarge = CBool(r("queueIsLarge"))
            Must = CBool(r("queueMust")) : Locked = CBool(r("queueLocked")) : Priority = CInt(r("queuePriority")) : Comment = CStr(r("queueComment"))
            Collected = D(r("queueCollected")) : Completed = D(r("queueCompleted")) : Discarded = D(r("queueDiscarded"))
            DiscardReason = CStr(r("queueDiscardReason"))
        End Sub

        Public ReadOnly Property SourceDefinition As QueueSource
            Get
                Return CType(QueueSource.Sources(CStr(Source)), QueueSource)
            End Get
        End Property

        ''' <summary>The division the goods end up in.</summary>
        Public ReadOnly Property ResultDestination As Integer
            Get
                Return DestinationDevision
            End Get
        End Property

        ''' <summary>Cancels the entry, which closes it as the task check's write-off does (written by the package's Save).</summary>
        Public Sub Discard(reason As String)
            Discarded = Now : DiscardReason = reason
        End Sub

        ''' <summary>Sets or clears the collected mark at once; CollectedToggle tells every listener.</summary>
        Public Function ToggleCollected() As Boolean
            Program.Session.QueryExecute("update [dbo].[WMSQueueIO] set [queueCollected] = case when [queueCollected] is null then getdate() else null end where [queueID] = @p0", ID)
            If Program.Session.LastException IsNot Nothing Then Return False
            Collected = D(Program.Session.QueryValue("select [queueCollected] from [dbo].[WMSQueueIO] where [queueID] = @p0", ID))
            RaiseEvent CollectedToggle(Me)
            Return True
        End Function

        Friend Function SaveSQL(Optional bind As Boolean = True) As KeyValuePair(Of String, Object())
            Dim c As New classSQLCollection, b = If(bind, New List(Of Object), Nothing)
            c.Add("queueSource", Source) : c.Add("queueSourceEx", SourceEx) : c.Add("queueStatus", Status)
            c.Add("queueLink", If(Link = Guid.Empty, Nothing, CObj(Link))) : c.Add("queueCode", Code) : c.Add("queueName", Name)
            c.Add("queueCount", Count) : c.Add("queueSourceWH", SourceWH) : c.Add("queueSourceDevision", If(SourceDevision = 0, Nothing, CObj(SourceDevision)))
            c.Add("queueDestinationWH", DestinationWH) : c.Add("queueDestinationDevision", If(DestinationDevision = 0, Nothing, CObj(DestinationDevision)))
            c.Add("queueWeight", Weight) : c.Add("queueVolume", Volume) : c.Add("queueIsLarge", IsLarge) : c.Add("queueMust", Must)
            c.Add("queueLocked", Locked) : c.Add("queuePriority", Priority) : c.Add("queueComment", Comment)
            If Discarded <> Date.MinValue Then
                c.Add("queueDiscarded", Discarded) : c.Add("queueDiscarder", "suser_sname()", True) : c.Add("queueDiscardReason", DiscardReason) : c.Add("queueCompleted", Discarded)
            End If
            If ID = 0 Then
                c.Add("queueGUID", GUID) : c.Add("queueStatusAuthor", "suser_sname()", True)
                Return New KeyValuePair(Of String, Object())("insert into [dbo].[WMSQueueIO]" & c.InsertData(, b), b?.ToArray())
            End If
            If Not bind Then Return New KeyValuePair(Of String, Object())("update [dbo].[WMSQueueIO]" & c.UpdateData() & " where [queueID] = " & ID, Nothing)
            b.Add(ID)
            Return New KeyValuePair(Of String, Object())("update [dbo].[WMSQueueIO]" & c.UpdateData(b) & " where [queueID] = @p0", b.ToArray())
        End Function
    End Class

    ''' <summary>Queue entries loaded, changed and written together.</summary>
    Public Class WMSQueuePackage
        Public ReadOnly Property Items As New List(Of WMSQueueIO)

        Public Sub Add(io As WMSQueueIO)
            Items.Add(io)
        End Sub

        ''' <summary>Adds the entries meeting every condition (SQL over WMSQueueIO's columns).</summary>
        Public Sub LoadPackage(ParamArray conditions As String())
            Read(Program.Session.ExecuteReader("select * from [dbo].[WMSQueueIO]" & mdlSQL.GetFilter(conditions) & "order by [queueID]", False, Nothing))
        End Sub

        Private Sub Read(r As SessionReader)
            If r Is Nothing Then Throw Program.Session.LastException
            While r.Read()
                Items.Add(New WMSQueueIO(r))
            End While
        End Sub

        ''' <summary>Adds the open (not discarded, not completed) entries of an object and source.</summary>
        Public Sub LoadByLink(link As Guid, source As Integer)
            Read(Program.Session.QueryReader("select * from [dbo].[WMSQueueIO] where [queueLink] = @p0 and [queueSource] = @p1 and [queueDiscarded] is null and [queueCompleted] is null order by [queueID]", link, source))
        End Sub

        ''' <summary>The entries' statements as text, for a caller's own batch (Session.ExecuteCollection).</summary>
        Public Function SaveSQL() As List(Of String)
            Return Items.Select(Function(i) i.SaveSQL(False).Key).ToList()
        End Function

        ''' <summary>Writes every entry in one transaction; new ones get their ids.</summary>
        Public Function Save() As Boolean
            Dim sqls As New QueryBatch
            For Each i In Items
                sqls.Add(i.SaveSQL())
            Next
            If Not Program.Session.QueryCollection(sqls) Then Return False
            For Each i In Items.Where(Function(x) x.ID = 0)
                i.ID = CInt(Program.Session.QueryValue("select [queueID] from [dbo].[WMSQueueIO] where [queueGUID] = @p0", i.GUID))
            Next
            Return True
        End Function
    End Class
End Namespace
