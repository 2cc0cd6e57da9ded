' Maps the Monitors, MonitorsGroupAds and MonitorsGroups tables onto one class each, which loads a
' row, keeps its columns in fields and writes a fixed set of columns back. Every class follows the
' same cycle. A constructor either takes an already positioned SessionReader, looks the row up by
' integer ID or by GUID through Session.ExecuteReader, or marks the object new when given 0 or a
' GUID equal to Nothing. LoadInfo then copies the row into the fields. Save asks SaveSQL for an
' INSERT or UPDATE and judges success by Session.LastException, and after a successful insert the
' returned identity becomes the ID and IsNew is cleared, so the next Save updates that row.
Imports soldaro.services
Imports soldaro.services.SQL
Imports System.Data.SqlClient

''' <summary>
''' A row of the Monitors table. The IP loaded here is the host that PosMonitor sends its view
''' commands to.
''' </summary>
Public Class Monitors

#Region "Class info template"
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False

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

    Private c_monID As Integer
    Public ReadOnly Property ID() As Integer
        Get
            Return c_monID
        End Get
    End Property

    ''' <summary>
    ''' A new object gets a fresh random GUID, which SaveSQL writes on insert. Loading a row
    ''' overwrites it with the stored value.
    ''' </summary>
    Dim c_monGUID As Guid = Guid.NewGuid
    Public Property GUID() As Guid
        Get
            Return c_monGUID
        End Get
        Set(value As Guid)
            If c_monGUID <> value Then
                c_monGUID = value
            End If
        End Set
    End Property

    Dim c_monDevision As Integer
    Public Property Devision() As Integer
        Get
            Return c_monDevision
        End Get
        Set(value As Integer)
            If c_monDevision <> value Then
                c_monDevision = value
            End If
        End Set
    End Property

    Dim c_monGroup As Integer
    Public Property Group() As Integer
        Get
            Return c_monGroup
        End Get
        Set(value As Integer)
            If c_monGroup <> value Then
                c_monGroup = value
            End If
        End Set
    End Property

    Dim c_monTitle As String
    Public ReadOnly Property Title() As String
        Get
            Return c_monTitle
        End Get
    End Property

    Dim c_monActive As Boolean
    Public Property Active() As Boolean
        Get
            Return c_monActive
        End Get
        Set(value As Boolean)
            If c_monActive <> value Then
                c_monActive = value
            End If
        End Set
    End Property

    Dim c_monIP As String
    Public ReadOnly Property IP As String
        Get
            Return c_monIP
        End Get
    End Property

    Dim c_monMac As String
    Public ReadOnly Property MAC As String
        Get
            Return c_monMac
        End Get
    End Property

    ''' <summary>
    ''' Copies the reader's current row into the fields by column name, so the caller must already
    ''' have called Read and got True. Each value is converted implicitly to the field's type.
    ''' Title, IP and MAC are only ever set here, since their properties have no setter.
    ''' </summary>
    Private Sub LoadInfo(reader As SessionReader)
        c_monID = reader("monID")
        c_monGUID = reader("monGUID")
        c_monDevision = reader("monDevision")
        c_monGroup = reader("monGroup")
        c_monTitle = reader("monTitle")
        c_monActive = reader("monActive")
        c_monIP = reader("monIP")
        c_monMac = reader("monMac")
        c_Loading = False
    End Sub

    ''' <summary>
    ''' Wraps a row the caller has already positioned, as PosMonitor.InitMonitor does. The reader is
    ''' neither advanced nor closed here, so the caller still owns it.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' ID 0 means a record that is not yet in the table: no query runs and IsNew is set. For any
    ''' other ID the row is read, passing the given connection through. If no row matches, the
    ''' fields keep their defaults and IsNew stays False.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            Exit Sub
        End If
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [Monitors] WHERE monID = " & id, False, connection)
        ' The Finally closes the reader even when LoadInfo throws while converting a column.
        Try
            If reader.Read Then
                LoadInfo(reader)
            End If
        Finally
            reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Re-reads the row by the stored ID and replaces every loaded field, including values set
    ''' through the property setters since the last load. A new object has no row yet and is
    ''' skipped. No connection is passed here.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Exit Sub
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [Monitors] WHERE monID = " & c_monID, False)
        Try
            If reader.Read Then
                LoadInfo(reader)
            End If
        Finally
            reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Works like the integer constructor but is keyed on monGUID, with the GUID embedded as its
    ''' ToString text inside quotes. A GUID equal to Nothing marks the object new without querying.
    ''' </summary>
    Public Sub New(ByVal id As Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If id = Nothing Then
            c_IsNew = True
            Exit Sub
        End If
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [Monitors] WHERE monGUID = '" & id.ToString & "'", False, connection)
        Try
            If reader.Read Then
                LoadInfo(reader)
            End If
        Finally
            reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' For a new object, the ExecuteScalar result becomes the ID and IsNew is cleared only when
    ''' Session reports no LastException, so a second Save issues an UPDATE for that ID. When the
    ''' insert fails, IsNew stays True and a later Save inserts again. An existing object runs the
    ''' UPDATE through Execute and gets the same error check.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        If c_IsNew Then
            c_monID = Session.ExecuteScalar(sql, , connection)
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                Return True
            End If
            Return False
        Else
            Session.Execute(sql, , connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                Return True
            End If
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds the statement that Save runs and picks INSERT or UPDATE from IsNew. Only GUID,
    ''' Devision, Group and Active are written, so Title, IP and MAC come only from the table.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim coll As New classSQLCollection
        With coll
            .Add("monGUID", Me.c_monGUID)
            .Add("monDevision", Me.c_monDevision)
            .Add("monGroup", Me.c_monGroup)
            .Add("monActive", Me.c_monActive)
        End With

        Dim sql As String = ""
        If c_IsNew Then
            ' The trailing SELECT @@IDENTITY makes the batch return the identity of the inserted
            ' row, which Save reads back through ExecuteScalar.
            sql = "INSERT INTO [Monitors]" & coll.InsertData & " SELECT @@IDENTITY"
        Else
            ' The update finds its row by ID. A changed GUID is written as a column value and is
            ' not used to locate the row.
            sql = "UPDATE [Monitors]" & coll.UpdateData & " WHERE monID = " & c_monID
        End If
        Return sql
    End Function

    ''' <summary>
    ''' Gives text of the form "Title (IP, MAC)" built from the loaded values.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Title & " (" & IP & ", " & MAC & ")"
    End Function

#End Region

End Class

''' <summary>
''' A row of MonitorsGroupAds, edited through frmMonitorContent. Its load and save cycle matches
''' Monitors, with more writable columns.
''' </summary>
Public Class MonitorsGroupAds

#Region "Class info template"
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False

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

    Private c_madsID As Integer
    Public ReadOnly Property ID() As Integer
        Get
            Return c_madsID
        End Get
    End Property

    Dim c_madsGUID As Guid = Guid.NewGuid
    Public Property GUID() As Guid
        Get
            Return c_madsGUID
        End Get
        Set(value As Guid)
            If c_madsGUID <> value Then
                c_madsGUID = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Link starts as Nothing and is set back to Nothing when the madsLink column is DBNull, so a
    ''' row without a link reads the same as a new object.
    ''' </summary>
    Dim c_madsLink As Guid = Nothing
    Public Property Link() As Guid
        Get
            Return c_madsLink
        End Get
        Set(value As Guid)
            If c_madsLink <> value Then
                c_madsLink = value
            End If
        End Set
    End Property

    Dim c_madsGroup As Integer = 0
    Public Property Group() As Integer
        Get
            Return c_madsGroup
        End Get
        Set(value As Integer)
            If c_madsGroup <> value Then
                c_madsGroup = value
            End If
        End Set
    End Property

    Dim c_madsType As Integer = 0
    Public Property Type() As Integer
        Get
            Return c_madsType
        End Get
        Set(value As Integer)
            If c_madsType <> value Then
                c_madsType = value
            End If
        End Set
    End Property

    Dim c_madsTitle As String = ""
    Public Property Title() As String
        Get
            Return c_madsTitle
        End Get
        Set(value As String)
            If c_madsTitle <> value Then
                c_madsTitle = value
            End If
        End Set
    End Property

    Dim c_madsExtenstion As String = ""
    Public ReadOnly Property Extenstion As String
        Get
            Return c_madsExtenstion
        End Get
    End Property

    Dim c_madsSize As Integer = 0
    Public ReadOnly Property Size As Integer
        Get
            Return c_madsSize
        End Get
    End Property

    Dim c_madsWidth As Integer = 0
    Public ReadOnly Property Width As Integer
        Get
            Return c_madsWidth
        End Get
    End Property

    Dim c_madsHeight As Integer = 0
    Public ReadOnly Property Height As Integer
        Get
            Return c_madsHeight
        End Get
    End Property

    ''' <summary>
    ''' New records start with a Duration of 10. Loading a row replaces it with the stored value.
    ''' </summary>
    Dim c_madsDuration As Integer = 10
    Public Property Duration() As Integer
        Get
            Return c_madsDuration
        End Get
        Set(value As Integer)
            If c_madsDuration <> value Then
                c_madsDuration = value
            End If
        End Set
    End Property

    Dim c_madsPosition As Integer = 0
    Public Property Position() As Integer
        Get
            Return c_madsPosition
        End Get
        Set(value As Integer)
            If c_madsPosition <> value Then
                c_madsPosition = value
            End If
        End Set
    End Property

    Private Sub LoadInfo(reader As SessionReader)
        c_madsID = reader("madsID")
        c_madsGUID = reader("madsGUID")
        ' madsLink is the only column checked for DBNull here. Every other column is converted
        ' directly into its field.
        If Not IsDBNull(reader("madsLink")) Then c_madsLink = reader("madsLink") Else c_madsLink = Nothing
        c_madsGroup = reader("madsGroup")
        c_madsType = reader("madsType")
        c_madsTitle = reader("madsTitle")
        c_madsExtenstion = reader("madsExtenstion")
        c_madsSize = reader("madsSize")
        c_madsWidth = reader("madsWidth")
        c_madsHeight = reader("madsHeight")
        c_madsDuration = reader("madsDuration")
        c_madsPosition = reader("madsPosition")
        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' ID 0 marks the object new without querying. An ID with no matching row leaves the defaults
    ''' in place and IsNew False.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            Exit Sub
        End If
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [MonitorsGroupAds] WHERE madsID = " & id, False, connection)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    Public Sub Reload()
        If IsNew Then Exit Sub
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [MonitorsGroupAds] WHERE madsID = " & c_madsID, False)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    ''' <summary>
    ''' Looks the row up by madsGUID, quoted as text. A GUID equal to Nothing marks the object new.
    ''' </summary>
    Public Sub New(ByVal id As Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If id = Nothing Then
            c_IsNew = True
            Exit Sub
        End If
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [MonitorsGroupAds] WHERE madsGUID = '" & id.ToString & "'", False, connection)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    ''' <summary>
    ''' A successful insert stores the selected identity as the ID and clears IsNew. Success in
    ''' either branch means Session.LastException is Nothing after the call.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        If c_IsNew Then
            c_madsID = Session.ExecuteScalar(sql, , connection)
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                Return True
            End If
            Return False
        Else
            Session.Execute(sql, , connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                Return True
            End If
            Return False
        End If
    End Function

    ''' <summary>
    ''' Writes GUID, Link, Group, Type, Title, Duration and Position. Extenstion, Size, Width and
    ''' Height have no setters and are only ever loaded.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim coll As New classSQLCollection
        With coll
            .Add("madsGUID", Me.c_madsGUID)
            .Add("madsLink", Me.c_madsLink)
            .Add("madsGroup", Me.c_madsGroup)
            .Add("madsType", Me.c_madsType)
            .Add("madsTitle", Me.c_madsTitle)
            .Add("madsDuration", Me.c_madsDuration)
            .Add("madsPosition", Me.c_madsPosition)
        End With

        Dim sql As String = ""
        If c_IsNew Then
            sql = "INSERT INTO [MonitorsGroupAds]" & coll.InsertData & " SELECT @@IDENTITY"
        Else
            sql = "UPDATE [MonitorsGroupAds]" & coll.UpdateData & " WHERE madsID = " & c_madsID
        End If
        Return sql
    End Function

#End Region


    ''' <summary>
    ''' Opens a new frmMonitorContent on this object and returns whatever that form's Edit reports.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim form As New frmMonitorContent
        Return form.Edit(Me)
    End Function
End Class

''' <summary>
''' A row of MonitorsGroups holding a title and an active flag, edited through frmMonitorGroup.
''' </summary>
Public Class MonitorsGroups

#Region "Class info template"
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False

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

    Private c_mongID As Integer
    Public ReadOnly Property ID() As Integer
        Get
            Return c_mongID
        End Get
    End Property

    Dim c_mongGUID As Guid = Guid.NewGuid
    Public Property GUID() As Guid
        Get
            Return c_mongGUID
        End Get
        Set(value As Guid)
            If c_mongGUID <> value Then
                c_mongGUID = value
            End If
        End Set
    End Property

    Dim c_mongTitle As String = ""
    Public Property Title() As String
        Get
            Return c_mongTitle
        End Get
        Set(value As String)
            If c_mongTitle <> value Then
                c_mongTitle = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Active starts True, so a new group is saved as active unless it is cleared first.
    ''' </summary>
    Dim c_mongActive As Boolean = True
    Public Property Active() As Boolean
        Get
            Return c_mongActive
        End Get
        Set(value As Boolean)
            If c_mongActive <> value Then
                c_mongActive = value
            End If
        End Set
    End Property

    Private Sub LoadInfo(reader As SessionReader)
        c_mongID = reader("mongID")
        c_mongGUID = reader("mongGUID")
        c_mongTitle = reader("mongTitle")
        c_mongActive = reader("mongActive")
        c_Loading = False
    End Sub

    ''' <summary>
    ''' Returns the result of frmMonitorGroup.Edit for this object.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim form As New frmMonitorGroup
        Return form.Edit(Me)
    End Function
    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            Exit Sub
        End If
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [MonitorsGroups] WHERE mongID = " & id, False, connection)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    Public Sub Reload()
        If IsNew Then Exit Sub
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [MonitorsGroups] WHERE mongID = " & c_mongID, False)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    Public Sub New(ByVal id As Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If id = Nothing Then
            c_IsNew = True
            Exit Sub
        End If
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [MonitorsGroups] WHERE mongGUID = '" & id.ToString & "'", False, connection)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    ''' <summary>
    ''' Same flow as the other Save methods: the insert result becomes mongID and IsNew is cleared
    ''' only when LastException is Nothing.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        If c_IsNew Then
            c_mongID = Session.ExecuteScalar(sql, , connection)
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                Return True
            End If
            Return False
        Else
            Session.Execute(sql, , connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                Return True
            End If
            Return False
        End If
    End Function

    ''' <summary>
    ''' Writes only GUID, Title and Active. An update finds its row by mongID.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim coll As New classSQLCollection
        With coll
            .Add("mongGUID", Me.c_mongGUID)
            .Add("mongTitle", Me.c_mongTitle)
            .Add("mongActive", Me.c_mongActive)
        End With

        Dim sql As String = ""
        If c_IsNew Then
            sql = "INSERT INTO [MonitorsGroups]" & coll.InsertData & " SELECT @@IDENTITY"
        Else
            sql = "UPDATE [MonitorsGroups]" & coll.UpdateData & " WHERE mongID = " & c_mongID
        End If
        Return sql
    End Function

#End Region

End Class
