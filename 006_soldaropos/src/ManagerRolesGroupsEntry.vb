''' <summary>
''' Holds one row of the ManagerRolesGroupsEntry table, which links integer Group and Role values,
''' and persists it through Program.Session. Building it from an open reader, an ID or a GUID all
''' lead to LoadInfo, while ID 0 or a default GUID leaves an unsaved record with its defaults.
''' SaveSQL turns the GUID, Group and Role fields into an INSERT or an UPDATE depending on IsNew.
''' Save runs that statement, takes the new identity after an insert, and reports success by
''' checking Session.LastException.
''' </summary>
Public Class ManagerRolesGroupsEntry

#Region " Storage "

    ''' <summary>
    ''' Set only by the ID-0 or default-GUID constructors and cleared by a successful insert in
    ''' Save.
    ''' </summary>
    Private c_IsNew    As Boolean  = False
    Private c_mgeID    As Integer
    ''' <summary>
    ''' A GUID is generated up front so an entry created in code has one before its first save.
    ''' </summary>
    Private c_mgeGUID  As Guid     = Guid.NewGuid
    Private c_mgeGroup As Integer  = 0
    Private c_mgeRole  As Integer  = 0

#End Region

#Region " Properties "

    Public ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    Public ReadOnly Property ID As Integer
        Get
            Return c_mgeID
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return c_mgeGUID
        End Get
        Set(value As Guid)
            c_mgeGUID = value
        End Set
    End Property

    Public Property Group() As Integer
        Get
            Return c_mgeGroup
        End Get
        Set(value As Integer)
            c_mgeGroup = value
        End Set
    End Property

    Public Property Role() As Integer
        Get
            Return c_mgeRole
        End Get
        Set(value As Integer)
            c_mgeRole = value
        End Set
    End Property

#End Region

#Region " Constructors "

    Private Sub LoadInfo(reader As soldaro.services.SessionReader)
        ' CType throws if any of these columns is DBNull or cannot convert, so the reader must
        ' come from this table.
        c_mgeID    = CType(reader("mgeID"), Integer)
        c_mgeGUID  = CType(reader("mgeGUID"), Guid)
        c_mgeGroup = CType(reader("mgeGroup"), Integer)
        c_mgeRole  = CType(reader("mgeRole"), Integer)
    End Sub

    Public Sub New(reader As soldaro.services.SessionReader)
        Me.LoadInfo(reader)
    End Sub

    Public Sub New(id As Integer)

        ' No query for zero; the entry is treated as new and keeps Group and Role at 0 until they
        ' are set.
        If id = 0
            c_IsNew = True
        Else
            Call Program.Session.ExecuteReader(
                 "SELECT * FROM [ManagerRolesGroupsEntry] WHERE mgeID = " & id,
                 Sub(e As soldaro.services.Session.ReaderArgs)
                     If e.IsOk
                         ' A missing row leaves every field at its default and IsNew False, so the
                         ' object then looks like a stored entry with ID 0.
                         If e.Reader.Read()
                             Call Me.LoadInfo(e.Reader)
                         End If
                     End If
                 End Sub, 60)
        End If

    End Sub

    Public Sub Reload()
        ' Skipped for new entries, which have no stored row to re-read; otherwise unsaved Group or
        ' Role changes are replaced.
        If Not Me.IsNew
            Call Program.Session.ExecuteReader(
                 "SELECT * FROM [ManagerRolesGroupsEntry] WHERE mgeID = " & c_mgeID,
                 Sub(e As soldaro.services.Session.ReaderArgs)
                     If e.IsOk
                         If e.Reader.Read()
                             Call Me.LoadInfo(e.Reader)
                         End If
                     End If
                 End Sub, 60)
        End If
    End Sub

    Public Sub New(id As Guid)

        ' Comparing a Guid with Nothing tests for its default value, which here means a new entry.
        If id = Nothing
            c_IsNew = True
        Else
            Call Program.Session.ExecuteReader(
                 "SELECT * FROM [ManagerRolesGroupsEntry] WHERE mgeGUID = '" & id.ToString & "'",
                 Sub(e As soldaro.services.Session.ReaderArgs)
                     If e.IsOk
                         If e.Reader.Read()
                             Call Me.LoadInfo(e.Reader)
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
            ' The INSERT and SELECT @@IDENTITY run as one batch, so the scalar returned is the
            ' identity just generated and becomes mgeID.
            c_mgeID = CType(Program.Session.ExecuteScalar( SQL & " SELECT @@IDENTITY"), Integer)

            ' IsNew is cleared only when Session recorded no exception, so a failed insert can be
            ' retried as an insert.
            If Program.Session.LastException Is Nothing
                c_IsNew = False
                Return True
            End If

            Return False
        Else
            ' For an existing entry the UPDATE needs no result; success is read from LastException
            ' below.
            Call Program.Session.Execute(SQL)

            If Program.Session.LastException Is Nothing
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Only GUID, Group and Role go into the column list; mgeID is used only in the UPDATE's WHERE
    ''' clause.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sqlc As New soldaro.services.SQL.classSQLCollection

        With sqlc
            .Add( "mgeGUID",    c_mgeGUID   )
            .Add( "mgeGroup",   c_mgeGroup  )
            .Add( "mgeRole",    c_mgeRole   )
        End With

        Dim SQL As String = ""

        If c_IsNew
            SQL = "INSERT INTO [ManagerRolesGroupsEntry]" &  sqlc.InsertData
        Else
            SQL = "UPDATE [ManagerRolesGroupsEntry]" & sqlc.UpdateData & " WHERE mgeID = " & c_mgeID
        End If

        Return SQL
    End Function

#End Region

End Class
