''' <summary>
''' Holds one row of the GoodsDamaged table in memory. A record is new when it is built with id 0 or
''' an empty Guid, and then it starts with an empty "&lt;data /&gt;" extras document. Otherwise it
''' is read by gdmID or gdmGUID through Program.Session, and every load path copies the row in
''' through LoadInfo. Save asks SaveSQL for an INSERT or UPDATE statement and runs it. After an
''' insert, Save keeps the returned identity and clears IsNew, so later saves become updates. Extra
''' named string values live as child elements of the "data" root in Ex and are read and written
''' through GetEx and SetEx.
''' </summary>
Public Class GoodsDamaged

    ''' <summary>
    ''' Starts True and becomes False once LoadInfo has copied a row in, so a record built as new
    ''' keeps it True.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' Set only by the id 0 and empty Guid constructors and cleared by a successful insert in Save.
    ''' SaveSQL uses it to choose between INSERT and UPDATE, and Reload skips its work while it is
    ''' True.
    ''' </summary>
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

    Private c_gdmID As Integer
    ''' <summary>
    ''' A fresh Guid is generated for every instance, and LoadInfo replaces it with the stored value
    ''' when a row is loaded.
    ''' </summary>
    Private c_gdmGUID As Guid = Guid.NewGuid
    ''' <summary>
    ''' Starts as New Guid, the same value that LoadInfo assigns when the gdmLink column is NULL.
    ''' </summary>
    Private c_gdmLink As New Guid
    ''' <summary>
    ''' New records take the division that is current at construction time.
    ''' </summary>
    Private c_gdmDevision As Integer = DevisionServices.CurrentDevision.ID
    Private c_gdmCode As Integer = 0
    Private c_gdmType As Integer = 0
    Private c_gdmArt As String = ""
    Private c_gdmName As String = ""
    Private c_gdmLowPrice As Double = 0
    Private c_gdmSalePrice As Double = 0
    Private c_gdmDescription As String = ""
    ''' <summary>
    ''' Assigned only by the new-record constructors and by LoadInfo, and it is expected to have a
    ''' "data" root element.
    ''' </summary>
    Private c_gdmEx As System.Xml.XmlDocument


    Public ReadOnly Property ID() As Integer
        Get
            Return c_gdmID
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return c_gdmGUID
        End Get
        Set(ByVal Value As Guid)
            If c_gdmGUID <> Value Then
                c_gdmGUID = Value
            End If
        End Set
    End Property

    Public Property Link() As Guid
        Get
            Return c_gdmLink
        End Get
        Set(ByVal Value As Guid)
            If c_gdmLink <> Value Then
                c_gdmLink = Value
            End If
        End Set
    End Property

    Public Property Devision() As Integer
        Get
            Return c_gdmDevision
        End Get
        Set(ByVal Value As Integer)
            If c_gdmDevision <> Value Then
                c_gdmDevision = Value
            End If
        End Set
    End Property

    Public Property Code As Integer
        Get
            Return c_gdmCode
        End Get
        Set(ByVal value As Integer)
            If c_gdmCode <> value Then
                c_gdmCode = value
            End If
        End Set
    End Property

    Public Property Type As Integer
        Get
            Return c_gdmType
        End Get
        Set(value As Integer)
            If c_gdmType <> value Then
                c_gdmType = value
            End If
        End Set
    End Property

    Public Property Art() As String
        Get
            Return c_gdmArt
        End Get
        Set(ByVal Value As String)
            If c_gdmArt <> Value Then
                c_gdmArt = Value
            End If
        End Set
    End Property

    Public Property Name() As String
        Get
            Return c_gdmName
        End Get
        Set(ByVal Value As String)
            If c_gdmName <> Value Then
                c_gdmName = Value
            End If
        End Set
    End Property

    Public Property LowPrice() As Double
        Get
            Return c_gdmLowPrice
        End Get
        Set(ByVal Value As Double)
            If c_gdmLowPrice <> Value Then
                c_gdmLowPrice = Value
            End If
        End Set
    End Property

    Public Property SalePrice() As Double
        Get
            Return c_gdmSalePrice
        End Get
        Set(ByVal Value As Double)
            If c_gdmSalePrice <> Value Then
                c_gdmSalePrice = Value
            End If
        End Set
    End Property

    Public Property Description() As String
        Get
            Return c_gdmDescription
        End Get
        Set(ByVal Value As String)
            If c_gdmDescription <> Value Then
                c_gdmDescription = Value
            End If
        End Set
    End Property

    Public Property Ex() As System.Xml.XmlDocument
        Get
            Return c_gdmEx
        End Get
        Set(ByVal Value As System.Xml.XmlDocument)
            ' Documents are compared by their markup, so assigning a document with identical
            ' InnerXml keeps the existing instance.
            If c_gdmEx.InnerXml <> Value.InnerXml Then
                c_gdmEx = Value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Creates the child element under "data" if it does not exist yet, then overwrites its text.
    ''' For example, SetEx("color", "red") on "&lt;data /&gt;" gives
    ''' "&lt;data&gt;&lt;color&gt;red&lt;/color&gt;&lt;/data&gt;", and calling it again with "blue"
    ''' reuses that same element.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        If c_gdmEx("data")(name) Is Nothing Then
            c_gdmEx("data").AppendChild(c_gdmEx.CreateElement(name))
        End If
        c_gdmEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns def when no child element with that name exists under "data", and otherwise returns
    ''' the element's InnerText. For example, GetEx("size", "0") on
    ''' "&lt;data&gt;&lt;color&gt;red&lt;/color&gt;&lt;/data&gt;" returns "0".
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "") As Object
        If c_gdmEx("data")(name) Is Nothing Then
            Return def
        End If
        Return c_gdmEx("data")(name).InnerText
    End Function


    ''' <summary>
    ''' Copies every column from the current row of the reader. gdmLink is the only column that is
    ''' checked for DBNull. gdmEx is parsed with LoadXml, so that column must hold well-formed XML.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        c_gdmID = reader.Item("gdmID")
        c_gdmGUID = reader.Item("gdmGUID")
        If Not IsDBNull(reader.Item("gdmLink")) Then
            c_gdmLink = reader.Item("gdmLink")
        Else
            c_gdmLink = New Guid
        End If
        c_gdmDevision = reader.Item("gdmDevision")
        c_gdmCode = reader.Item("gdmCode")
        c_gdmType = reader.Item("gdmType")
        c_gdmArt = reader.Item("gdmArt")
        c_gdmName = reader.Item("gdmName")
        c_gdmLowPrice = reader.Item("gdmLowPrice")
        c_gdmSalePrice = reader.Item("gdmSalePrice")
        c_gdmDescription = reader.Item("gdmDescription")
        c_gdmEx = New System.Xml.XmlDocument
        c_gdmEx.LoadXml(reader.Item("gdmEx"))
        c_Loading = False
    End Sub

    ''' <summary>
    ''' The caller must already have moved the reader onto a row. IsNew stays False here.
    ''' </summary>
    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub


    ''' <summary>
    ''' When no row matches the id, nothing is loaded and IsNew stays False. The reader is closed
    ''' before the constructor returns, whatever the outcome.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            c_gdmEx = New System.Xml.XmlDocument
            c_gdmEx.LoadXml("<data />")
        Else
            Dim reader As soldaro.services.SessionReader
            reader = Program.Session.ExecuteReader("SELECT * FROM [GoodsDamaged] WHERE gdmID = " & id, False, connection)
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
            reader = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Reads the row again by the current ID without passing a connection, and LoadInfo overwrites
    ''' every field, including unsaved edits.
    ''' </summary>
    Public Sub Reload()
        If Me.IsNew Then Exit Sub
        Dim reader As soldaro.services.SessionReader
        reader = Program.Session.ExecuteReader("SELECT * FROM [GoodsDamaged] WHERE gdmID = " & c_gdmID, False, Nothing)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
        reader = Nothing
    End Sub

    Public Sub New(ByVal id As Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        ' For a Guid, Nothing means its default value, so passing New Guid starts a new record.
        If id = Nothing Then
            c_IsNew = True
            c_gdmEx = New System.Xml.XmlDocument
            c_gdmEx.LoadXml("<data />")
        Else
            Dim reader As soldaro.services.SessionReader
            reader = Program.Session.ExecuteReader("SELECT * FROM [GoodsDamaged] WHERE gdmGUID = '" & id.ToString & "'", False, connection)
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
            reader = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Success is judged only by Program.Session.LastException being Nothing after the statement
    ''' runs, and on success Changed is reset.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()

        If c_IsNew Then
            ' The scalar returned by the trailing SELECT @@IDENTITY becomes the ID. It is stored
            ' before the exception check, so a failed insert still overwrites c_gdmID.
            c_gdmID = Program.Session.ExecuteScalar(sql, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If
        End If

        Program.Session.Execute(sql, False, connection)
        If Program.Session.LastException Is Nothing Then
            c_Changed = False
            Return True
        End If
        Return False
    End Function


    ''' <summary>
    ''' Collects eleven column and value pairs. gdmID is left out because it comes from the identity
    ''' on insert and is used as the key on update. Ex is stored as its InnerXml string.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sql As New soldaro.services.SQL.classSQLCollection
        With sql
            .Add("gdmGUID", c_gdmGUID, False)
            .Add("gdmLink", c_gdmLink, False)
            .Add("gdmDevision", c_gdmDevision, False)
            .Add("gdmCode", c_gdmCode, False)
            .Add("gdmType", c_gdmType, False)
            .Add("gdmArt", c_gdmArt, False)
            .Add("gdmName", c_gdmName, False)
            .Add("gdmLowPrice", c_gdmLowPrice, False)
            .Add("gdmSalePrice", c_gdmSalePrice, False)
            .Add("gdmDescription", c_gdmDescription, False)
            .Add("gdmEx", c_gdmEx.InnerXml, False)
        End With

        Dim strSQL As String = ""
        If c_IsNew Then
            ' Appending SELECT @@IDENTITY to the same batch is what lets Save read the new key
            ' with ExecuteScalar.
            strSQL = "INSERT INTO [GoodsDamaged]" & sql.InsertData() & " SELECT @@IDENTITY"
        Else
            strSQL = "UPDATE [GoodsDamaged]" & sql.UpdateData() & " WHERE gdmID = " & c_gdmID
        End If
        Return strSQL
    End Function

    ''' <summary>
    ''' Opens frmGoodDamaged on this same instance and returns whatever the form's Edit reports.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim _form As New frmGoodDamaged
        Return _form.Edit(Me)
    End Function

End Class
