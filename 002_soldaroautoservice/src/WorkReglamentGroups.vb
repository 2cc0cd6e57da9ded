' Holds one row of the WorkReglamentGroups table in memory, tracks edits to it and writes it back
' through the shared session. An instance is filled either from an open reader or by looking up an
' ID, and ID 0 yields an unsaved object. Setters raise IsChanged and set the Changed flag only
' after a row has been loaded. Save builds its INSERT or UPDATE text from SaveSQL before clearing
' the new and changed flags.
Imports soldaro.services.SQL

Public Class WorkReglamentGroups
    ''' <summary>
    ''' Stays True until LoadInfo runs, so on an object built with ID 0, or whose ID matched no row,
    ''' setters store values without setting Changed or raising IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False

    Private c_wrgID As Integer
    Private c_wrgGUID As Guid = Guid.NewGuid
    Private c_wrgReglament As Integer = 0
    Private c_wrgParent As Integer = 0
    Private c_wrgName As String = ""
    ''' <summary>
    ''' These defaults are taken when the object is constructed, from the current session login and
    ''' the clock, and LoadInfo overwrites them.
    ''' </summary>
    Private c_wrgAuthor As String = PublicData.Session.CurrentLogin.Login
    Private c_wrgCreated As Date = Now

    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)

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
            Return c_wrgID
        End Get
    End Property
    Public Property GUID() As Guid
        Get
            Return c_wrgGUID
        End Get
        Set(ByVal value As Guid)
            ' Each setter follows the same pattern: an equal value does nothing, while a different
            ' one is stored and, once loading is over, marks the object changed and reports the
            ' column name.
            If c_wrgGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrgGUID")
                End If
                c_wrgGUID = value
            End If
        End Set
    End Property
    Public Property Reglament() As Integer
        Get
            Return c_wrgReglament
        End Get
        Set(ByVal value As Integer)
            If c_wrgReglament <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrgReglament")
                End If
                c_wrgReglament = value
            End If
        End Set
    End Property
    Public Property Parent() As Integer
        Get
            Return c_wrgParent
        End Get
        Set(ByVal value As Integer)
            If c_wrgParent <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrgParent")
                End If
                c_wrgParent = value
            End If
        End Set
    End Property
    Public Property Name() As String
        Get
            Return c_wrgName
        End Get
        Set(ByVal value As String)
            If c_wrgName <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrgName")
                End If
                c_wrgName = value
            End If
        End Set
    End Property
    Public Property Author() As String
        Get
            Return c_wrgAuthor
        End Get
        Set(ByVal value As String)
            If c_wrgAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrgAuthor")
                End If
                c_wrgAuthor = value
            End If
        End Set
    End Property
    Public Property Created() As Date
        Get
            Return c_wrgCreated
        End Get
        Set(ByVal value As Date)
            If c_wrgCreated <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrgCreated")
                End If
                c_wrgCreated = value
            End If
        End Set
    End Property

    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        c_wrgID = reader("wrgID")
        c_wrgGUID = CType(reader("wrgGUID"), Guid)
        c_wrgReglament = reader("wrgReglament")
        ' A NULL parent is read as 0, the same value an unsaved group starts with.
        If Not IsDBNull(reader("wrgParent")) Then
            c_wrgParent = reader("wrgParent")
        Else
            c_wrgParent = 0
        End If
        c_wrgName = reader("wrgName")
        c_wrgAuthor = reader("wrgAuthor")
        c_wrgCreated = reader("wrgCreated")
        ' Clearing the flag last means the assignments above never count as edits.
        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub
    Public Sub New(ByVal id As Integer, Optional ByVal connection As System.Data.SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
        Else
            Dim reader As soldaro.services.SessionReader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkReglamentGroups] WHERE wrgID = {0}", id), False, connection)
            ' If no row matches, the fields keep their defaults and IsNew stays False.
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub

    Public Sub Reload()
        ' An unsaved object has no row to read, so it keeps its in-memory values.
        If IsNew Then Return
        Dim reader As soldaro.services.SessionReader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkReglamentGroups] WHERE wrgID = {0}", c_wrgID), False, Nothing)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub

    Public Function Save(Optional ByVal connection As System.Data.SqlClient.SqlConnection = Nothing) As Boolean
        ' The SQL is built before the flags change, because SaveSQL picks INSERT or UPDATE from
        ' c_IsNew.
        Dim sSQL As String = SaveSQL()
        If c_IsNew Then
            ' The INSERT text ends with SELECT @@IDENTITY, so the scalar returned is the new row's
            ' ID.
            c_wrgID = PublicData.Session.ExecuteScalar(sSQL, False, connection)
            ' Success is judged only by the session's LastException; on failure the flags stay as
            ' they were and no event is raised.
            If PublicData.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            PublicData.Session.Execute(sSQL, False, connection)
            If PublicData.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function
    Public Function SaveSQL() As String
        Dim collection As New classSQLCollection()
        Dim sSQL As String
        With collection
            ' Only these four columns are written; ID, Author and Created are not part of the
            ' INSERT or UPDATE.
            .Add("wrgGUID", c_wrgGUID, False)
            .Add("wrgReglament", c_wrgReglament, False)
            .Add("wrgParent", c_wrgParent, False)
            .Add("wrgName", c_wrgName, False)
        End With
        sSQL = ""
        If c_IsNew Then
            sSQL = String.Format("INSERT INTO [WorkReglamentGroups]{0} SELECT @@IDENTITY", collection.InsertData())
        Else
            ' The update targets the row by the ID held since loading or since the last insert.
            sSQL = String.Format("UPDATE [WorkReglamentGroups]{0} WHERE wrgID = {1}", collection.UpdateData(), c_wrgID)
        End If
        Return sSQL
    End Function

    Public Function Edit() As Boolean
        Dim dlg As New frmWorkReglamentGroup
        ' Returns whatever the edit dialog reports for this object.
        Return dlg.Edit(Me)
    End Function
End Class
