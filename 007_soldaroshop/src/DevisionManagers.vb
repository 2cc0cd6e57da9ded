' Holds one row of the DevisionManagers table in memory: it is loaded by integer id, by GUID or
' from a reader already on a row, edited through properties, and written back with an INSERT or
' UPDATE. Setters raise the Changed flag only on a real change, and only a successful Save clears
' it. Save gets its statement from SaveSQL, and IsNew decides which statement is built. After a
' first insert the returned identity becomes ID, so later saves update that same row.
Imports soldaro.services

Public Class DevisionManagers

#Region "Description"

    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' Set only by the id constructors when given 0 or an empty Guid; the reader constructor leaves
    ''' it False.
    ''' </summary>
    Private c_IsNew As Boolean = False
    Private c_devmID As Int32
    ''' <summary>
    ''' A new record gets its own GUID before it is first saved; LoadInfo overwrites it for loaded
    ''' rows.
    ''' </summary>
    Private c_devmGUID As Guid = Guid.NewGuid()
    ''' <summary>
    ''' Nothing for a Guid is Guid.Empty, which also stands in for a DBNull link after loading.
    ''' </summary>
    Private c_devmLink As Guid = Nothing
    Private c_devmDeivision As Int32 = 0
    Private c_devmManager As String = ""
    Private c_devmRole As Int32 = 0
    Private c_devmBegins As Date = Today()
    Private c_devmEnds As Date = Today()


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

    Public ReadOnly Property ID As Int32
        Get
            Return c_devmID
        End Get
    End Property

    Public Property GUID As Guid
        Get
            Return c_devmGUID
        End Get
        Set(ByVal Value As Guid)
            ' Each setter returns early on an equal value, so assigning the same value never marks
            ' the record changed.
            If (c_devmGUID = Value) Then Return
            c_devmGUID = Value
            c_Changed = True
        End Set
    End Property

    Public Property Link As Guid
        Get
            Return c_devmLink
        End Get
        Set(ByVal Value As Guid)
            If (c_devmLink = Value) Then Return
            c_devmLink = Value
            c_Changed = True
        End Set
    End Property

    Public Property Deivision As Int32
        Get
            Return c_devmDeivision
        End Get
        Set(ByVal Value As Int32)
            If (c_devmDeivision = Value) Then Return
            c_devmDeivision = Value
            c_Changed = True
        End Set
    End Property

    Public Property Manager As String
        Get
            Return c_devmManager
        End Get
        Set(ByVal Value As String)
            ' VB string equality treats Nothing and "" as equal, so swapping one for the other
            ' does not set Changed.
            If (c_devmManager = Value) Then Return
            c_devmManager = Value
            c_Changed = True
        End Set
    End Property

    Public Property Role As Int32
        Get
            Return c_devmRole
        End Get
        Set(ByVal Value As Int32)
            If (c_devmRole = Value) Then Return
            c_devmRole = Value
            c_Changed = True
        End Set
    End Property

    Public Property Begins As Date
        Get
            Return c_devmBegins
        End Get
        Set(ByVal Value As Date)
            If (c_devmBegins = Value) Then Return
            c_devmBegins = Value
            c_Changed = True
        End Set
    End Property

    Public Property Ends As Date
        Get
            Return c_devmEnds
        End Get
        Set(ByVal Value As Date)
            If (c_devmEnds = Value) Then Return
            c_devmEnds = Value
            c_Changed = True
        End Set
    End Property

#End Region

#Region "Initialize"

    ''' <summary>
    ''' Writes the fields directly rather than through the setters, so loading never raises Changed.
    ''' Only devmLink is checked for DBNull; a null in another column fails its assignment.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_devmID = reader.Item("devmID")

        c_devmGUID = reader.Item("devmGUID")
        If (IsDBNull(reader.Item("devmLink")) = False) Then
            c_devmLink = reader.Item("devmLink")
        Else
            c_devmLink = Nothing
        End If
        c_devmDeivision = reader.Item("devmDeivision")
        c_devmManager = reader.Item("devmManager")
        c_devmRole = reader.Item("devmRole")
        c_devmBegins = reader.Item("devmBegins")
        c_devmEnds = reader.Item("devmEnds")

        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' An id of 0 only marks the record new and runs no query. If no row matches, the fields keep
    ''' their defaults and IsNew stays False.
    ''' </summary>
    Public Sub New(ByVal id As Int32, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If (id = 0) Then
            c_IsNew = True
        Else
            Dim src As SessionReader = Session.ExecuteReader("SELECT * FROM [DevisionManagers] WHERE devmID = " & id, , connection)

            If (src.Read) Then LoadInfo(src)
            src.Close()
        End If
    End Sub

    Public Sub Reload()
        ' A new record has no row yet, so there is nothing to re-read.
        If (Me.IsNew()) Then Return
        ' Unlike the constructors, this always uses the session's default connection.
        Dim src As SessionReader = Session.ExecuteReader("SELECT * FROM [DevisionManagers] WHERE devmID = " & c_devmID)

        If (src.Read) Then LoadInfo(src)
        src.Close()
    End Sub

    Public Sub New(ByVal id As Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        ' An empty Guid means a new record, just as id 0 does in the integer constructor.
        If (id = Nothing) Then
            c_IsNew = True
        Else
            Dim src As SessionReader = Session.ExecuteReader("SELECT * FROM [DevisionManagers] WHERE devmGUID = '" & id.ToString() & "'", , connection)

            If (src.Read) Then LoadInfo(src)
            src.Close()
        End If
    End Sub


#End Region

#Region "Save"

    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim _sql As String = SaveSQL()

        If (c_IsNew = True) Then
            ' The statement ends with SELECT @@IDENTITY, so the scalar returned is the identity of
            ' the inserted row.
            c_devmID = Session.ExecuteScalar(_sql, , connection)

            ' Success is judged by Session.LastException, not by the returned value.
            If (Session.LastException Is Nothing) Then
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If

        Else
            Session.Execute(_sql, , connection)

            If (Session.LastException Is Nothing) Then
                c_Changed = False
                Return True
            Else
                Return False
            End If

        End If

    End Function

    ''' <summary>
    ''' Public, so callers can get the statement without running it. devmID is left out of the
    ''' column list and used only in the UPDATE's WHERE clause.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim _param As New soldaro.services.SQL.classSQLCollection()

        With _param
            .Add("devmGUID", c_devmGUID)
            .Add("devmLink", c_devmLink)
            .Add("devmDeivision", c_devmDeivision)
            .Add("devmManager", c_devmManager)
            .Add("devmRole", c_devmRole)
            .Add("devmBegins", c_devmBegins)
            .Add("devmEnds", c_devmEnds)
        End With

        Dim _sql As String = ""

        If (c_IsNew) Then
            ' Appending SELECT @@IDENTITY returns the new row's id in the same round trip.
            _sql = "INSERT INTO [DevisionManagers]" & _param.InsertData() & " SELECT @@IDENTITY"
        Else
            _sql = "UPDATE [DevisionManagers]" & _param.UpdateData() & " WHERE devmID = " & c_devmID
        End If

        Return _sql

    End Function

#End Region

    ''' <summary>
    ''' Returns whatever the form's Edit reports for this record.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim frm As New frmDevisionManager()

        Return frm.Edit(Me)
    End Function


End Class
