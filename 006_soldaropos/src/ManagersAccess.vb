''' <summary>
''' Holds one ManagersAccess row with a manager, role, shop and division as integers, an optional
''' end date, a comment and an XML settings document, and it tracks edits to them. Setters compare
''' the new value with the stored one and, outside loading, set Changed and raise IsChanged with the
''' column name. LoadInfo fills the fields directly and ends loading. Save runs SQL from SaveSQL,
''' which chooses by IsNew between an INSERT with an identity select and an UPDATE, and on success
''' it clears Changed and raises ObjectCreated or ObjectSaved.
''' </summary>
Public Class ManagersAccess
    ''' <summary>
    ''' While True, setters store values without setting Changed or raising IsChanged. Both
    ''' constructors set it, and LoadInfo or the new-record branch of the id constructor clears it.
    ''' </summary>
    Private c_Loading As Boolean
    ''' <summary>
    ''' Set by any setter that really changes a value outside loading, and cleared only by a
    ''' successful Save.
    ''' </summary>
    Private c_Changed As Boolean
    Private c_IsNew As Boolean

    Private c_macID As Integer
    Private c_macGUID As Guid
    Private c_macCreated As Date
    Private c_macAuthor As String
    Private c_macShop As Integer
    Private c_macDevision As Integer
    Private c_macRole As Integer
    Private c_macManager As Integer
    Private c_macTill As Date
    Private c_macComment As String
    Private c_macEx As Xml.XmlDocument

#Region "Events"
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)
#End Region

#Region "Properties"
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
    '''<summary>
    '''Код доступа
    '''</summary>
    Public ReadOnly Property ID() As Integer
        Get
            Return c_macID
        End Get
    End Property
    '''<summary>
    '''GUID - доступа (защита от дубликатов между базами)
    '''</summary>
    Public Property GUID() As Guid
        Get
            Return c_macGUID
        End Get
        Set(ByVal value As Guid)
            ' Assigning the current value returns here, so no event fires and Changed is
            ' untouched. The event is raised before the field is assigned, so a handler that reads
            ' the property still sees the old value; every setter below follows this order.
            If c_macGUID = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "macGUID")
            End If
            c_macGUID = value
        End Set
    End Property

    '''<summary>
    '''Дата создания
    '''</summary>
    Public Property Created() As Date
        Get
            Return c_macCreated
        End Get
        Set(ByVal value As Date)
            If c_macCreated = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "macCreated")
            End If
            c_macCreated = value
        End Set
    End Property

    '''<summary>
    '''Учетная запись сотрудника, создавшего код доступа
    '''</summary>
    Public Property Author() As String
        Get
            Return c_macAuthor
        End Get
        Set(ByVal value As String)
            If c_macAuthor = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "macAuthor")
            End If
            c_macAuthor = value
        End Set
    End Property

    '''<summary>
    '''Магазин
    '''</summary>
    Public Property Shop() As Integer
        Get
            Return c_macShop
        End Get
        Set(ByVal value As Integer)
            If c_macShop = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "macShop")
            End If
            c_macShop = value
        End Set
    End Property

    '''<summary>
    '''Отдел
    '''</summary>
    Public Property Devision() As Integer
        Get
            Return c_macDevision
        End Get
        Set(ByVal value As Integer)
            If c_macDevision = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "macDevision")
            End If
            c_macDevision = value
        End Set
    End Property

    '''<summary>
    '''Роль
    '''</summary>
    Public Property Role() As Integer
        Get
            Return c_macRole
        End Get
        Set(ByVal value As Integer)
            If c_macRole = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "macRole")
            End If
            c_macRole = value
        End Set
    End Property

    '''<summary>
    '''Менеджер
    '''</summary>
    Public Property Manager() As Integer
        Get
            Return c_macManager
        End Get
        Set(ByVal value As Integer)
            If c_macManager = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "macManager")
            End If
            c_macManager = value
        End Set
    End Property

    '''<summary>
    '''Дата отмены кода доступа / дата истечения
    '''</summary>
    Public Property Till() As Date
        Get
            Return c_macTill
        End Get
        Set(ByVal value As Date)
            If c_macTill = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "macTill")
            End If
            c_macTill = value
        End Set
    End Property

    '''<summary>
    '''Комментарий
    '''</summary>
    Public Property Comment() As String
        Get
            Return c_macComment
        End Get
        Set(ByVal value As String)
            If c_macComment = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "macComment")
            End If
            c_macComment = value
        End Set
    End Property

    '''<summary>
    '''Дополнительные настройки
    '''</summary>
    Public Property Ex() As Xml.XmlDocument
        Get
            Return c_macEx
        End Get
        Set(ByVal value As Xml.XmlDocument)
            ' Equality is judged by the serialized InnerXml, so a different XmlDocument with
            ' identical markup counts as unchanged and is not stored.
            If c_macEx.InnerXml = value.InnerXml Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "macEx")
            End If
            c_macEx = value
        End Set
    End Property
    ''' <summary>
    ''' Edits the document in place under its root data element and creates the child if it is
    ''' missing. Because it bypasses the Ex setter, it neither sets Changed nor raises IsChanged.
    ''' For example, on &lt;data /&gt; the call SetEx("x", "1") gives
    ''' &lt;data&gt;&lt;x&gt;1&lt;/x&gt;&lt;/data&gt;.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)

        If c_macEx.Item("data").Item(name) Is Nothing Then
            c_macEx.Item("data").AppendChild(c_macEx.CreateElement(name))

        End If
        c_macEx.Item("data").Item(name).InnerText = value
    End Sub
    ''' <summary>
    ''' Returns the child's InnerText when the child exists and def otherwise; after the SetEx
    ''' example, GetEx("x") gives "1" and GetEx("y", "0") gives "0".
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional def As String = "") As Object
        If c_macEx.Item("data").Item(name) Is Nothing Then Return def
        Return c_macEx.Item("data").Item(name).InnerText
    End Function
#End Region

#Region "Methods"

    ''' <summary>
    ''' Shop and Devision map DBNull to 0 and Till maps it to Nothing, the same sentinels SaveSQL
    ''' turns back into Nothing. Ex is rebuilt from the stored markup. Clearing c_Loading last means
    ''' later setter calls count as edits.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        c_macID = CInt(reader.Item("macID"))
        c_macGUID = reader.Item("macGUID")
        c_macCreated = CDate(reader.Item("macCreated"))
        c_macAuthor = CStr(reader.Item("macAuthor"))
        c_macManager = CInt(reader.Item("macManager"))
        If IsDBNull(reader.Item("macShop")) Then
            c_macShop = 0
        Else
            c_macShop = CInt(reader.Item("macShop"))
        End If
        If IsDBNull(reader.Item("macDevision")) Then
            c_macDevision = 0
        Else
            c_macDevision = CInt(reader.Item("macDevision"))
        End If
        c_macRole = CInt(reader.Item("macRole"))
        If IsDBNull(reader.Item("macTill")) Then
            c_macTill = Nothing
        Else
            c_macTill = CDate(reader.Item("macTill"))
        End If
        c_macComment = CStr(reader.Item("macComment"))
        c_macEx = New Xml.XmlDocument()
        c_macEx.LoadXml(CStr(reader.Item("macEx")))
        c_Loading = False
    End Sub

    ''' <summary>
    ''' The reader must already be on a row, because LoadInfo reads it without calling Read.
    ''' </summary>
    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_macGUID = System.Guid.NewGuid()
        ' These defaults describe a record made now by the current login; LoadInfo replaces both
        ' with stored values.
        c_macCreated = Now()
        c_macAuthor = Program.Session.CurrentLogin.Login
        c_macShop = 0
        c_macDevision = 0
        c_macRole = 0
        c_macManager = 0
        c_macTill = Nothing
        c_macComment = ""
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_macGUID = System.Guid.NewGuid()
        c_macCreated = Now()
        c_macAuthor = Program.Session.CurrentLogin.Login
        c_macShop = 0
        c_macDevision = 0
        c_macRole = 0
        c_macManager = 0
        c_macTill = Nothing
        c_macComment = ""
        ' A new record gets an empty <data /> root, so SetEx and GetEx work before the first save.
        If id = 0 Then
            c_IsNew = True
            c_macEx = New Xml.XmlDocument()
            c_macEx.LoadXml("<data />")
            c_Loading = False
        Else
            ' The optional connection is passed through to the session, and the reader is closed
            ' after at most one row is loaded.
            Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [ManagersAccess] WHERE macID = " & id, False, connection)
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub

    Public Sub Reload()
        If IsNew Then Return
        ' LoadInfo assigns fields directly, so reloading raises no IsChanged and leaves Changed as
        ' it was.
        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [ManagersAccess] WHERE macID = " & c_macID, False, Nothing)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub

    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim Sql As String = SaveSQL()
        If c_IsNew Then
            ' SaveSQL already ends an INSERT with SELECT @@IDENTITY, so the scalar is the new
            ' macID. Success is judged only by Session.LastException; on failure nothing is
            ' cleared and no event is raised.
            c_macID = Program.Session.ExecuteScalar(Sql, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(Sql, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Public Function SaveSQL() As String
        Dim sc As New soldaro.services.SQL.classSQLCollection
        With sc
            ' macID is omitted because the database assigns it, and macCreated and macAuthor are
            ' not in this column list either.
            .Add("macGUID", c_macGUID, False)

            .Add("macManager", c_macManager, False)
            ' A Shop or Devision of 0 and a Till of Nothing are passed as Nothing, matching
            ' LoadInfo's DBNull mapping.
            If c_macShop = 0 Then .Add("macShop", Nothing, False) Else .Add("macShop", c_macShop, False)
            If c_macDevision = 0 Then .Add("macDevision", Nothing, False) Else .Add("macDevision", c_macDevision, False)
            .Add("macRole", c_macRole, False)
            If c_macTill = Nothing Then .Add("macTill", Nothing, False) Else .Add("macTill", c_macTill, False)
            .Add("macComment", c_macComment, False)
            .Add("macEx", c_macEx.InnerXml, False)
        End With
        Dim Sql As String = ""
        If c_IsNew Then
            ' Here the identity select is part of the INSERT text, so Save uses it unchanged.
            Sql = "INSERT INTO [ManagersAccess]" & sc.InsertData() & " SELECT @@IDENTITY"
        Else
            Sql = "UPDATE [ManagersAccess]" & sc.UpdateData() & " WHERE macID = " & c_macID
        End If
        Return Sql
    End Function

    ''' <summary>
    ''' Hands this object to frmManagersAccess and returns its result.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim F As New frmManagersAccess
        Return F.Edit(Me)
    End Function


#End Region

End Class
