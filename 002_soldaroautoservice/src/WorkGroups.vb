''' <summary>
''' Represents one row of the WorkGroups table, holding its ID, GUID, title, author and active flag
''' in private fields. An instance is built from an open reader, fetched by integer ID or GUID
''' through the shared session, or created blank when the key is zero or an empty GUID, which sets
''' the new-record flag. Save gets its statement from SaveSQL: INSERT while the flag is set and
''' UPDATE by ID otherwise. After a successful insert it stores the identity the database returns
''' and clears the flag, so later saves update that row.
''' </summary>
Public Class WorkGroups
    ''' <summary>
    ''' Set only by the constructors for a zero or empty key, and cleared by Save after an insert
    ''' succeeds; it chooses INSERT or UPDATE and decides whether Reload queries at all.
    ''' </summary>
    Private c_IsNew As Boolean = False

    'Данные
    Private c_wrgID As Integer
    ''' <summary>
    ''' Each instance starts with a fresh GUID, so a new record has one without further steps;
    ''' LoadInfo overwrites it for stored rows.
    ''' </summary>
    Private c_wrgGUID As System.Guid = System.Guid.NewGuid
    Private c_wrgTitle As String = ""
    ''' <summary>
    ''' Read from the session's current login when the object is constructed, so PublicData.Session
    ''' must already have a login at that point.
    ''' </summary>
    Private c_wrgAuthor As String = PublicData.Session.CurrentLogin.Login
    Private c_wrgActive As Boolean = True

    Public ReadOnly Property IsNew() As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    Public ReadOnly Property ID() As Integer
        Get
            Return c_wrgID
        End Get
    End Property

    Public Property GUID() As System.Guid
        Get
            Return c_wrgGUID
        End Get
        Set(value As System.Guid)
            c_wrgGUID = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return c_wrgTitle
        End Get
        Set(value As String)
            c_wrgTitle = value
        End Set
    End Property

    Public Property Author() As String
        Get
            Return c_wrgAuthor
        End Get
        Set(value As String)
            c_wrgAuthor = value
        End Set
    End Property

    Public Property Active() As Boolean
        Get
            Return c_wrgActive
        End Get
        Set(value As Boolean)
            c_wrgActive = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the five columns by name from the current row; the reader must already be positioned
    ''' on a row, which the callers ensure by calling Read first.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        c_wrgID = reader("wrgID")
        c_wrgGUID = reader("wrgGUID")
        c_wrgTitle = reader("wrgTitle")
        c_wrgAuthor = reader("wrgAuthor")
        c_wrgActive = reader("wrgActive")
    End Sub

    ''' <summary>
    ''' The new-record flag stays False here, so a later Save updates the row this reader was on.
    ''' </summary>
    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Integer)
        ' Zero means a record not yet in the table: no query runs and the fields keep their
        ' defaults.
        If id = 0 Then
            c_IsNew = True
        Else
            ' The callback loads only when the query succeeded and returned a row; if none
            ' matches, all fields, ID included, keep their defaults while IsNew stays False.
            PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkGroups] WHERE wrgID = {0}",
                                                           id), Sub(e As soldaro.services.Session.ReaderArgs)
                                                                    If e.IsOk Then
                                                                        If e.Reader.Read Then
                                                                            LoadInfo(e.Reader)
                                                                        End If
                                                                    End If
                                                                End Sub, 60)
        End If
    End Sub

    Public Sub Reload()
        ' A new record has no row yet, so nothing is re-read; otherwise the row is fetched again
        ' by the stored ID and LoadInfo overwrites every field.
        If Not (Me.IsNew) Then
            PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkGroups] WHERE wrgID = {0}",
                                                           c_wrgID), Sub(e As soldaro.services.Session.ReaderArgs)
                                                                         If e.IsOk Then
                                                                             If e.Reader.Read Then
                                                                                 LoadInfo(e.Reader)
                                                                             End If
                                                                         End If
                                                                     End Sub, 60)
        End If
    End Sub

    Public Sub New(ByVal id As Guid)
        ' In VB, comparing a Guid with Nothing tests it against Guid.Empty, so that value marks a
        ' new record just as ID 0 does.
        If id = Nothing Then
            c_IsNew = True
        Else
            PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkGroups] WHERE wrgGUID = '{0}'",
                                                           id), Sub(e As soldaro.services.Session.ReaderArgs)
                                                                    If e.IsOk Then
                                                                        If e.Reader.Read Then
                                                                            LoadInfo(e.Reader)
                                                                        End If
                                                                    End If
                                                                End Sub, 60)
        End If
    End Sub

    Public Function Save() As Boolean
        Dim str As String = SaveSQL()

        If (c_IsNew) Then
            ' The INSERT and SELECT @@IDENTITY run as one batch, so the scalar returned is the
            ' identity from this insert, and it becomes the ID used by later UPDATEs.
            c_wrgID = PublicData.Session.ExecuteScalar(String.Format("{0} SELECT @@IDENTITY", str), False, Nothing)
            ' Success is judged only by whether the session recorded an exception; the flag is
            ' cleared only on success, so a failed insert is attempted again as an insert.
            If PublicData.Session.LastException Is Nothing Then
                c_IsNew = False
                Return True
            Else
                Return False
            End If
        Else
            PublicData.Session.Execute(str, False, Nothing)
            If PublicData.Session.LastException Is Nothing Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Writes the GUID, title and active flag, with the collection's InsertData or UpdateData text
    ''' placed after the table name; callers can get the statement without running it.
    ''' </summary>
    Public Function SaveSQL() As String

        Dim sqls As New soldaro.services.SQL.classSQLCollection
        With sqls
            .Add("wrgGUID", c_wrgGUID, False)
            .Add("wrgTitle", c_wrgTitle, False)
            .Add("wrgActive", c_wrgActive, False)
        End With

        Dim s As String = ""
        ' Uses the same flag Save checks, so for a new record this text is the INSERT to which
        ' Save appends the identity query.
        If c_IsNew Then
            s = String.Format("INSERT INTO [WorkGroups]{0}",
                                              sqls.InsertData)
        Else
            s = String.Format("UPDATE [WorkGroups]{0} WHERE wrgID = {1}",
                                              sqls.UpdateData,
                                              c_wrgID)
        End If

        Return s
    End Function

    ''' <summary>
    ''' Passes this instance to a new frmWorkGroup and returns whatever its Edit reports.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim f As New frmWorkGroup
        Return f.Edit(Me)
    End Function
End Class
