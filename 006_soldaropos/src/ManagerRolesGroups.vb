''' <summary>
''' Holds one row of the ManagerRolesGroups table in memory and writes it back through
''' Program.Session. An instance is filled from a reader already on a row, or by ID or GUID through
''' Session.ExecuteReader, whose callback hands the first row to LoadInfo; an ID of 0 or a default
''' GUID marks it new instead. Save runs the statement SaveSQL builds, which is an INSERT or an
''' UPDATE depending on IsNew. Save clears that flag once an insert succeeds, so later saves update
''' the same row.
''' </summary>
Public Class ManagerRolesGroups

#Region " Storage "

    ''' <summary>
    ''' True only for instances built from ID 0 or a default GUID, until a successful Save; SaveSQL
    ''' uses it to choose between INSERT and UPDATE.
    ''' </summary>
    Private c_IsNew     As Boolean    = False
    Private c_mrgID     As Integer
    ''' <summary>
    ''' Each instance starts with a fresh GUID, so a new record already has one before its first
    ''' save; LoadInfo overwrites it for stored rows.
    ''' </summary>
    Private c_mrgGUID   As Guid       = Guid.NewGuid
    Private c_mrgTitle  As String     = ""
    Private c_mrgActive As Boolean    = True
    Private c_mrgSystem As Boolean    = False

#End Region

#Region " Properties "

    Public ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    Public ReadOnly Property ID As Integer
        Get
            Return c_mrgID
        End Get
    End Property

    Public Property GUID As Guid
        Get
            Return c_mrgGUID
        End Get
        Set(value As Guid)
            c_mrgGUID = value
        End Set
    End Property

    Public Property Title As String
        Get
            Return c_mrgTitle
        End Get
        Set(value As String)
            c_mrgTitle = value
        End Set
    End Property

    Public Property Active As Boolean
        Get
            Return c_mrgActive
        End Get
        Set(value As Boolean)
            c_mrgActive = value
        End Set
    End Property

    Public Property System As Boolean
        Get
            Return c_mrgSystem
        End Get
        Set(value As Boolean)
            c_mrgSystem = value
        End Set
    End Property

#End Region

#Region " Constructors "

    Private Sub LoadInfo(reader As soldaro.services.SessionReader)
        ' The column names must match the table; CType throws if a column holds DBNull or an
        ' incompatible value.
        c_mrgID = CType(reader("mrgID"), Integer)
        c_mrgGUID = CType(reader("mrgGUID"), Guid)
        c_mrgTitle = CType(reader("mrgTitle"), String)
        c_mrgActive = CType(reader("mrgActive"), Boolean)
        c_mrgSystem = CType(reader("mrgSystem"), Boolean)
    End Sub

    Public Sub New(reader As soldaro.services.SessionReader)
        Me.LoadInfo(reader)
    End Sub

    Public Sub New(id As Integer)

        ' Zero means no stored row, so nothing is queried and the defaults stay in place, ready
        ' for an insert.
        If id = 0
            c_IsNew = True
        Else
            Call Program.Session.ExecuteReader(
                 "SELECT * FROM [ManagerRolesGroups] WHERE mrgID = " & id,
                 Sub(e As soldaro.services.Session.ReaderArgs)
                     If e.IsOk
                         ' Only the first matching row is read; if none matches or the query
                         ' fails, the fields keep their defaults, including an ID of 0, and IsNew
                         ' stays False.
                         If e.Reader.Read()
                             Call Me.LoadInfo( e.Reader )
                         End If
                     End If
                 End Sub, 60)
        End If

    End Sub

    ''' <summary>
    ''' Re-reads the row by the current ID and overwrites any unsaved property changes; it does
    ''' nothing for a new instance.
    ''' </summary>
    Public Sub Reload()
        If Not Me.IsNew
            Call Program.Session.ExecuteReader(
                 "SELECT * FROM [ManagerRolesGroups] WHERE mrgID = " & c_mrgID,
                  Sub(e As soldaro.services.Session.ReaderArgs)
                      If e.IsOk
                          If e.Reader.Read()
                              Call Me.LoadInfo( e.Reader )
                          End If
                      End If
               End Sub, 60)
        End If
    End Sub

    Public Sub New(id As Guid)

        ' Nothing compared with a Guid tests for the type's default value, which marks a new
        ' record instead of a lookup.
        If id = Nothing
            c_IsNew = True
        Else
            Call Program.Session.ExecuteReader(
                 "SELECT * FROM [ManagerRolesGroups] WHERE mrgGUID = '" & id.ToString & "'",
                 Sub(e As soldaro.services.Session.ReaderArgs)
                     If e.IsOk
                         If e.Reader.Read()
                             Call Me.LoadInfo( e.Reader )
                         End If
                     End If
                 End Sub, 60)
        End If

    End Sub

#End Region

#Region " Public "

    Public Function Save() As Boolean
        Dim SQL As String = SaveSQL()

        If c_IsNew
            ' Appending SELECT @@IDENTITY lets one call run the INSERT and return the identity
            ' value it generated, which becomes this object's ID.
            c_mrgID = CType(Program.Session.ExecuteScalar( SQL & " SELECT @@IDENTITY"), Integer)

            ' Success is judged from Session.LastException, not from a returned value; on failure
            ' IsNew stays True, so a retry inserts again.
            If Program.Session.LastException Is Nothing
                c_IsNew = False
                Return True
            End If

            Return False
        Else
            Call Program.Session.Execute(SQL)

            If Program.Session.LastException Is Nothing
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' The statement is built from the four stored columns only; mrgID is left out of the data and
    ''' used only in the UPDATE's WHERE clause.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sqlc As New soldaro.services.SQL.classSQLCollection

        With sqlc
            .Add( "mrgGUID",   c_mrgGUID   )
            .Add( "mrgTitle",  c_mrgTitle  )
            .Add( "mrgActive", c_mrgActive )
            .Add( "mrgSystem", c_mrgSystem )
        End With
        Dim SQL As String = ""

        If c_IsNew
            SQL = "INSERT INTO [ManagerRolesGroups]" &  sqlc.InsertData
        Else
            SQL = "UPDATE [ManagerRolesGroups]" &  sqlc.UpdateData & " WHERE mrgID = " & c_mrgID
        End If

        Return SQL
    End Function

    Public Function Edit() As Boolean
        ' Opens a new frmRoleGroup on this instance and returns whatever its Edit reports.
        Return (New frmRoleGroup).Edit(Me)
    End Function

#End Region

End Class
