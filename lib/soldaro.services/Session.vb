Imports System.Configuration
Imports System.Data.Common
Imports System.Data.SqlClient

Namespace soldaro.services

    ''' <summary>Base of Session for code that only loads tables through it.</summary>
    Public MustInherit Class SessionData
        ''' <summary>
        ''' Implementations return Nothing instead of throwing when the query fails; LoadDataSQL
        ''' relies on this to give Nothing rather than a table.
        ''' </summary>
        Public MustOverride Function ExecuteReader(sql As String, Optional separate As Boolean = False, Optional connection As SqlConnection = Nothing) As SessionReader
        Public Function LoadDataSQL(sql As String) As SQL.classSQLData
            Dim r = ExecuteReader(sql)
            ' ExecuteReader is called with its defaults, so it runs on the session's own
            ' connection; classSQLData copies only the current (first) result set and then closes
            ' the reader.
            Return If(r Is Nothing, Nothing, New SQL.classSQLData(r))
        End Function
    End Class

    ''' <summary>
    ''' A database session: one connection through the ADO.NET provider named by appSettings "DbProvider"
    ''' (an invariant name, default System.Data.SqlClient, or "Type, Assembly" of a factory with a shared
    ''' Instance). No query method throws: each resets LastException, stores the failure there and raises
    ''' SessionError. The Boolean argument of the Execute* methods runs the call on a connection of its own.
    ''' </summary>
    Public Class Session
        Inherits SessionData

        ''' <summary>
        ''' Login fills this only after the connection has opened, Clone logs in again from it, and
        ''' Reconnect rewrites Server to whichever server answered.
        ''' </summary>
        Public Class LoginInfo
            Public Property Login As String
            Public Property Password As String
            Public Property Server As String
            Public Property Database As String
        End Class

        ''' <summary>
        ''' IsOk is fixed when the object is built: it is False when Run gave Nothing, so the
        ''' callback can tell a failure from an empty result.
        ''' </summary>
        Public Class ReaderArgs
            Public ReadOnly Property IsOk As Boolean
            Public ReadOnly Property Reader As SessionReader
            Friend Sub New(r As SessionReader)
                Reader = r : IsOk = r IsNot Nothing
            End Sub
            ''' <summary>
            ''' Returns False when there is no reader, so a callback's While e.Read() loop runs zero
            ''' times after a failure.
            ''' </summary>
            Public Function Read() As Boolean
                Return Reader IsNot Nothing AndAlso Reader.Read()
            End Function
            ''' <summary>The row's values by column name: Values("col"); C# reads Values["col"] or get_Values("col").</summary>
            Public ReadOnly Property Values As SessionReader
                Get
                    ' Returns the reader itself, so Values("col") resolves through SessionReader's
                    ' default Item(name) and looks the column up case-insensitively.
                    Return Reader
                End Get
            End Property
            ''' <summary>
            ''' Intended for IsOk True; an unknown column name throws IndexOutOfRangeException from
            ''' SessionReader.GetOrdinal.
            ''' </summary>
            Default Public ReadOnly Property Item(name As String) As Object
                Get
                    Return Reader(name)
                End Get
            End Property
            ''' <summary>
            ''' These two conversions let a ReaderArgs stand where a SessionReader is expected and
            ''' the reverse; converting a Nothing reader gives IsOk False.
            ''' </summary>
            Public Shared Widening Operator CType(e As ReaderArgs) As SessionReader
                Return e.Reader
            End Operator
            Public Shared Widening Operator CType(r As SessionReader) As ReaderArgs
                Return New ReaderArgs(r)
            End Operator
        End Class
        ''' <summary>
        ''' Invoked synchronously by the ExecuteReader overload, after Run has returned and the
        ''' session's lock has been released.
        ''' </summary>
        Public Delegate Sub ReaderCallback(e As ReaderArgs)

        ''' <summary>
        ''' Raised by Run on the calling thread for each failed call, after LastException has been
        ''' set.
        ''' </summary>
        Public Event SessionError(ex As Exception)
        ''' <summary>
        ''' Raised once at the start of every Reconnect, before any server is tried.
        ''' </summary>
        Public Event ConnectionDropped()

        ''' <summary>
        ''' Rounds over all candidate servers, each failed round followed by a 2 s sleep, so a
        ''' Reconnect that fails blocks for at least 10 s plus the connect timeouts.
        ''' </summary>
        Private Const ReconnectAttempts As Integer = 5
        ''' <summary>
        ''' Guards every swap of c_conn and c_cs, and is held for the whole of each piece of work on
        ''' the shared connection, so calls through one session run one at a time.
        ''' </summary>
        Private ReadOnly c_lock As New Object
        ''' <summary>
        ''' Created by the first Login; OpenConnection uses it, so separate runs and Reconnect need
        ''' a Login first.
        ''' </summary>
        Private c_factory As DbProviderFactory
        Private c_conn As DbConnection
        ''' <summary>
        ''' The connection string of the current connection: separate runs open new connections from
        ''' it, and Reconnect changes only its Server.
        ''' </summary>
        Private c_cs As String
        ''' <summary>
        ''' Set only from Clone's initializer; when False, Login writes Pooling=False into the
        ''' connection string.
        ''' </summary>
        Private c_pooling As Boolean = True

        ''' <summary>
        ''' Written to "Application Name" only inside Login, so a change takes effect at the next
        ''' Login; Reconnect keeps the name already in c_cs.
        ''' </summary>
        Public Property ApplicationEx As String = ""
        Public Property CurrentLogin As LoginInfo
        ''' <summary>
        ''' Reset to Nothing at the start of each Run, so it describes only the most recent call.
        ''' </summary>
        Public ReadOnly Property LastException As Exception
        ''' <summary>
        ''' Set before the work runs, so after a failure it still holds the failing text; for Login
        ''' it is "login user@server" rather than SQL.
        ''' </summary>
        Public ReadOnly Property PreviusQuery As String = ""

        ''' <summary>The session's connection when the provider is SqlClient; under another provider an
        ''' unopened SqlConnection that stands for it: any session's Execute* given it runs on this one's.</summary>
        Public ReadOnly Property Connection As SqlConnection
            Get
                ' Nothing before Login and after Close, whatever the provider.
                If c_conn Is Nothing OrElse TypeOf c_conn Is SqlConnection Then Return TryCast(c_conn, SqlConnection)
                ' Each session makes one placeholder at most and registers it in c_handles, which
                ' lets OnConnection route a call that receives it to this session.
                If c_handle Is Nothing Then c_handle = New SqlConnection : c_handles.Add(c_handle, Me)
                Return c_handle
            End Get
        End Property
        Private c_handle As SqlConnection
        ''' <summary>
        ''' A weak table: an entry lasts only while its SqlConnection key is still referenced
        ''' elsewhere.
        ''' </summary>
        Private Shared ReadOnly c_handles As New Runtime.CompilerServices.ConditionalWeakTable(Of SqlConnection, Session)

        ''' <summary>
        ''' Example: with no "DbProvider" setting the name is "System.Data.SqlClient" and goes to
        ''' DbProviderFactories; a name containing a comma is loaded as a type (throwing if it
        ''' cannot be found) and its shared Instance field is read, or else its Instance property.
        ''' </summary>
        Public Shared Function GetFactory() As DbProviderFactory
            Dim name = If(ConfigurationManager.AppSettings("DbProvider"), "System.Data.SqlClient")
            If Not name.Contains(",") Then Return DbProviderFactories.GetFactory(name)
            Dim t = Type.GetType(name, True)
            Dim f = t.GetField("Instance")
            Return CType(If(f IsNot Nothing, f.GetValue(Nothing), t.GetProperty("Instance").GetValue(Nothing)), DbProviderFactory)
        End Function

        ''' <summary>
        ''' Run is called with recover False, so a failed login is recorded in LastException and
        ''' never retried through Reconnect.
        ''' </summary>
        Public Function Login(server As String, user As String, password As String, database As String) As Boolean
            Return Run("login " & user & "@" & server,
                       Function()
                           ' The keywords are SQL Server's and go unchanged to whichever provider
                           ' the factory creates.
                           Dim b As New DbConnectionStringBuilder
                           b("Server") = server : b("Database") = database : b("User ID") = user
                           b("Password") = password : b("Application Name") = ApplicationEx
                           ' Pooling is written only when it is off, so the provider's default
                           ' applies otherwise.
                           If Not c_pooling Then b("Pooling") = False
                           If c_factory Is Nothing Then c_factory = GetFactory()
                           ' The new connection opens before the lock is taken, so the old one
                           ' keeps serving queries meanwhile; if opening throws, the old
                           ' connection and CurrentLogin stay as they were.
                           Dim cn = OpenConnection(b.ConnectionString)
                           SyncLock c_lock
                               If c_conn IsNot Nothing Then c_conn.Dispose()
                               c_conn = cn : c_cs = b.ConnectionString
                           End SyncLock
                           CurrentLogin = New LoginInfo With {.Login = user, .Password = password, .Server = server, .Database = database}
                           Return True
                       End Function, False, False)
        End Function

        ''' <summary>A second, independent session with the same credentials; appName "" keeps ApplicationEx,
        ''' pooling False gives it a physical connection of its own (outside the provider's pool).</summary>
        Public Function Clone(appName As String, Optional pooling As Boolean = True) As Session
            ' The private c_pooling can be set in the initializer because the code is inside
            ' Session; without CurrentLogin the clone comes back unconnected, and a failed login
            ' leaves its failure in the clone's LastException.
            Dim s As New Session With {.ApplicationEx = If(appName = "", ApplicationEx, appName), .c_pooling = pooling}
            If CurrentLogin IsNot Nothing Then s.Login(CurrentLogin.Server, CurrentLogin.Login, CurrentLogin.Password, CurrentLogin.Database)
            Return s
        End Function

        ''' <summary>
        ''' Afterwards every query fails with the "no connection" InvalidOperationException of
        ''' OnConnection, and since c_conn is Nothing Run attempts no reconnect.
        ''' </summary>
        Public Sub Close()
            SyncLock c_lock
                If c_conn IsNot Nothing Then c_conn.Dispose()
                c_conn = Nothing
            End SyncLock
        End Sub

        ''' <summary>True when the server answers; a lost connection is first re-established.</summary>
        Public Function CheckConnection() As Boolean
            ' Uses a 15 s timeout; Run gives Nothing on any failure, which is what turns into
            ' False here.
            Return Run("select 1", Function() OnConnection(False, Nothing, Function(cn) Command("select 1", Nothing, cn, 15).ExecuteScalar()), Nothing) IsNot Nothing
        End Function

        Public Function Execute(sql As String, Optional separate As Boolean = False, Optional connection As SqlConnection = Nothing) As Integer
            ' The result is rows affected, or 0 on failure, which looks the same as zero rows, so
            ' LastException tells the two apart; with SET NOCOUNT ON ADO.NET reports -1.
            Return CInt(Run(sql, Function() OnConnection(separate, connection, Function(cn) Command(sql, Nothing, cn, 30).ExecuteNonQuery()), 0))
        End Function

        Public Function ExecuteScalar(sql As String, Optional separate As Boolean = False, Optional connection As SqlConnection = Nothing) As Object
            ' Nothing also comes back from ADO.NET when the query returns no rows, and DBNull when
            ' the value is NULL, so check LastException to detect a failure.
            Return Run(sql, Function() OnConnection(separate, connection, Function(cn) Command(sql, Nothing, cn, 30).ExecuteScalar()), Nothing)
        End Function

        ''' <summary>New code's SQL: its values are bound as @p0, @p1 ... (the product's own SQL goes
        ''' through Execute, ExecuteScalar and ExecuteReader as written).</summary>
        Public Function QueryValue(sql As String, ParamArray values As Object()) As Object
            ' values(0) binds to @p0, values(1) to @p1, and so on; the SQL must use exactly these
            ' names.
            Return Run(sql, Function() OnConnection(False, Nothing, Function(cn) Bound(sql, cn, values).ExecuteScalar()), Nothing)
        End Function

        Public Function QueryExecute(sql As String, ParamArray values As Object()) As Integer
            Return CInt(Run(sql, Function() OnConnection(False, Nothing, Function(cn) Bound(sql, cn, values).ExecuteNonQuery()), 0))
        End Function

        Public Function QueryReader(sql As String, ParamArray values As Object()) As SessionReader
            ' The shared connection is used, under the session's lock.
            Return QueryReader(False, sql, values)
        End Function

        ''' <summary>separate: on a connection of its own.</summary>
        Public Function QueryReader(separate As Boolean, sql As String, ParamArray values As Object()) As SessionReader
            Return Run(sql, Function() OnConnection(separate, Nothing,
                                                   Function(cn)
                                                       ' The whole result is copied into SessionReader
                                                       ' before the Using ends, so the DbDataReader is
                                                       ' closed and the lock released by the time the
                                                       ' caller reads.
                                                       Using r = Bound(sql, cn, values).ExecuteReader()
                                                           Return New SessionReader(r)
                                                       End Using
                                                   End Function), Nothing)
        End Function

        Private Shared Function Bound(sql As String, cn As DbConnection, values As Object()) As DbCommand
            Dim c = Command(sql, Nothing, cn, 30)
            For i = 0 To values.Length - 1
                Dim p = c.CreateParameter()
                ' A Nothing value is sent as DBNull.Value, so it reaches the server as NULL.
                p.ParameterName = "@p" & i : p.Value = If(values(i), DBNull.Value)
                c.Parameters.Add(p)
            Next
            Return c
        End Function

        ''' <summary>
        ''' With CommandType.StoredProcedure, sql is the procedure name; the result is the first
        ''' column of the first row, or the failed value Nothing.
        ''' </summary>
        Public Function ExecuteObject(sql As String, type As CommandType, Optional connection As SqlConnection = Nothing) As Object
            Return Run(sql, Function() OnConnection(False, connection, Function(cn)
                                                                             Dim c = Command(sql, Nothing, cn, 30)
                                                                             c.CommandType = type
                                                                             Return c.ExecuteScalar()
                                                                         End Function), Nothing)
        End Function

        ''' <summary>Runs the query and returns its rows read in full, or Nothing on failure.</summary>
        Public Overrides Function ExecuteReader(sql As String, Optional separate As Boolean = False, Optional connection As SqlConnection = Nothing) As SessionReader
            ' Load reads every result set in full, so the returned reader no longer needs the
            ' connection.
            Return Run(sql, Function() OnConnection(separate, connection, Function(cn) Load(sql, cn, 30)), Nothing)
        End Function

        ''' <summary>Runs the query and hands the result (or the failure, IsOk False) to callback on this thread.</summary>
        Public Overloads Sub ExecuteReader(sql As String, callback As ReaderCallback, Optional timeout As Integer = 30)
            ' The callback is called even on failure (IsOk False); an exception it throws goes
            ' straight to the caller because it runs outside Run.
            callback(New ReaderArgs(Run(sql, Function() OnConnection(False, Nothing, Function(cn) Load(sql, cn, timeout)), Nothing)))
        End Sub

        ''' <summary>Runs the commands as one batch in one transaction; False (rolled back) on failure.</summary>
        Public Function ExecuteCollection(sqls As Specialized.StringCollection, Optional separate As Boolean = False) As Boolean
            ' An empty collection gives True without calling Run, so LastException and
            ' PreviusQuery keep the values of the previous call.
            If sqls.Count = 0 Then Return True
            ' Joining with CRLF sends every command as one text in a single round trip, and
            ' PreviusQuery then holds the whole batch.
            Dim text = String.Join(vbCrLf, sqls.Cast(Of String))
            Return CBool(Run(text, Function() OnConnection(separate, Nothing,
                                                       Function(cn)
                                                           ' If ExecuteNonQuery throws, the Using disposes the
                                                           ' transaction without Commit, which rolls the whole
                                                           ' batch back.
                                                           Using tr = cn.BeginTransaction()
                                                               Command(text, tr, cn, 300).ExecuteNonQuery()
                                                               tr.Commit()
                                                           End Using
                                                           Return True
                                                       End Function), False))
        End Function

        ''' <summary>ExecuteCollection for new code: the batch's commands, their values bound, in one transaction.</summary>
        Public Function QueryCollection(batch As QueryBatch) As Boolean
            ' The same empty-batch rule as ExecuteCollection applies: True with no server call.
            If batch.Count = 0 Then Return True
            Dim text = String.Join(vbCrLf, batch.Cast(Of String))
            Return CBool(Run(text, Function() OnConnection(False, Nothing,
                                                       Function(cn)
                                                           Using tr = cn.BeginTransaction()
                                                               ' batch.Values is already numbered to match the
                                                               ' rewritten @pN names, so a single Bound call covers
                                                               ' the whole batch; the command must carry the
                                                               ' transaction because the provider refuses commands
                                                               ' on a connection with a pending transaction that do
                                                               ' not carry it.
                                                               Dim c = Bound(text, cn, batch.Values.ToArray())
                                                               c.Transaction = tr : c.CommandTimeout = 300
                                                               c.ExecuteNonQuery()
                                                               tr.Commit()
                                                           End Using
                                                           Return True
                                                       End Function), False))
        End Function

        ''' <summary>
        ''' On failure the half-built connection is disposed before the exception is rethrown, so
        ''' Reconnect's repeated attempts do not pile up unopened connections.
        ''' </summary>
        Private Function OpenConnection(cs As String) As DbConnection
            Dim cn = c_factory.CreateConnection()
            cn.ConnectionString = cs
            Try
                cn.Open()
            Catch
                cn.Dispose() : Throw
            End Try
            Return cn
        End Function

        ''' <summary>
        ''' tr is Nothing for every call except the batch ones.
        ''' </summary>
        Private Shared Function Command(sql As String, tr As DbTransaction, cn As DbConnection, timeout As Integer) As DbCommand
            Dim c = cn.CreateCommand()
            c.CommandText = sql : c.Transaction = tr : c.CommandTimeout = timeout
            Return c
        End Function

        ''' <summary>
        ''' The Using closes the DbDataReader as soon as SessionReader has copied it.
        ''' </summary>
        Private Shared Function Load(sql As String, cn As DbConnection, timeout As Integer) As SessionReader
            Using r = Command(sql, Nothing, cn, timeout).ExecuteReader()
                Return New SessionReader(r)
            End Using
        End Function

        ''' <summary>
        ''' Routing: a placeholder from another session hands the work to that session's connection
        ''' and lock (separate kept); a different, non-placeholder SqlConnection runs the work on it
        ''' directly, with no lock and ignoring separate; Nothing or c_conn uses this session.
        ''' </summary>
        Private Function OnConnection(separate As Boolean, connection As SqlConnection, work As Func(Of DbConnection, Object)) As Object
            Dim owner As Session = Nothing
            If connection IsNot Nothing AndAlso c_handles.TryGetValue(connection, owner) Then
                ' Only OnConnection of the owner is called, not its Run, so the failure is
                ' recorded, and the reconnect check made, by this session.
                If owner IsNot Me Then Return owner.OnConnection(separate, Nothing, work)
            ElseIf connection IsNot Nothing AndAlso connection IsNot c_conn Then
                Return work(connection)
            End If
            ' Run catches this and records it; it is what every query gives before Login or after
            ' Close.
            If c_conn Is Nothing Then Throw New InvalidOperationException("Нет соединения с сервером баз данных")
            If separate Then
                ' A separate run opens a fresh connection from c_cs outside the lock, so it does
                ' not wait behind other calls; with pooling on, the provider may reuse a pooled
                ' physical connection.
                Using cn = OpenConnection(c_cs)
                    Return work(cn)
                End Using
            End If
            If connection IsNot Nothing AndAlso connection IsNot c_conn Then Return work(connection)
            SyncLock c_lock
                ' The lock stays held while work reads the whole result, so Reconnect's swap of
                ' c_conn waits until the work is finished.
                Return work(c_conn)
            End SyncLock
        End Function

        ''' <summary>The LastException contract; a call that fails on a lost connection is run once more
        ''' after the connection is re-established.</summary>
        Private Function Run(sql As String, work As Func(Of Object), failed As Object, Optional recover As Boolean = True) As Object
            _LastException = Nothing
            _PreviusQuery = sql
            Try
                ' A connection already known to be closed or broken is re-established before the
                ' work runs.
                If recover AndAlso c_conn IsNot Nothing AndAlso c_conn.State <> ConnectionState.Open Then Reconnect()
                Return work()
            Catch ex As Exception
                Try
                    ' The retry happens only when the failure left the connection not open and
                    ' Reconnect succeeded; an error on a live connection, such as bad SQL, is
                    ' recorded at once. Example: a network drop marks the connection Broken,
                    ' Reconnect opens a new one, and the second result is returned with
                    ' LastException still Nothing.
                    If recover AndAlso c_conn IsNot Nothing AndAlso c_conn.State <> ConnectionState.Open AndAlso Reconnect() Then Return work()
                Catch ex2 As Exception
                    ' When the retry or Reconnect throws as well, that later exception is the one
                    ' recorded.
                    ex = ex2
                End Try
                _LastException = ex
                RaiseEvent SessionError(ex)
                ' Callers pass 0, Nothing or False here, so no query method throws.
                Return failed
            End Try
        End Function

        ''' <summary>Reopens the session's connection, trying its server and then the configured ones.</summary>
        Private Function Reconnect() As Boolean
            RaiseEvent ConnectionDropped()
            ' Example: the current server db1 and appSettings "primary.Servers" = "db2;db1" give
            ' db1, db2; Distinct drops the repeat, so the current server is always tried first.
            Dim servers = {CStr(New DbConnectionStringBuilder With {.ConnectionString = c_cs}("Server"))}.Concat(FailProtector.ConfiguredServers("primary")).Distinct().ToList()
            For attempt = 1 To ReconnectAttempts
                ' Raised once per round with attempt 1 to 5, before that round's servers are
                ' tried.
                PubliFailProtectorEvents.OnConnectionFail(Me, attempt)
                For Each srv In servers
                    Try
                        ' Building from c_cs keeps the credentials, database, application name and
                        ' pooling; only Server changes.
                        Dim b As New DbConnectionStringBuilder With {.ConnectionString = c_cs}
                        b("Server") = srv
                        Dim cn = OpenConnection(b.ConnectionString)
                        SyncLock c_lock
                            ' The old connection is disposed and replaced under the lock, so no
                            ' work sees a half-made swap.
                            c_conn?.Dispose()
                            c_conn = cn : c_cs = b.ConnectionString
                        End SyncLock
                        ' Clone, which logs in from CurrentLogin, then reaches the server that
                        ' answered.
                        If CurrentLogin IsNot Nothing Then CurrentLogin.Server = srv
                        PubliFailProtectorEvents.OnConnectionFailCompleted(Me)
                        Return True
                    Catch
                    End Try
                Next
                Threading.Thread.Sleep(2000)
            Next
            ' After a failed Reconnect no completion event is raised; Run then records the
            ' exception.
            Return False
        End Function
    End Class

    ''' <summary>Commands for Session.QueryCollection, run as one batch: text added with values has them bound as
    ''' its own @p0, @p1 ... (renumbered through the batch); text added alone runs as written.</summary>
    Public Class QueryBatch
        Inherits Specialized.StringCollection
        Public ReadOnly Property Values As New List(Of Object)

        Public Overloads Sub Add(sql As String, ParamArray values As Object())
            ' at is the number of values already in the batch; each @pN of this text becomes
            ' @p(at+N). Example: after Add("… @p0, @p1", a, b), Add("… @p0", c) is stored as "…
            ' @p2" and Values becomes a, b, c.
            Dim at = Me.Values.Count
            Me.Values.AddRange(values)
            ' Text added without values is not rewritten, so any @pN it holds refers to the
            ' batch-wide numbering.
            MyBase.Add(If(values.Length = 0, sql, Text.RegularExpressions.Regex.Replace(sql, "@p(\d+)", Function(m) "@p" & (at + CInt(m.Groups(1).Value)))))
        End Sub

        Public Overloads Sub Add(command As KeyValuePair(Of String, Object()))
            Add(command.Key, command.Value)
        End Sub
    End Class

    ''' <summary>The rows of a query (every result set), read in full so the connection is free at once.</summary>
    Public Class SessionReader
        ''' <summary>
        ''' One entry per kept result set: its column names and all its rows.
        ''' </summary>
        Private ReadOnly c_sets As New List(Of KeyValuePair(Of String(), List(Of Object())))
        Private c_set As Integer
        ''' <summary>
        ''' -1 means before the first row, as a fresh DbDataReader is.
        ''' </summary>
        Private c_row As Integer = -1

        ''' <summary>
        ''' The caller owns r and closes it; Load and QueryReader do so with a Using.
        ''' </summary>
        Friend Sub New(r As DbDataReader)
            Do
                Dim names(r.FieldCount - 1) As String
                For i = 0 To names.Length - 1 : names(i) = r.GetName(i) : Next
                Dim rows As New List(Of Object())
                While r.Read()
                    Dim v(names.Length - 1) As Object
                    r.GetValues(v)
                    rows.Add(v)
                End While
                ' A result without columns is kept only when nothing has been kept yet, so there
                ' is always at least one set and FieldCount and Read work even when the SQL
                ' returned no rows.
                If names.Length > 0 OrElse c_sets.Count = 0 Then c_sets.Add(New KeyValuePair(Of String(), List(Of Object()))(names, rows))
            Loop While r.NextResult()
        End Sub

        Private ReadOnly Property Names As String()
            Get
                Return c_sets(c_set).Key
            End Get
        End Property

        Public Function Read() As Boolean
            ' c_row stops at Count, so once past the end further calls keep returning False.
            ' Example: two rows give True, True, False, False.
            If c_row < c_sets(c_set).Value.Count Then c_row += 1
            Return c_row < c_sets(c_set).Value.Count
        End Function

        Public Function NextResult() As Boolean
            ' At the last set it returns False and leaves the position unchanged.
            If c_set + 1 >= c_sets.Count Then Return False
            c_set += 1 : c_row = -1
            Return True
        End Function

        Public ReadOnly Property FieldCount As Integer
            Get
                Return Names.Length
            End Get
        End Property

        Public Function GetName(i As Integer) As String
            Return Names(i)
        End Function

        Public Function GetValue(i As Integer) As Object
            ' Valid only after Read returned True; a NULL column comes back as DBNull.
            Return c_sets(c_set).Value(c_row)(i)
        End Function

        Public Function GetOrdinal(name As String) As Integer
            ' Matching ignores case; when two columns share a name the first one wins.
            Dim i = Array.FindIndex(Names, Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
            If i < 0 Then Throw New IndexOutOfRangeException(name)
            Return i
        End Function

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property
        Default Public ReadOnly Property Item(i As Integer) As Object
            Get
                Return GetValue(i)
            End Get
        End Property

        Public Sub Close()
            ' The rows are dropped and replaced with one empty set, so reading after Close gives
            ' False and FieldCount 0 instead of throwing.
            c_sets.Clear()
            c_sets.Add(New KeyValuePair(Of String(), List(Of Object()))({}, New List(Of Object())))
            c_set = 0 : c_row = -1
        End Sub
    End Class

    ''' <summary>
    ''' Server addresses read from configuration, also used by Session.Reconnect under the name
    ''' "primary".
    ''' </summary>
    Public Class FailProtector
        Public Class Server
            Public Property IP As String
        End Class

        Public ReadOnly Property Name As String
        Public ReadOnly Property Servers As New List(Of Server)

        ''' <summary>The servers of appSettings "&lt;name&gt;.Servers" or else "Servers" (";"-separated,
        ''' each in SQL Server's host[,port] form).</summary>
        Public Sub New(name As String)
            Me.Name = name
            Servers.AddRange(ConfiguredServers(name).Select(Function(s) New Server With {.IP = s}))
        End Sub

        Friend Shared Function ConfiguredServers(name As String) As String()
            ' "<name>.Servers" wins whenever it is present, even if empty; only a missing key
            ' falls back to "Servers". Example: "db2; db3;" gives db2 and db3.
            Dim v = If(ConfigurationManager.AppSettings(name & ".Servers"), ConfigurationManager.AppSettings("Servers"))
            Return If(v, "").Split({";"c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) s.Trim()).ToArray()
        End Function
    End Class

    ''' <summary>Raised, possibly on a worker thread, while a session re-establishes a lost connection.</summary>
    Public Module PubliFailProtectorEvents
        ''' <summary>
        ''' Shared events: a handler receives these for every session, on the thread whose query
        ''' lost the connection.
        ''' </summary>
        Public Event SessionTotalConnectionFail(s As Session, attempt As Integer)
        Public Event SessionTotalConnectionFailCompleted(s As Session)
        ''' <summary>
        ''' Friend, so only Session.Reconnect raises these.
        ''' </summary>
        Friend Sub OnConnectionFail(s As Session, attempt As Integer)
            RaiseEvent SessionTotalConnectionFail(s, attempt)
        End Sub
        Friend Sub OnConnectionFailCompleted(s As Session)
            RaiseEvent SessionTotalConnectionFailCompleted(s)
        End Sub
    End Module
End Namespace

Namespace soldaro
    Public Module ReaderArgsExtensions
        ''' <summary>ReaderArgs.Values(name) for C#, found from any namespace under soldaro.</summary>
        <Runtime.CompilerServices.Extension>
        Public Function get_Values(e As services.Session.ReaderArgs, name As String) As Object
            ' The same column lookup as ReaderArgs.Values(name), callable as an extension method.
            Return e.Reader(name)
        End Function
    End Module
End Namespace
