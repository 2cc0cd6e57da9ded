''' <summary>
''' One row of table DevisionManagersRoles: an ID, a GUID, a title and a description. A record is
''' filled from an open reader, fetched by dmrID or dmrGUID, or created empty when the ID is 0 or
''' the GUID is empty. Save runs the statement SaveSQL builds. New records are inserted and take
''' their ID from the identity; existing ones are updated by dmrID. Edit hands the record to
''' frmRole.
''' </summary>
Public Class DevisionManagersRoles

#Region "Description"

    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False
    Private c_dmrID As Int32
    Private c_dmrGUID As Guid = Guid.NewGuid()
    Private c_dmrTitle As String = ""
    Private c_dmrDescription As String = ""

    Public Overrides Function ToString() As String
        Return (Title)
    End Function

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
            Return c_dmrID
        End Get
    End Property

    Public Property GUID As Guid
        Get
            Return c_dmrGUID
        End Get
        Set(ByVal Value As Guid)
            If (c_dmrGUID = Value) Then Return
            c_dmrGUID = Value
        End Set
    End Property

    Public Property Title As String
        Get
            Return c_dmrTitle
        End Get
        Set(ByVal Value As String)
            If (c_dmrTitle = Value) Then Return
            c_dmrTitle = Value
        End Set
    End Property

    Public Property Description As String
        Get
            Return c_dmrDescription
        End Get
        Set(ByVal Value As String)
            If (c_dmrDescription = Value) Then Return
            c_dmrDescription = Value
        End Set
    End Property

#End Region

#Region "Initialize"

    ''' <summary>
    ''' Copies the reader's current row into the fields. It does not touch c_IsNew, so a record
    ''' built from a reader counts as existing.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_dmrID = reader.Item("dmrID")
        c_dmrGUID = reader.Item("dmrGUID")
        c_dmrTitle = reader.Item("dmrTitle")
        c_dmrDescription = reader.Item("dmrDescription")

        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' When no row has this dmrID, the record keeps its defaults (ID 0, a fresh GUID, an empty
    ''' title) and IsNew stays False.
    ''' </summary>
    Public Sub New(ByVal id As Int32, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If (id = 0) Then
            c_IsNew = True
        Else
            Dim src As SessionReader = Session.ExecuteReader("SELECT * FROM [DevisionManagersRoles] WHERE dmrID = " & id, , connection)

            If (src.Read) Then LoadInfo(src)
            src.Close()
        End If
    End Sub

    Public Sub Reload()
        ' A new record has no stored row to read again.
        If (Me.IsNew()) Then Return
        Dim src As SessionReader = Session.ExecuteReader("SELECT * FROM [DevisionManagersRoles] WHERE dmrID = " & c_dmrID)

        If (src.Read) Then LoadInfo(src)
        src.Close()
    End Sub

    Public Sub New(ByVal id As Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        ' For a Guid, Nothing compares equal to Guid.Empty, so an empty GUID gives a new record.
        If (id = Nothing) Then
            c_IsNew = True
        Else
            Dim src As SessionReader = Session.ExecuteReader("SELECT * FROM [DevisionManagersRoles] WHERE dmrGUID = '" & id.ToString() & "'", , connection)

            If (src.Read) Then LoadInfo(src)
            src.Close()
        End If
    End Sub

#End Region

#Region "Save"

    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim _sql As String = SaveSQL()

        If (c_IsNew = True) Then
            ' The insert statement ends in SELECT @@IDENTITY, so the scalar it returns is the new
            ' dmrID. Success is judged by Session.LastException, not by the returned value.
            c_dmrID = Session.ExecuteScalar(_sql, , connection)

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
    ''' Both statements write the same three columns, and dmrID is not among them. An insert gets
    ''' the ID from the identity, and an update uses it only in the WHERE clause.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim _param As New soldaro.services.SQL.classSQLCollection()

        With _param
            .Add("dmrGUID", c_dmrGUID)
            .Add("dmrTitle", c_dmrTitle)
            .Add("dmrDescription", c_dmrDescription)
        End With

        Dim _sql As String = ""

        If (c_IsNew) Then
            _sql = "INSERT INTO [DevisionManagersRoles]" & _param.InsertData() & " SELECT @@IDENTITY"
        Else
            _sql = "UPDATE [DevisionManagersRoles]" & _param.UpdateData() & " WHERE dmrID = " & c_dmrID
        End If

        Return _sql

    End Function

    ''' <summary>
    ''' Returns frmRole.Edit's answer for this record.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim F As New frmRole
        Return F.Edit(Me)
    End Function

#End Region

End Class
