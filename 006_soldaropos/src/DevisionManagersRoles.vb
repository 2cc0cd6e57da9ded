''' <summary>
''' Holds one row of the DevisionManagersRoles table (ID, GUID, title and description) and reads or
''' writes it through Program.Session. The constructors set defaults and then either mark a new
''' unsaved role (given 0 or a Guid equal to Nothing) or look the row up by ID or GUID, letting
''' LoadInfo overwrite the defaults. Save runs the statement from SaveSQL, and both use the same
''' IsNew flag to choose INSERT or UPDATE. Only a successful insert turns IsNew off.
''' </summary>
Public Class DevisionManagersRoles

#Region "Variables"
    ''' <summary>
    ''' True only while the role has no database row; it makes Reload do nothing and SaveSQL emit an
    ''' INSERT.
    ''' </summary>
    Private c_IsNew As Boolean

    Private c_dmrID As Integer
    Private c_dmrGUID As Guid
    Private c_dmrTitle As String
    Private c_dmrDescription As String


#End Region

#Region "Properties"
    Public ReadOnly Property IsNew() As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    '''<summary>
    '''Код роли
    '''</summary>
    Public ReadOnly Property ID() As Integer
        Get
            Return c_dmrID
        End Get
    End Property

    '''<summary>
    '''GUID - код роли сотрудника (защита от дубликатов между базами)
    '''</summary>
    Public Property GUID() As Guid
        Get
            Return c_dmrGUID
        End Get
        Set(ByVal value As Guid)
            c_dmrGUID = value
        End Set
    End Property

    '''<summary>
    '''Название роли
    '''</summary>
    Public Property Title() As String
        Get
            Return c_dmrTitle
        End Get
        Set(ByVal value As String)
            c_dmrTitle = value
        End Set
    End Property

    '''<summary>
    '''Описание
    '''</summary>
    Public Property Description() As String
        Get
            Return c_dmrDescription
        End Get
        Set(ByVal value As String)
            c_dmrDescription = value
        End Set
    End Property

#End Region

#Region "Methods"


    ''' <summary>
    ''' Reads the row the reader is already on without calling Read, so every caller must have
    ''' positioned it first.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        c_dmrID = CInt(reader.Item("dmrID"))
        c_dmrGUID = reader.Item("dmrGUID")
        c_dmrTitle = CStr(reader.Item("dmrTitle"))
        c_dmrDescription = CStr(reader.Item("dmrDescription"))
    End Sub

    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        c_IsNew = False
        c_dmrGUID = System.Guid.NewGuid()
        c_dmrTitle = ""
        c_dmrDescription = ""


        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Integer)
        c_IsNew = False
        c_dmrGUID = System.Guid.NewGuid()
        c_dmrTitle = ""
        c_dmrDescription = ""

        If id = 0 Then
            c_IsNew = True
        Else
            ' The callback skips loading when e.IsOk is False and loads only the first row read;
            ' if no row matches, the defaults remain and IsNew stays False.
            Program.Session.ExecuteReader("SELECT * FROM [DevisionManagersRoles] WHERE dmrID = " & id, Sub(e)
                                                                                                           If Not e.IsOk Then Return
                                                                                                           If e.Reader.Read Then LoadInfo(e.Reader)
                                                                                                       End Sub, 60)
        End If
    End Sub

    Public Sub Reload()
        If IsNew Then Return
        ' Nothing is reset first, so if the row is not found the fields keep their current values.
        Program.Session.ExecuteReader("SELECT * FROM [DevisionManagersRoles] WHERE dmrID = " & c_dmrID, Sub(e)
                                                                                                           If Not e.IsOk Then Return
                                                                                                           If e.Reader.Read Then LoadInfo(e.Reader)
                                                                                                       End Sub, 60)
    End Sub

    Public Sub New(ByVal id As Guid)
        c_IsNew = False
        c_dmrGUID = System.Guid.NewGuid()
        c_dmrTitle = ""
        c_dmrDescription = ""

        ' A Guid equal to Nothing is its default value, so this branch mirrors the id = 0 case.
        If id = Nothing Then
            c_IsNew = True
        Else
            Program.Session.ExecuteReader("SELECT * FROM [DevisionManagersRoles] WHERE dmrGUID = '" & id.ToString & "'", Sub(e)
                                                                                                                             If Not e.IsOk Then Return
                                                                                                                             If e.Reader.Read Then LoadInfo(e.Reader)
                                                                                                                         End Sub, 60)
        End If
    End Sub

    Public Function Save() As Boolean
        Dim Sql As String = SaveSQL()
        If c_IsNew Then
            ' The identity selected after the INSERT becomes the ID. Failure is seen only through
            ' Session.LastException, and then IsNew stays True, so a retry inserts again.
            c_dmrID = Program.Session.ExecuteScalar(Sql & " SELECT @@IDENTITY", False, Nothing)
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(Sql, False, Nothing)
            If Program.Session.LastException Is Nothing Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' The column list has no dmrID, so the ID is never written and an UPDATE finds its row by
    ''' dmrID. For a new role the text lacks the identity select that Save appends.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sc As New soldaro.services.SQL.classSQLCollection
        With sc
            .Add("dmrGUID", c_dmrGUID, False)
            .Add("dmrTitle", c_dmrTitle, False)
            .Add("dmrDescription", c_dmrDescription, False)
        End With
        Dim Sql As String = ""
        If c_IsNew Then
            Sql = "INSERT INTO [DevisionManagersRoles]" & sc.InsertData()
        Else
            Sql = "UPDATE [DevisionManagersRoles]" & sc.UpdateData() & " WHERE dmrID = " & c_dmrID
        End If
        Return Sql
    End Function

    ''' <summary>
    ''' Delegates editing to frmRole and returns its result for this object.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim F As New frmRole
        Return F.Edit(Me)
    End Function
#End Region

End Class
