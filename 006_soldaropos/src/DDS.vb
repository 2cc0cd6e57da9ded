''' <summary>
''' Статьи ДДС
''' </summary>
Public Class DDS

    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False

    Private c_ddsID As Integer
    Private c_ddsGUID As Guid = Guid.NewGuid
    ''' <summary>
    ''' Nothing for a Guid is Guid.Empty. Integer fields set to Nothing start at 0, and LoadInfo
    ''' maps a null ddsSource or ddsObject back to 0.
    ''' </summary>
    Private c_ddsLink As Guid = Nothing
    Private c_ddsSource As Integer = Nothing
    Private c_ddsObject As Integer = Nothing
    Private c_ddsFirm As Integer = Nothing
    Private c_ddsContract As Integer = Nothing
    Private c_ddsClient As Integer = Nothing
    Private c_ddsType As Integer = Nothing
    Private c_ddsDate As Date = Now
    Private c_ddsCreated As Date = Now
    ''' <summary>
    ''' Field initialisers run for every instance, including rows loaded from the database, so
    ''' the session login and current division are read even when LoadInfo later overwrites
    ''' them.
    ''' </summary>
    Private c_ddsAuthor As String = Program.Session.CurrentLogin.Login
    Private c_ddsSum As Double = Nothing
    Private c_ddsDescription As String = ""
    Private c_ddsDevision As Integer = Program.CurrentDevision
    Private c_ddsManager As Integer = Nothing
    ''' <summary>
    ''' -1 is not a member of DDSDirections. It marks the direction as unset, and SaveSQL throws
    ''' until it is replaced.
    ''' </summary>
    Private c_ddsDirection As DDSDirections = CType(-1, DDSDirections)
    Private c_ddsLevel As Integer = 0

    Public ReadOnly Property IsNew() As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    Public ReadOnly Property Changed() As Boolean
        Get
            Return c_Changed
        End Get
    End Property

    Public ReadOnly Property ID() As Integer
        Get
            Return c_ddsID
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return c_ddsGUID
        End Get
        Set(ByVal Value As Guid)
            If c_ddsGUID <> Value Then
                c_ddsGUID = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property Link() As Guid
        Get
            Return c_ddsLink
        End Get
        Set(ByVal Value As Guid)
            If c_ddsLink <> Value Then
                c_ddsLink = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property Source() As Integer
        Get
            Return c_ddsSource
        End Get
        Set(ByVal Value As Integer)
            If c_ddsSource <> Value Then
                c_ddsSource = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property [Object]() As Integer
        Get
            Return c_ddsObject
        End Get
        Set(ByVal Value As Integer)
            If c_ddsObject <> Value Then
                c_ddsObject = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property Firm() As Integer
        Get
            Return c_ddsFirm
        End Get
        Set(ByVal Value As Integer)
            If c_ddsFirm <> Value Then
                c_ddsFirm = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property Contract() As Integer
        Get
            Return c_ddsContract
        End Get
        Set(ByVal Value As Integer)
            If c_ddsContract <> Value Then
                c_ddsContract = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property Client() As Integer
        Get
            Return c_ddsClient
        End Get
        Set(ByVal Value As Integer)
            If c_ddsClient <> Value Then
                c_ddsClient = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property Type() As Integer
        Get
            Return c_ddsType
        End Get
        Set(ByVal Value As Integer)
            If c_ddsType <> Value Then
                c_ddsType = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property [Date]() As Date
        Get
            Return c_ddsDate
        End Get
        Set(ByVal Value As Date)
            If c_ddsDate <> Value Then
                c_ddsDate = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property Created() As Date
        Get
            Return c_ddsCreated
        End Get
        Set(ByVal Value As Date)
            If c_ddsCreated <> Value Then
                c_ddsCreated = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property Author() As String
        Get
            Return c_ddsAuthor
        End Get
        Set(ByVal Value As String)
            If c_ddsAuthor <> Value Then
                c_ddsAuthor = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property [Sum]() As Double
        Get
            Return c_ddsSum
        End Get
        Set(ByVal Value As Double)
            If c_ddsSum <> Value Then
                c_ddsSum = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property Description() As String
        Get
            Return c_ddsDescription
        End Get
        Set(ByVal Value As String)
            If c_ddsDescription <> Value Then
                c_ddsDescription = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property Devision() As Integer
        Get
            Return c_ddsDevision
        End Get
        Set(ByVal value As Integer)
            c_ddsDevision = value
            c_Changed = True
        End Set
    End Property

    Public Property Manager() As Integer
        Get
            Return c_ddsManager
        End Get
        Set(ByVal value As Integer)
            c_ddsManager = value
            c_Changed = True
        End Set
    End Property

    Public Property Direction() As DDSDirections
        Get
            Return c_ddsDirection
        End Get
        Set(ByVal value As DDSDirections)
            c_ddsDirection = value
            c_Changed = True
        End Set
    End Property

    Public Property Level() As Integer
        Get
            Return c_ddsLevel
        End Get
        Set(ByVal value As Integer)
            c_ddsLevel = value
            c_Changed = True
        End Set
    End Property

    ''' <summary>
    ''' Only ddsSource and ddsObject are checked for DBNull. The other columns are read straight
    ''' into typed fields.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        c_ddsID = reader("ddsID")
        c_ddsGUID = reader("ddsGUID")
        c_ddsLink = reader("ddsLink")

        If Not IsDBNull(reader("ddsSource")) Then
            c_ddsSource = reader("ddsSource")
        Else
            c_ddsSource = Nothing
        End If

        If Not IsDBNull(reader("ddsObject")) Then
            c_ddsObject = reader("ddsObject")
        Else
            c_ddsObject = Nothing
        End If

        c_ddsFirm = reader("ddsFirm")
        c_ddsContract = reader("ddsContract")
        c_ddsClient = reader("ddsClient")
        c_ddsType = reader("ddsType")
        c_ddsDate = reader("ddsDate")
        c_ddsCreated = reader("ddsCreated")
        c_ddsAuthor = reader("ddsAuthor")
        c_ddsSum = reader("ddsSum")
        c_ddsDescription = reader("ddsDescription")
        c_ddsDevision = reader("ddsDevision")
        c_ddsManager = reader("ddsManager")
        ' The column value is converted to Integer first so it can be cast to the enum.
        c_ddsDirection = CType(CInt(reader("ddsDirection")), DDSDirections)
        c_ddsLevel = reader("ddsLevel")

        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Integer)

        ' Nothing for Integer is 0, so id 0 creates an unsaved entry. For any other id with no
        ' matching row, the fields keep their defaults and IsNew stays False.
        If id = Nothing Then

            c_IsNew = True
        Else

            Program.Session.ExecuteReader("SELECT * FROM [DDS] WHERE ddsID = " & id, Sub(e As soldaro.services.Session.ReaderArgs)
                                                                                         If e.Reader.Read Then
                                                                                             LoadInfo(e.Reader)
                                                                                         End If
                                                                                     End Sub, 60)
        End If
    End Sub

    ''' <summary>
    ''' Does nothing for an unsaved entry. Otherwise it re-reads the row by ddsID and overwrites
    ''' every loaded field.
    ''' </summary>
    Public Sub Reload()
        If Not IsNew Then
            Program.Session.ExecuteReader("SELECT * FROM [DDS] WHERE ddsID = " & c_ddsID, Sub(e As soldaro.services.Session.ReaderArgs)
                                                                                               If e.Reader.Read Then
                                                                                                   LoadInfo(e.Reader)
                                                                                               End If
                                                                                           End Sub, 60)
        End If
    End Sub

    Public Sub New(ByVal id As Guid)

        ' Guid.Empty creates an unsaved entry. A GUID with no matching row leaves the defaults
        ' in place with IsNew False.
        If id = Nothing Then
            c_IsNew = True
        Else
            Program.Session.ExecuteReader("SELECT * FROM [DDS] WHERE ddsGUID = '" & id.ToString & "'", Sub(e As soldaro.services.Session.ReaderArgs)
                                                                                                           If e.Reader.Read Then
                                                                                                               LoadInfo(e.Reader)
                                                                                                           End If
                                                                                                       End Sub, 60)
        End If

    End Sub

    ''' <summary>
    ''' A database error gives False, judged by Session.LastException after the call. SaveSQL
    ''' can still throw when Direction is unset.
    ''' </summary>
    Public Function Save() As Boolean

        Dim sql As String = SaveSQL()
        If c_IsNew Then

            ' SaveSQL gives a bare INSERT, so SELECT @@IDENTITY is appended here to read the
            ' new ddsID in the same batch.
            c_ddsID = Program.Session.ExecuteScalar(sql & " SELECT @@IDENTITY", False, Nothing)
            If (Program.Session.LastException Is Nothing) Then
                ' Only after a successful insert does the next save become an UPDATE.
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If

        Else

            Program.Session.Execute(sql, False, Nothing)
            If (Program.Session.LastException Is Nothing) Then
                c_Changed = False
                Return True
            Else
                Return False
            End If

        End If
    End Function

    ''' <summary>
    ''' Builds the statement without running it, so entries can be batched. An INSERT built here
    ''' returns no new ID and does not clear IsNew.
    ''' </summary>
    Public Function SaveSQL() As String

        If c_ddsDirection = CType(-1, DDSDirections) Then
            Throw New Exception("Не определено направление ДДС. Обратитесь к разработчику!")
        End If

        Dim sqls As New soldaro.services.SQL.classSQLCollection()

        With sqls
            ' Author and Created are not written, so an UPDATE leaves those columns as stored.
            .Add("ddsGUID", c_ddsGUID, False)
            .Add("ddsLink", c_ddsLink, False)
            .Add("ddsSource", c_ddsSource, False)
            .Add("ddsObject", c_ddsObject, False)
            .Add("ddsFirm", c_ddsFirm, False)
            .Add("ddsContract", c_ddsContract, False)
            .Add("ddsClient", c_ddsClient, False)
            .Add("ddsType", c_ddsType, False)
            .Add("ddsDate", c_ddsDate, False)
            .Add("ddsSum", c_ddsSum, False)
            .Add("ddsDescription", c_ddsDescription, False)
            .Add("ddsDevision", c_ddsDevision, False)
            .Add("ddsManager", c_ddsManager, False)
            .Add("ddsDirection", CInt(c_ddsDirection), False)
            .Add("ddsLevel", c_ddsLevel, False)
        End With

        Dim sql As String = ""
        If c_IsNew Then

            sql = "INSERT INTO [DDS]" & sqls.InsertData()
        Else

            ' Updates are keyed by ddsID, so ddsGUID is overwritten with the current GUID
            ' property.
            sql = "UPDATE [DDS]" & sqls.UpdateData() & " WHERE ddsID = " & c_ddsID
        End If
        Return sql

    End Function

    ''' <summary>
    ''' Deletes every entry that shares this link at this level, not a single row. Returns False
    ''' when Session.LastException is set.
    ''' </summary>
    Public Shared Function RemoveDDS(ByVal link As Guid, ByVal level As Integer) As Boolean
        Program.Session.Execute(RemoveDDSSQL(link, level), False, Nothing)
        Return Program.Session.LastException Is Nothing
    End Function

    Public Shared Function RemoveDDSSQL(ByVal link As Guid, ByVal level As Integer) As String
        Return String.Format("delete from [dbo].[DDS] where [ddsLink] = '{0}' and ddsLevel = {1}", link.ToString, level)
    End Function

    ''' <summary>
    ''' Stored as its integer value in ddsDirection.
    ''' </summary>
    Public Enum DDSDirections As Integer
        Inbound = 1
        Outbound = 0
        Приход = 1
    End Enum

End Class
