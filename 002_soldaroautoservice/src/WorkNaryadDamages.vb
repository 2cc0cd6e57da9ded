''' <summary>
''' Represents one row of the WorkNaryadDamages table: a record tied to a naryad ID, with X/Y
''' coordinates, a size, a GUID and creation details. It is built either from an already positioned
''' reader, by querying one row by ID, or as a new unsaved record when the ID is 0. Property setters
''' record changes and raise IsChanged only after loading has finished. Save takes its statement
''' from SaveSQL, which builds an INSERT or an UPDATE depending on IsNew, and on success clears the
''' changed flag and raises ObjectCreated or ObjectSaved.
''' </summary>
Public Class WorkNaryadDamages

    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)

    ''' <summary>
    ''' Set to True at the start of each constructor and cleared at the end of LoadInfo, so that
    ''' filling fields from the database does not count as a user change.
    ''' </summary>
    Private c_Loading As Boolean
    Private c_Changed As Boolean
    ''' <summary>
    ''' True only for a record created with ID 0 and not yet inserted; Save uses it to choose
    ''' between INSERT and UPDATE.
    ''' </summary>
    Private c_IsNew As Boolean

    ' вид повреждения кузова
    '
    'wdmID int Unchecked
    'wdmGUID uniqueidentifier Unchecked
    'wdmNaryad int Unchecked
    'wdmX int Unchecked
    'wdmY int Unchecked
    'wdmCreated datetime Unchecked
    'wdmAuthor nvarchar(50) Unchecked
    'wdmSize int Checked

    Private c_wdmID As Integer
    Private c_wdmGUID As Guid
    Private c_wdmNaryad As Integer
    Private c_wdmX As Integer
    Private c_wdmY As Integer
    Private c_wdmCreated As Date
    Private c_wdmAuthor As String
    Private c_wdmSize As Integer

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
            Return c_wdmID
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return c_wdmGUID
        End Get
        Set(ByVal value As Guid)
            ' Each setter does nothing when the value is unchanged. Otherwise it stores the value
            ' and, unless loading is in progress, sets Changed and raises IsChanged with the
            ' column name.
            If c_wdmGUID <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wdmGUID")
                End If
                c_wdmGUID = value
            End If
        End Set
    End Property

    Public Property Naryad() As Integer
        Get
            Return c_wdmNaryad
        End Get
        Set(ByVal value As Integer)
            If Not c_wdmNaryad = value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wdmNaryad")
                End If
                c_wdmNaryad = value
            End If
        End Set
    End Property

    Public Property X() As Integer
        Get
            Return c_wdmX
        End Get
        Set(ByVal value As Integer)
            If Not c_wdmX = value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wdmX")
                End If
                c_wdmX = value
            End If
        End Set
    End Property

    Public Property Y() As Integer
        Get
            Return c_wdmY
        End Get
        Set(ByVal value As Integer)
            If Not c_wdmY = value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wdmY")
                End If
                c_wdmY = value
            End If
        End Set
    End Property

    Public Property Size() As Integer
        Get
            Return c_wdmSize
        End Get
        Set(ByVal value As Integer)
            If Not c_wdmSize = value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wdmSize")
                End If
                c_wdmSize = value
            End If
        End Set
    End Property

    Public Property Created() As DateTime
        Get
            Return c_wdmCreated
        End Get
        Set(ByVal value As DateTime)
            If c_wdmCreated <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wdmCreated")
                End If
                c_wdmCreated = value
            End If
        End Set
    End Property

    Public Property Author() As String
        Get
            Return c_wdmAuthor
        End Get
        Set(ByVal value As String)
            ' VB string comparison treats Nothing and "" as equal, so switching between them is
            ' not recorded as a change.
            If c_wdmAuthor <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wdmAuthor")
                End If
                c_wdmAuthor = value
            End If
        End Set
    End Property

    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        ' The column names read here must match the table's. Reading the row overwrites the
        ' default GUID and size set by the constructors.
        Me.c_wdmID = reader("wdmID")
        Me.c_wdmGUID = reader("wdmGUID")
        Me.c_wdmNaryad = reader("wdmNaryad")
        Me.c_wdmX = reader("wdmX")
        Me.c_wdmY = reader("wdmY")
        Me.c_wdmCreated = reader("wdmCreated")
        Me.c_wdmAuthor = reader("wdmAuthor")
        Me.c_wdmSize = reader("wdmSize")
        ' From here on, setter calls are tracked as changes.
        Me.c_Loading = False
    End Sub

    ''' <summary>
    ''' The caller must already have advanced the reader to a row. This constructor does not call
    ''' Read or Close on it.
    ''' </summary>
    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        ' A fresh GUID and a size of 1 are defaults; they are replaced when a row is loaded and
        ' are the values inserted for a new record.
        Me.c_wdmGUID = Guid.NewGuid()
        c_wdmSize = 1
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Integer, Optional ByVal connection As System.Data.SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        Me.c_wdmGUID = Guid.NewGuid()
        c_wdmSize = 1
        ' ID 0 means a new record, so the database is not queried.
        If id = 0 Then
            c_IsNew = True
        Else
            Dim reader As soldaro.services.SessionReader
            reader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkNaryadDamages] WHERE wdmID = {0}", id), False, connection)
            ' If no row has that ID, the fields keep their defaults and IsNew stays False.
            If reader.Read() Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub

    Public Sub Reload()
        ' A new record has no row to read back yet.
        If IsNew Then Exit Sub
        Dim reader As soldaro.services.SessionReader
        reader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkNaryadDamages] WHERE wdmID = {0}", c_wdmID), False, Nothing)
        If reader.Read() Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    Public Function Save(Optional ByVal connection As System.Data.SqlClient.SqlConnection = Nothing) As Boolean
        Dim sSQL As String
        ' The SQL is built before branching, and SaveSQL checks the same c_IsNew flag, so the
        ' statement always matches the branch taken.
        sSQL = SaveSQL()
        If c_IsNew Then
            ' The INSERT statement ends with SELECT @@IDENTITY, so the scalar result becomes the
            ' new record's ID.
            c_wdmID = PublicData.Session.ExecuteScalar(sSQL, False, connection)
            ' Success is judged by the session's LastException, not by the returned value.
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
        Dim sql As New soldaro.services.SQL.classSQLCollection
        With sql
            ' Only these five columns are written. ID, Created and Author are never sent by Save.
            .Add("wdmGUID", c_wdmGUID, False)
            .Add("wdmNaryad", c_wdmNaryad, False)
            .Add("wdmX", c_wdmX, False)
            .Add("wdmY", c_wdmY, False)
            .Add("wdmSize", c_wdmSize, False)
        End With

        Dim sSQL As String
        sSQL = ""
        If c_IsNew Then
            sSQL = String.Format("INSERT INTO [WorkNaryadDamages]{0} SELECT @@IDENTITY", sql.InsertData())
        Else
            ' The UPDATE is keyed by the current ID; for example, ID 15 gives a statement ending
            ' in "WHERE wdmID = 15".
            sSQL = String.Format("UPDATE [WorkNaryadDamages]{0} WHERE wdmID = {1}", sql.UpdateData(), c_wdmID)
        End If
        Return sSQL
    End Function

End Class
