' Holds one row of the [Materials] table in memory. It can load that row by integer ID, by GUID or
' from a reader, and Save writes it back. Each constructor that finds a row fills the fields
' through LoadInfo. An ID of 0 or an empty GUID instead yields a new, unsaved record with an empty
' <data /> extension document. Setters raise the Changed flag only when the value differs, and
' Save clears it after a successful write. SaveSQL builds an INSERT for new records or an UPDATE
' otherwise, and Save picks ExecuteScalar or Execute to match.
Imports System.Data.SqlClient
Imports System.Xml

Public Class Materials

    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' Set only by the ID 0 and empty-GUID constructors, and cleared by Save after a successful
    ''' insert; it decides both the SQL form and how Save runs it.
    ''' </summary>
    Private c_IsNew As Boolean = False

    Private c_mtrID As Integer
    ''' <summary>
    ''' Every instance gets a fresh GUID, so a new record has one before its first save; LoadInfo
    ''' overwrites it with the stored value.
    ''' </summary>
    Private c_mtrGUID As System.Guid = Guid.NewGuid
    Private c_mtrGoodLink As Integer = 0
    ''' <summary>
    ''' Nothing for a Guid is Guid.Empty, which LoadInfo and SaveSQL map from and to a database
    ''' NULL.
    ''' </summary>
    Private c_mtrVendorGood As System.Guid = Nothing
    Private c_mtrGroup As Integer = 0
    Private c_mtrArt As String = ""
    Private c_mtrTitle As String = ""
    Private c_mtrPrice As Double = 0.0#
    Private c_mtrSalePrice As Double = 0.0#
    ''' <summary>
    ''' Defaults to the current session login when the object is built; neither this nor
    ''' c_mtrCreated is among the columns SaveSQL writes.
    ''' </summary>
    Private c_mtrAuthor As String = Program.Session.CurrentLogin.Login
    Private c_mtrCreated As Date = Now
    ''' <summary>
    ''' XML document whose root element is "data". It is created by LoadInfo or by the new-record
    ''' constructors, and GetEx and SetEx read and write its child elements by name.
    ''' </summary>
    Private c_mtrEx As XmlDocument
    Private c_mtrDescription As String

#Region "propirties"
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
            Return c_mtrID
        End Get
    End Property

    Public Property GUID() As System.Guid
        Get
            Return c_mtrGUID
        End Get
        Set(ByVal value As System.Guid)
            If c_mtrGUID = value Then Exit Property
            c_mtrGUID = value
            c_Changed = True
        End Set
    End Property

    Public Property GoodLink() As Integer
        Get
            Return c_mtrGoodLink
        End Get
        Set(ByVal value As Integer)
            If c_mtrGoodLink = value Then Exit Property
            c_mtrGoodLink = value
            c_Changed = True
        End Set
    End Property

    Public Property VendorGood() As System.Guid
        Get
            Return c_mtrVendorGood
        End Get
        Set(ByVal value As System.Guid)
            If c_mtrVendorGood = value Then Exit Property
            c_mtrVendorGood = value
            c_Changed = True
        End Set
    End Property

    Public Property [Group]() As Integer
        Get
            Return c_mtrGroup
        End Get
        Set(ByVal value As Integer)
            If c_mtrGroup = value Then Exit Property
            c_mtrGroup = value
            c_Changed = True
        End Set
    End Property

    Public Property Art() As String
        Get
            Return c_mtrArt
        End Get
        Set(ByVal value As String)
            If c_mtrArt = value Then Exit Property
            c_mtrArt = value
            c_Changed = True
        End Set
    End Property

    Public Property Title() As String
        Get
            Return c_mtrTitle
        End Get
        Set(ByVal value As String)
            If c_mtrTitle = value Then Exit Property
            c_mtrTitle = value
            c_Changed = True
        End Set
    End Property

    Public Property Price() As Double
        Get
            Return c_mtrPrice
        End Get
        Set(ByVal value As Double)
            If c_mtrPrice = value Then Exit Property
            c_mtrPrice = value
            c_Changed = True
        End Set
    End Property

    Public Property SalePrice() As Double
        Get
            Return c_mtrSalePrice
        End Get
        Set(ByVal value As Double)
            If c_mtrSalePrice = value Then Exit Property
            c_mtrSalePrice = value
            c_Changed = True
        End Set
    End Property

    Public Property Author() As String
        Get
            Return c_mtrAuthor
        End Get
        Set(ByVal value As String)
            If c_mtrAuthor = value Then Exit Property
            c_mtrAuthor = value
            c_Changed = True
        End Set
    End Property

    Public Property Created() As Date
        Get
            Return c_mtrCreated
        End Get
        Set(ByVal value As Date)
            If c_mtrCreated = value Then Exit Property
            c_mtrCreated = value
            c_Changed = True
        End Set
    End Property

    Public Property Ex() As XmlDocument
        Get
            Return c_mtrEx
        End Get
        Set(ByVal value As XmlDocument)
            ' Compares serialized XML, so assigning a document with identical content keeps the
            ' old instance and leaves Changed unset.
            If c_mtrEx.InnerXml = value.InnerXml Then Exit Property
            c_mtrEx = value
            c_Changed = True
        End Set
    End Property
    ''' <summary>
    ''' Creates the named child under &lt;data&gt; if it is missing, then sets its text; for
    ''' example, SetEx("mode", "1") on "&lt;data /&gt;" gives
    ''' "&lt;data&gt;&lt;mode&gt;1&lt;/mode&gt;&lt;/data&gt;". It does not touch the Changed flag.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_mtrEx.Item("data").Item(name) Is Nothing Then c_mtrEx.Item("data").AppendChild(c_mtrEx.CreateElement(name))
        c_mtrEx.Item("data").Item(name).InnerText = value
    End Sub
    ''' <summary>
    ''' Declared without an As clause, so it returns Object. When the element is absent it returns
    ''' def, for example GetEx("mode", "0") on "&lt;data /&gt;" gives "0".
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "")
        If c_mtrEx.Item("data").Item(name) Is Nothing Then Return def
        Return c_mtrEx.Item("data").Item(name).InnerText
    End Function

    Public Property Description() As String
        Get
            Return c_mtrDescription
        End Get
        Set(ByVal value As String)
            If c_mtrDescription = value Then Exit Property
            c_mtrDescription = value
            c_Changed = True
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The reader must already be positioned on a row. mtrGoodLink, mtrVendorGood and mtrGroup turn
    ''' DBNull into 0 or an empty GUID; the other columns are assigned directly, and mtrEx must hold
    ''' well-formed XML for LoadXml.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        c_mtrID = CInt(reader("mtrID"))
        c_mtrGUID = reader("mtrGUID")
        If Not IsDBNull(reader("mtrGoodLink")) Then c_mtrGoodLink = reader("mtrGoodLink") Else c_mtrGoodLink = 0
        If Not IsDBNull(reader("mtrVendorGood")) Then c_mtrVendorGood = reader("mtrVendorGood") Else c_mtrVendorGood = Nothing
        If Not IsDBNull(reader("mtrGroup")) Then c_mtrGroup = reader("mtrGroup") Else c_mtrGroup = 0
        c_mtrArt = reader("mtrArt")
        c_mtrTitle = reader("mtrTitle")
        c_mtrPrice = reader("mtrPrice")
        c_mtrSalePrice = reader("mtrSalePrice")
        c_mtrAuthor = reader("mtrAuthor")
        c_mtrCreated = reader("mtrCreated")
        c_mtrEx = New XmlDocument
        c_mtrEx.LoadXml(reader("mtrEx"))
        c_mtrDescription = reader("mtrDescription")
        c_Loading = False
    End Sub

    ''' <summary>
    ''' The caller must have called Read first, as the other constructors do before they call
    ''' LoadInfo.
    ''' </summary>
    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' If no row matches a nonzero id, the fields keep their defaults, IsNew stays False and no Ex
    ''' document is created.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            c_mtrEx = New XmlDocument : c_mtrEx.LoadXml("<data />")
            Exit Sub
        End If
        ' The optional connection is passed through so the lookup can run on a connection the
        ' caller already holds.
        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [Materials] WHERE mtrID = " & id, , connection)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub
    ''' <summary>
    ''' Re-reads the row by the current ID on the session's default connection, replacing any
    ''' unsaved edits; a new record has no row to read, so it returns at once.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Exit Sub
        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [Materials] WHERE mtrID = " & c_mtrID, , Nothing)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub
    Public Sub New(ByVal id As System.Guid, Optional ByVal connection As SqlConnection = Nothing)
        ' Nothing here is Guid.Empty, the new-record marker.
        If id = Nothing Then
            c_IsNew = True
            c_mtrEx = New XmlDocument : c_mtrEx.LoadXml("<data />")
            Exit Sub
        End If
        ' The GUID is quoted in its default hyphenated text form.
        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [Materials] WHERE mtrGUID = '" & id.ToString & "'", , connection)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub
    Public Function Save(Optional connection As SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        If c_IsNew = True Then
            c_mtrID = Program.Session.ExecuteScalar(sql, , connection)
            If (Program.Session.LastException Is Nothing) Then c_IsNew = False : c_Changed = False : Return True Else Return False
        Else
            Program.Session.Execute(sql, , connection)
            If (Program.Session.LastException Is Nothing) Then c_Changed = False : Return True Else Return False
        End If
    End Function

    Public Function SaveSQL() As String
        Dim sc As New soldaro.services.SQL.classSQLCollection()
        With sc
            .Add("mtrGUID", c_mtrGUID)
            If (c_mtrGoodLink > 0) Then .Add("mtrGoodLink", c_mtrGoodLink) Else .Add("mtrGoodLink", Nothing)
            If c_mtrVendorGood = Nothing Then .Add("mtrVendorGood", Nothing) Else .Add("mtrVendorGood", c_mtrVendorGood)
            .Add("mtrGroup", c_mtrGroup)
            .Add("mtrArt", c_mtrArt)
            .Add("mtrTitle", c_mtrTitle)
            .Add("mtrPrice", c_mtrPrice)
            .Add("mtrSalePrice", c_mtrSalePrice)
            .Add("mtrEx", c_mtrEx.InnerXml)
            .Add("mtrDescription", c_mtrDescription)
        End With
        Dim result_sql As String = ""
        If c_IsNew Then
            result_sql = "INSERT INTO [Materials]" & sc.InsertData & " SELECT @@IDENTITY"
        Else
            result_sql = "UPDATE [Materials]" & sc.UpdateData & " WHERE mtrID = " & c_mtrID
        End If
        Return result_sql
    End Function

    ''' <summary>
    ''' Opens frmMaterial on this object and returns whatever its Edit reports.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim edit_form As New frmMaterial
        Return edit_form.Edit(Me)
    End Function

End Class
