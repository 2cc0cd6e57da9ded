Public Class DDSTypeGroups

    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False

    Private c_ddsgID As Integer
    Private c_ddsgGUID As Guid = Guid.NewGuid
    ''' <summary>
    ''' Guid.Empty. LoadInfo also maps a null ddsgLink to it.
    ''' </summary>
    Private c_ddsgLink As Guid = Nothing
    Private c_ddsgTitle As String = ""
    Private c_ddsgActive As Boolean = True
    Private c_ddsgSystem As Boolean = False
    ''' <summary>
    ''' Set from the session when the object is constructed. Neither this nor Created is written
    ''' back by SaveSQL.
    ''' </summary>
    Private c_ddsgAuthor As String = Program.Session.CurrentLogin.Login
    Private c_ddsgCreated As Date = Now
    Private c_ddsgCalc As Boolean = False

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
            Return c_ddsgID
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return c_ddsgGUID
        End Get
        Set(ByVal Value As Guid)
            If c_ddsgGUID <> Value Then
                c_ddsgGUID = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property Link() As Guid
        Get
            Return c_ddsgLink
        End Get
        Set(ByVal Value As Guid)
            If c_ddsgLink <> Value Then
                c_ddsgLink = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property Title() As String
        Get
            Return c_ddsgTitle
        End Get
        Set(ByVal Value As String)
            If Not c_ddsgTitle = Value Then
                c_ddsgTitle = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property Active() As Boolean
        Get
            Return c_ddsgActive
        End Get
        Set(ByVal Value As Boolean)
            If Not c_ddsgActive = Value Then
                c_ddsgActive = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property System() As Boolean
        Get
            Return c_ddsgSystem
        End Get
        Set(ByVal Value As Boolean)
            If Not c_ddsgSystem = Value Then
                c_ddsgSystem = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property Author() As String
        Get
            Return c_ddsgAuthor
        End Get
        Set(ByVal Value As String)
            If Not c_ddsgAuthor = Value Then
                c_ddsgAuthor = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property Created() As Date
        Get
            Return c_ddsgCreated
        End Get
        Set(ByVal Value As Date)
            If Not c_ddsgCreated = Value Then
                c_ddsgCreated = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property IsCalc() As Boolean
        Get
            Return c_ddsgCalc
        End Get
        Set(ByVal Value As Boolean)
            If c_ddsgCalc <> Value Then c_Changed = True
            c_ddsgCalc = Value
        End Set
    End Property

    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        c_ddsgID = reader("ddsgID")
        c_ddsgGUID = reader("ddsgGUID")
        If Not IsDBNull(reader("ddsgLink")) Then
            c_ddsgLink = reader("ddsgLink")
        Else
            c_ddsgLink = Nothing
        End If
        c_ddsgTitle = reader("ddsgTitle")
        c_ddsgActive = reader("ddsgActive")
        c_ddsgSystem = reader("ddsgSystem")
        c_ddsgAuthor = reader("ddsgAuthor")
        c_ddsgCreated = reader("ddsgCreated")
        c_ddsgCalc = reader("ddsgCalc")

        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' id 0 (Integer Nothing) creates an unsaved group. A nonexistent id leaves the defaults in
    ''' place with IsNew False.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As Global.System.Data.SqlClient.SqlConnection = Nothing)

        If id = Nothing Then
            c_IsNew = True
        Else
            Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [DDSTypeGroups] WHERE ddsgID = " & id, False, connection)
            ' Only the first matching row is used. This overload hands the reader to the
            ' caller, so it is closed here.
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If

    End Sub

    Public Sub Reload()
        ' Reload always queries without an explicit connection, even if the group was loaded
        ' through one.
        If IsNew Then Exit Sub
        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [DDSTypeGroups] WHERE ddsgID = " & c_ddsgID, False, Nothing)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    Public Sub New(ByVal id As Guid, Optional ByVal connection As Global.System.Data.SqlClient.SqlConnection = Nothing)

        ' Guid.Empty creates an unsaved group. A GUID with no matching row leaves the defaults
        ' with IsNew False.
        If id = Nothing Then
            c_IsNew = True
        Else
            Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [DDSTypeGroups] WHERE ddsgGUID = '" & id.ToString & "'", False, connection)
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If

    End Sub

    ''' <summary>
    ''' Errors come back as False, judged by Session.LastException, and are not raised by this
    ''' method.
    ''' </summary>
    Public Function Save(Optional ByVal connection As Global.System.Data.SqlClient.SqlConnection = Nothing) As Boolean

        Dim sql As String = SaveSQL()
        If c_IsNew Then

            ' SaveSQL already ends the INSERT with SELECT @@IDENTITY, so the scalar is the new
            ' ddsgID. Unlike DDS.Save, nothing is appended here.
            c_ddsgID = Program.Session.ExecuteScalar(sql, False, connection)
            If (Program.Session.LastException Is Nothing) Then
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If

        Else

            Program.Session.Execute(sql, False, connection)
            If (Program.Session.LastException Is Nothing) Then
                c_Changed = False
                Return True
            Else
                Return False
            End If

        End If
    End Function

    Public Function SaveSQL() As String

        Dim sqls As New soldaro.services.SQL.classSQLCollection()

        With sqls

            ' Author and Created are not included, so this class never writes them.
            .Add("ddsgGUID", c_ddsgGUID, False)
            .Add("ddsgLink", c_ddsgLink, False)
            .Add("ddsgTitle", c_ddsgTitle, False)
            .Add("ddsgActive", c_ddsgActive, False)
            .Add("ddsgSystem", c_ddsgSystem, False)
            .Add("ddsgCalc", c_ddsgCalc, False)

        End With

        Dim sql As String = ""
        If c_IsNew Then

            ' The identity select is part of the returned string, so callers that batch this
            ' SQL run the SELECT too.
            sql = "INSERT INTO [DDSTypeGroups]" & sqls.InsertData() & " SELECT @@IDENTITY"
        Else

            ' Updates are keyed by ddsgID, so ddsgGUID is overwritten with the current GUID
            ' property.
            sql = "UPDATE [DDSTypeGroups]" & sqls.UpdateData() & " WHERE ddsgID = " & c_ddsgID
        End If
        Return sql

    End Function

    Public Function Edit() As Boolean
        Dim f As New frmDDSGroup
        Return f.Edit(Me)
    End Function

    ''' <summary>
    ''' Returns only active types linked to the group through DDSTypeGroupEntry, sorted by
    ''' title. The list is empty, never Nothing, when the group has no entries or the query
    ''' fails.
    ''' </summary>
    Public Shared Function GetEntrys(ByVal groupid As Integer) As List(Of DDSTypes)
        Dim fm As New List(Of DDSTypes)
        Program.Session.ExecuteReader(String.Format("select * from [dbo].[DDSTypes] where [ddstActive] = 1 and [ddstID] in (select [ddsgeEntry] from [dbo].[DDSTypeGroupEntry] where [ddsgeGroup] = {0}) order by [ddstTitle]", groupid), _
            Sub(e As soldaro.services.Session.ReaderArgs)
                If e.IsOk Then
                    While e.Reader.Read
                        fm.Add(New DDSTypes(e.Reader))
                    End While
                End If
            End Sub, 60)
        Return fm
    End Function

End Class
