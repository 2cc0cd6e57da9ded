' Stand-in for SQL Server's ADO.NET client (System.Data.SqlClient): a provider factory whose
' connections and commands hand on to MySqlConnector (MariaDB) and rewrite T-SQL on the way.
Imports System.Reflection
Imports MySqlConnector

Public Class StandInClientFactory : Inherits DbProviderFactory
    Public Shared ReadOnly Instance As New StandInClientFactory

    Public Overrides Function CreateConnection() As DbConnection
        Return New StandInConnection
    End Function
    Public Overrides Function CreateCommand() As DbCommand
        Return New StandInCommand
    End Function
    Public Overrides Function CreateParameter() As DbParameter
        ' A MySqlParameter, where SqlClientFactory gives a SqlParameter.
        Return New MySqlParameter
    End Function
    Public Overrides Function CreateConnectionStringBuilder() As DbConnectionStringBuilder
        ' A plain DbConnectionStringBuilder, where SqlClientFactory gives a
        ' SqlConnectionStringBuilder with typed keys and checks on them.
        Return New DbConnectionStringBuilder
    End Function

    ''' <summary>A SqlClient connection string ("Server=host,port;Database=..;User ID=..") as MySqlConnector's.</summary>
    Public Shared Function ToMySql(cs As String) As String
        Dim src As New DbConnectionStringBuilder With {.ConnectionString = cs}
        Dim b As New MySqlConnectionStringBuilder With {.AllowUserVariables = True, .IgnoreCommandTransaction = True, .ConvertZeroDateTime = True, .SslMode = MySqlSslMode.None, .CharacterSet = "utf8mb4"}
        For Each k As String In src.Keys
            Dim v = CStr(src(k))
            Select Case k.ToLowerInvariant().Replace(" ", "")
                Case "server", "datasource", "address", "addr", "networkaddress"
                    Dim hp = v.Replace("tcp:", "").Split("\"c)(0).Split(","c)
                    b.Server = hp(0).Trim()
                    If hp.Length > 1 Then b.Port = CUInt(hp(1))
                Case "port" : b.Port = CUInt(v)
                Case "database", "initialcatalog" : b.Database = v
                Case "userid", "uid", "user" : b.UserID = v
                Case "password", "pwd" : b.Password = v
                Case "applicationname" : b.ApplicationName = v
                Case "connecttimeout", "connectiontimeout", "timeout" : b.ConnectionTimeout = CUInt(v)
                Case "pooling" : b.Pooling = CBool(v)
            End Select
        Next
        Return b.ConnectionString
    End Function
End Class

Public Class StandInConnection : Inherits DbConnection
    Friend ReadOnly Inner As New MySqlConnection
    Private c_cs As String = ""
    Private Shared ReadOnly c_procs As New Concurrent.ConcurrentDictionary(Of String, IList(Of String))(StringComparer.OrdinalIgnoreCase)

    Public Sub New()
        AddHandler Inner.StateChange, Sub(s, e) OnStateChange(e)
    End Sub
    Public Sub New(cs As String)
        Me.New() : ConnectionString = cs
    End Sub

    Public Overrides Property ConnectionString As String
        Get
            ' Gives the string exactly as it was set, password included, even after Open;
            ' SqlConnection leaves the password out once open unless Persist Security Info is
            ' true.
            Return c_cs
        End Get
        Set(value As String)
            c_cs = value
            Inner.ConnectionString = StandInClientFactory.ToMySql(value)
        End Set
    End Property
    Public Overrides ReadOnly Property Database As String
        Get
            Return Inner.Database
        End Get
    End Property
    Public Overrides ReadOnly Property DataSource As String
        Get
            Return Inner.DataSource
        End Get
    End Property
    Public Overrides ReadOnly Property ServerVersion As String
        Get
            Return Inner.ServerVersion
        End Get
    End Property
    Public Overrides ReadOnly Property State As ConnectionState
        Get
            Return Inner.State
        End Get
    End Property
    Public Overrides Sub ChangeDatabase(databaseName As String)
        Inner.ChangeDatabase(databaseName)
    End Sub
    Public Overrides Sub Open()
        Try
            ' Only a refused login comes out as a SqlException; other MariaDB errors stay
            ' MySqlException, where SqlClient raises SqlException for server errors.
            Inner.Open()
        Catch ex As MySqlException When ex.ErrorCode = MySqlErrorCode.AccessDenied
            Throw LoginFailed(ex)
        End Try
    End Sub
    ''' <summary>SQL Server answers a refused login with its error 18456, which SqlClient raises as a
    ''' SqlException (built here the way SqlClient builds it, since it has no public constructor).</summary>
    Private Shared Function LoginFailed(ex As MySqlException) As Exception
        Const Inst = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim err = GetType(SqlClient.SqlError).GetConstructors(Inst).First(Function(c) c.GetParameters().Length = 8).
            Invoke(New Object() {18456, CByte(1), CByte(14), "", ex.Message, "", 0, ex})
        Dim errors = CType(Activator.CreateInstance(GetType(SqlClient.SqlErrorCollection), True), SqlClient.SqlErrorCollection)
        GetType(SqlClient.SqlErrorCollection).GetMethod("Add", Inst).Invoke(errors, {err})
        Return CType(GetType(SqlClient.SqlException).GetMethod("CreateException", BindingFlags.NonPublic Or BindingFlags.Static, Nothing,
            {GetType(SqlClient.SqlErrorCollection), GetType(String)}, Nothing).Invoke(Nothing, {errors, ""}), Exception)
    End Function
    Public Overrides Sub Close()
        Inner.Close()
    End Sub
    Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
        Return Inner.BeginTransaction(isolationLevel)
    End Function
    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New StandInCommand With {.Connection = Me}
    End Function
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then Inner.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>A procedure's parameter names in declared order (for named and missing exec arguments).</summary>
    Friend Function ProcParams(name As String) As IList(Of String)
        Dim db = Inner.Database
        If name.Contains(".") Then db = name.Split("."c)(0) : name = name.Split("."c)(1)
        Return c_procs.GetOrAdd(db & "." & name,
            Function(k)
                Dim l As New List(Of String)
                Using c As New MySqlCommand("SELECT PARAMETER_NAME FROM information_schema.PARAMETERS WHERE SPECIFIC_SCHEMA = @db AND SPECIFIC_NAME = @n AND ROUTINE_TYPE = 'PROCEDURE' ORDER BY ORDINAL_POSITION", Inner)
                    c.Parameters.AddWithValue("@db", db) : c.Parameters.AddWithValue("@n", name)
                    Using r = c.ExecuteReader()
                        While r.Read() : l.Add(r.GetString(0)) : End While
                    End Using
                End Using
                Return l
            End Function)
    End Function
End Class

Public Class StandInCommand : Inherits DbCommand
    Private ReadOnly c As New MySqlCommand
    Private c_conn As StandInConnection

    Public Overrides Property CommandText As String = ""
    Public Overrides Property CommandType As CommandType = CommandType.Text
    Public Overrides Property DesignTimeVisible As Boolean
    Public Overrides Property CommandTimeout As Integer
        Get
            Return c.CommandTimeout
        End Get
        Set(value As Integer)
            c.CommandTimeout = value
        End Set
    End Property
    Public Overrides Property UpdatedRowSource As UpdateRowSource
        Get
            Return c.UpdatedRowSource
        End Get
        Set(value As UpdateRowSource)
            c.UpdatedRowSource = value
        End Set
    End Property
    Protected Overrides Property DbConnection As DbConnection
        Get
            Return c_conn
        End Get
        Set(value As DbConnection)
            c_conn = CType(value, StandInConnection)
            c.Connection = c_conn?.Inner
        End Set
    End Property
    Protected Overrides Property DbTransaction As DbTransaction
        Get
            Return c.Transaction
        End Get
        Set(value As DbTransaction)
            c.Transaction = CType(value, MySqlTransaction)
        End Set
    End Property
    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return c.Parameters
        End Get
    End Property
    Protected Overrides Function CreateDbParameter() As DbParameter
        Return c.CreateParameter()
    End Function
    Public Overrides Sub Cancel()
        c.Cancel()
    End Sub
    ''' <summary>
    ''' Does nothing, where SqlCommand.Prepare prepares the statement on the server.
    ''' </summary>
    Public Overrides Sub Prepare()
    End Sub
    Public Overrides Function ExecuteNonQuery() As Integer
        Return Rewritten().ExecuteNonQuery()
    End Function
    Public Overrides Function ExecuteScalar() As Object
        Return Rewritten().ExecuteScalar()
    End Function
    Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
        Return Rewritten().ExecuteReader(behavior)
    End Function

    Private Function Rewritten() As MySqlCommand
        Dim sql = CommandText
        If CommandType = CommandType.StoredProcedure Then
            ' A ReturnValue parameter is left out and never set, where SqlClient fills it with the
            ' procedure's return code; the call also goes as rewritten text, not as an RPC call.
            sql = "exec " & sql & " " & String.Join(", ", c.Parameters.Cast(Of MySqlParameter).
                Where(Function(p) p.Direction <> ParameterDirection.ReturnValue).Select(Function(p) "@" & p.ParameterName.TrimStart("@"c) & "=@" & p.ParameterName.TrimStart("@"c)))
        End If
        c.CommandType = CommandType.Text
        c.CommandText = TSql.Rewrite(sql, If(c_conn Is Nothing, Nothing, New Func(Of String, IList(Of String))(AddressOf c_conn.ProcParams)))
        Return c
    End Function
End Class
