''' <summary>
''' Represents one row of the MaterialIO table and tracks two flags: whether the row is new and
''' whether any field has changed since it was loaded or saved. A row comes in through a
''' SessionReader passed in directly, or is fetched by integer ID or by GUID through
''' Program.Session, and every one of these paths fills the fields through LoadInfo. Each property
''' setter raises the changed flag only when the value really differs. Save asks SaveSQL for an
''' INSERT or an UPDATE, depending on the new flag, runs it, and judges success by
''' Program.Session.LastException.
''' </summary>
Public Class MaterialIO
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' Set True only by the constructors when given 0 or an empty GUID, and cleared by a successful
    ''' Save. It decides whether SaveSQL builds an INSERT or an UPDATE.
    ''' </summary>
    Private c_IsNew As Boolean = false 

    Private c_mtioID As Integer
    Private c_mtioGUID As System.Guid
    Private c_mtioLink As System.Guid
    Private c_mtioMaterial As Integer
    Private c_mtioDevision As Integer
    Private c_mtioCount As Double
    Private c_mtioPrice As Double
    Private c_mtioDescription As String

   
    Public ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    Public ReadOnly Property Changed As Boolean
        Get
            Return c_Changed
        End Get
    End Property

    Public ReadOnly Property ID As Integer
        Get
            Return c_mtioID
        End Get
    End Property

    Public Property GUID As System.Guid
        Get
            Return c_mtioGUID 
        End Get
        Set(ByVal value as System.Guid)
            ' Every setter checks first, so assigning the current value again leaves Changed as it
            ' was and a clean object does not look edited.
            If c_mtioGUID = value Then Exit Property
            c_mtioGUID = value
            c_Changed = True
        End Set
    End Property
    Public Property Link As System.Guid
        Get
            Return c_mtioLink 
        End Get
        Set(ByVal value as System.Guid)
            If c_mtioLink = value Then Exit Property
            c_mtioLink = value
            c_Changed = True
        End Set
    End Property
    Public Property Material As Integer
        Get
            Return c_mtioMaterial 
        End Get
        Set(ByVal value as Integer)
            If c_mtioMaterial = value Then Exit Property
            c_mtioMaterial = value
            c_Changed = True
        End Set
    End Property
    Public Property Devision As Integer
        Get
            Return c_mtioDevision 
        End Get
        Set(ByVal value as Integer)
            If c_mtioDevision = value Then Exit Property
            c_mtioDevision = value
            c_Changed = True
        End Set
    End Property
    Public Property Count As Double
        Get
            Return c_mtioCount 
        End Get
        Set(ByVal value as Double)
            If c_mtioCount = value Then Exit Property
            c_mtioCount = value
            c_Changed = True
        End Set
    End Property
    Public Property Price As Double
        Get
            Return c_mtioPrice 
        End Get
        Set(ByVal value as Double)
            If c_mtioPrice = value Then Exit Property
            c_mtioPrice = value
            c_Changed = True
        End Set
    End Property
    Public Property Description As String
        Get
            Return c_mtioDescription 
        End Get
        Set(ByVal value as String)
            ' VB string equality treats Nothing and "" as equal, so moving between them does not
            ' mark the object changed.
            If c_mtioDescription = value Then Exit Property
            c_mtioDescription = value
            c_Changed = True
        End Set
    End Property

    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        c_mtioID = reader("mtioID")
        c_mtioGUID = reader("mtioGUID") 
        ' A NULL link cannot be stored in a Guid, so it becomes Nothing, which is Guid.Empty.
        If Not IsDBNull(reader("mtioLink")) Then
            c_mtioLink = reader("mtioLink") 
        Else
            c_mtioLink = Nothing 
        End If
        c_mtioMaterial = reader("mtioMaterial")
        c_mtioDevision = reader("mtioDevision")
        c_mtioCount = reader("mtioCount")
        c_mtioPrice = reader("mtioPrice")
        c_mtioDescription = reader("mtioDescription")
        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Integer, Optional ByVal connection As System.Data.SqlClient.SqlConnection = Nothing)
        ' An ID of 0 skips the query and keeps default field values. For a nonzero ID with no
        ' matching row, the fields also keep their defaults, but IsNew stays False.
        If id = 0 Then
            c_IsNew = True
        Else
            Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [MaterialIO] WHERE mtioID = " & id, False, connection)
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub 

    Public Sub Reload()
        If IsNew Then Exit Sub
        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [MaterialIO] WHERE mtioID = " & c_mtioID, False, Nothing)
        ' LoadInfo never resets c_Changed, so after a Reload that discards edits, Changed can
        ' still report True.
        If reader.Read Then LoadInfo(reader) 
        reader.Close()
    End Sub

    Public Sub New(ByVal id As System.Guid, Optional ByVal connection As System.Data.SqlClient.SqlConnection = Nothing)
        ' Comparing a Guid to Nothing tests it against Guid.Empty.
        If id = Nothing Then 
            c_IsNew = True
        Else
            Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [MaterialIO] WHERE mtioGUID = '" & id.ToString & "'",False,connection)
            If reader.Read Then LoadInfo(reader) 
            reader.Close()
        End If
    End Sub  

    Public Function Save(Optional ByVal connection As System.Data.SqlClient.SqlConnection = Nothing) As Boolean
        ' The SQL is built from the current c_IsNew, so its INSERT or UPDATE form always matches
        ' the branch taken below.
        Dim SaveSQL As String = Me.SaveSQL
        If c_IsNew Then
            ' The INSERT ends with SELECT @@IDENTITY, so the scalar is the row's generated mtioID.
            ' Later updates are keyed on that value.
            c_mtioID = Program.Session.ExecuteScalar(SaveSQL, False, connection)
            ' Success is read from the session's LastException, not from the returned value.
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(SaveSQL, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False 
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Public Function SaveSQL() As String
        Dim data As New soldaro.services.SQL.classSQLCollection
        With data
            ' Every column except mtioID is listed, so an UPDATE also rewrites the GUID and the
            ' link.
            .Add("mtioGUID", c_mtioGUID, False)
            .Add("mtioLink", c_mtioLink, False)
            .Add("mtioMaterial", c_mtioMaterial, False)
            .Add("mtioDevision", c_mtioDevision, False)
            .Add("mtioCount", c_mtioCount, False)
            .Add("mtioPrice", c_mtioPrice, False)
            .Add("mtioDescription", c_mtioDescription, False)
        End With

        Dim SQL As String = ""
        If c_IsNew Then
            ' For example, a new record with ID 0 gives "INSERT INTO [MaterialIO]…" followed by
            ' the identity select, and a loaded record with ID 12 gives "UPDATE [MaterialIO]…
            ' WHERE mtioID = 12".
            SQL = "INSERT INTO [MaterialIO]" & data.InsertData() & " SELECT @@IDENTITY"
        Else
            SQL = "UPDATE [MaterialIO]" & data.UpdateData() & " WHERE mtioID = " & c_mtioID
        End If

        Return SQL 
    End Function

End Class
