' Keeps one row of the DirectOrder table as an editable object with change tracking, along with
' its DirectOrderEntry items. A new order gets defaults from the current Devision and login. An
' existing one is loaded through LoadInfo, either by an id query or from a reader the caller
' supplies. Property setters mark the object Changed and raise IsChanged only once loading is
' over, and Save runs the INSERT or UPDATE that SaveSQL builds, clearing the flag on success.
' Extra values live in an XML document under a data root and are accessed through GetEx and SetEx.
' Items go through AddItem, which first saves a new order so that each entry can carry a real
' order id.
Imports soldaro.services
Imports System.Security.Cryptography
Imports publicdata
Imports soldaro.shop

Public Class DirectOrder
    ''' <summary>
    ''' While True, setters still store new values but neither set c_Changed nor raise IsChanged;
    ''' both constructors start with it True.
    ''' </summary>
    Private c_Loading As Boolean
    Private c_Changed As Boolean
    Private c_IsNew As Boolean
    Private c_dioID As Integer
    Private c_dioGUID As Guid
    Private c_dioCreateDate As Date
    Private c_dioRunned As Date
    Private c_dioDevision As Integer
    Private c_dioAuthor As String
    Private c_dioContract As Integer
    Private c_dioContactID As Integer
    Private c_dioContacts As String
    Private c_dioPhone As String
    Private c_dioNotify As Integer
    Private c_dioDescription As String
    Private c_dioEx As Xml.XmlDocument
    Private c_dioClosed As Date
    Private c_dioCRC As String
    Private c_dioCanPay As Boolean
    Private c_dioNotPayed As Boolean

    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(sender As Object)
    Public Event ObjectSaved(sender As Object)
    ''' <summary>
    ''' Created in each constructor and used only by the CRC property.
    ''' </summary>
    Private md5 As MD5CryptoServiceProvider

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
            Return c_dioID
        End Get
    End Property
    ''' <summary>
    ''' Every setter below follows this pattern. Setting an equal value does nothing. Otherwise
    ''' IsChanged is raised before the field is assigned, so a handler reading the property inside
    ''' the event still sees the old value.
    ''' </summary>
    Public Property GUID As Guid
        Get
            Return c_dioGUID
        End Get
        Set(ByVal Value As Guid)
            If c_dioGUID <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dioGUID")
                End If
                c_dioGUID = Value
            End If
        End Set
    End Property

    Public Property CreateDate As Date
        Get
            Return c_dioCreateDate
        End Get
        Set(ByVal Value As Date)
            If c_dioCreateDate <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dioCreateDate")
                End If
                c_dioCreateDate = Value
            End If
        End Set
    End Property

    Public Property Runned As Date
        Get
            Return c_dioRunned
        End Get
        Set(ByVal Value As Date)
            If c_dioRunned <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dioRunned")
                End If
                c_dioRunned = Value
            End If
        End Set
    End Property

    Public Property Devision As Integer
        Get
            Return c_dioDevision
        End Get
        Set(ByVal Value As Integer)
            If c_dioDevision <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dioDevision")
                End If
                c_dioDevision = Value
            End If
        End Set
    End Property

    Public Property Author As String
        Get
            Return c_dioAuthor
        End Get
        Set(ByVal Value As String)
            ' VB string comparison treats Nothing and "" as equal, so setting "" on a Nothing
            ' field (or the reverse) counts as no change.
            If c_dioAuthor <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dioAuthor")
                End If
                c_dioAuthor = Value
            End If
        End Set
    End Property

    Public Property Contract As Integer
        Get
            Return c_dioContract
        End Get
        Set(ByVal Value As Integer)
            If c_dioContract <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dioContract")
                End If
                c_dioContract = Value
            End If
        End Set
    End Property

    Public Property Contacts As String
        Get
            Return c_dioContacts
        End Get
        Set(ByVal Value As String)
            If c_dioContacts <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dioContacts")
                End If
                c_dioContacts = Value
            End If
        End Set
    End Property

    Public Property Phone As String
        Get
            Return c_dioPhone
        End Get
        Set(ByVal Value As String)
            If c_dioPhone <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dioPhone")
                End If
                c_dioPhone = Value
            End If
        End Set
    End Property

    Public Property Notify As Integer
        Get
            Return c_dioNotify
        End Get
        Set(ByVal Value As Integer)
            If c_dioNotify <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dioNotify")
                End If
                c_dioNotify = Value
            End If
        End Set
    End Property

    Public Property Description As String
        Get
            Return c_dioDescription
        End Get
        Set(ByVal Value As String)
            If c_dioDescription <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dioDescription")
                End If
                c_dioDescription = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Documents are compared by InnerXml, so assigning a different document with identical XML
    ''' keeps the current object and raises nothing.
    ''' </summary>
    Public Property Ex As Xml.XmlDocument
        Get
            Return c_dioEx
        End Get
        Set(ByVal Value As Xml.XmlDocument)
            If c_dioEx.InnerXml <> Value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dioEx")
                End If
                c_dioEx = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Relies on the document having a root element named data, which new orders get as "&lt;data
    ''' /&gt;" and loaded orders need in their stored dioEx XML. A missing child is created first,
    ''' so repeated calls overwrite the same element instead of adding duplicates. This method
    ''' writes the field directly, so it neither sets Changed nor raises IsChanged.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_dioEx("data")(name) Is Nothing Then c_dioEx("data").AppendChild(c_dioEx.CreateElement(name))
        c_dioEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns def only when the element is absent. An element that exists but is empty returns "",
    ''' not def.
    ''' </summary>
    Public Function GetEx(name As String, Optional ByVal def As String = "") As Object
        If c_dioEx("data")(name) Is Nothing Then Return def Else Return c_dioEx("data")(name).InnerText
    End Function

    Public Property Closed As Date
        Get
            Return c_dioClosed
        End Get
        Set(ByVal Value As Date)
            If c_dioClosed <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dioClosed")
                End If
                c_dioClosed = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Derived from the id each time rather than stored. Id 0 (an unsaved order) gives "".
    ''' Otherwise the hex text of the id is hashed with GetHashCode, that hash is rendered in hex,
    ''' and its bytes are MD5-hashed. Each of the 16 bytes becomes two hex digits (10 becomes "0A"
    ''' through PadLeft), and only the first 5 of the 32 characters are returned.
    ''' </summary>
    Public ReadOnly Property CRC As String
        Get
            If c_dioID = 0 Then Return ""
            Dim buf As String = Hex(Hex(c_dioID).GetHashCode())
            Dim bHash() As Byte = md5.ComputeHash(System.Text.Encoding.Default.GetBytes(buf))
            Dim result As String = ""
            For Each b As Byte In bHash
                result &= Hex(b).PadLeft(2, "0"c)
            Next
            Return Mid(result, 1, 5)
        End Get
    End Property

    Public Property CanPay As Boolean
        Get
            Return c_dioCanPay
        End Get
        Set(ByVal Value As Boolean)
            If c_dioCanPay <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dioCanPay")
                End If
                c_dioCanPay = Value
            End If
        End Set
    End Property
    Public Property NotPayed As Boolean
        Get
            Return c_dioNotPayed
        End Get
        Set(ByVal Value As Boolean)
            If c_dioNotPayed <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dioNotPayed")
                End If
                c_dioNotPayed = Value
            End If
        End Set
    End Property
    Public Property ContactID As Integer
        Get
            Return c_dioContactID
        End Get
        Set(ByVal Value As Integer)
            If c_dioContactID <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dioContactID")
                End If
                c_dioContactID = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Expects the reader to be positioned on a row already. Fields are written directly, bypassing
    ''' the setters, so loading raises no events. Only dioRunned, dioContactID and dioClosed are
    ''' checked for DBNull; when one is null, the field keeps its constructor default, or its
    ''' previous value during Reload.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_dioID = reader("dioID")
        c_dioGUID = reader("dioGUID")
        c_dioCreateDate = reader("dioCreateDate")

        If Not IsDBNull(reader("dioRunned")) Then c_dioRunned = reader("dioRunned")
        If Not IsDBNull(reader("dioContactID")) Then c_dioContactID = reader("dioContactID")

        c_dioDevision = reader("dioDevision")
        c_dioAuthor = reader("dioAuthor")
        c_dioContract = reader("dioContract")
        c_dioContacts = reader("dioContacts")
        c_dioPhone = reader("dioPhone")
        c_dioNotify = reader("dioNotify")
        c_dioDescription = reader("dioDescription")
        c_dioEx = New Xml.XmlDocument() : c_dioEx.LoadXml(reader("dioEx"))

        If Not IsDBNull(reader("dioClosed")) Then c_dioClosed = reader("dioClosed")

        c_dioCRC = reader("dioCRC")
        c_dioCanPay = reader("dioCanPay")
        c_dioNotPayed = reader("dioNotPayed")

        ' Loading is cleared here, and for a new order (id 0) in the constructor. An object whose
        ' row is not found keeps c_Loading True, so its setters neither set Changed nor raise IsChanged.
        c_Loading = False
    End Sub

    ''' <summary>
    ''' For a reader the caller has already advanced with Read, so that many orders can be built
    ''' from one result set. dioEx is set only by LoadInfo here.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_dioGUID = System.Guid.NewGuid
        c_dioCreateDate = Now
        c_dioRunned = Nothing
        c_dioDevision = soldaro.shop.DevisionServices.CurrentDevision.ID
        c_dioAuthor = Session.CurrentLogin.Login
        c_dioContract = DevisionServices.CurrentDevision.SaleContract
        c_dioContactID = 0
        c_dioContacts = ""
        c_dioPhone = ""
        c_dioNotify = 0
        c_dioDescription = ""
        c_dioClosed = Nothing
        c_dioCRC = ""
        c_dioCanPay = False
        c_dioNotPayed = False
        ' The items collection is created before any loading, so Items is never Nothing after
        ' construction.
        md5 = New MD5CryptoServiceProvider()
        c_items = New Collection()
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' With id 0, nothing is read and the object becomes a new order with an empty data document.
    ''' Any other id queries that row on the given connection (Nothing passes no connection).
    ''' </summary>
    Public Sub New(Optional ByVal id As Integer = 0, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_dioGUID = System.Guid.NewGuid
        c_dioCreateDate = Now
        c_dioRunned = Nothing
        c_dioDevision = soldaro.shop.DevisionServices.CurrentDevision.ID
        c_dioAuthor = Session.CurrentLogin.Login
        c_dioContract = DevisionServices.CurrentDevision.SaleContract
        c_dioContactID = 0
        c_dioContacts = ""
        c_dioPhone = ""
        c_dioNotify = 0
        c_dioDescription = ""
        c_dioClosed = Nothing
        c_dioCRC = ""
        c_dioCanPay = False
        c_dioNotPayed = False
        md5 = New MD5CryptoServiceProvider()
        c_items = New Collection()

        If id = 0 Then
            c_IsNew = True
            c_dioEx = New Xml.XmlDocument() : c_dioEx.LoadXml("<data />")
            c_Loading = False
        Else
            Dim reader As SessionReader
            reader = Session.ExecuteReader("SELECT * FROM [DirectOrder] WHERE dioID = " & id, False, connection)
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Re-reads the row but leaves c_Changed as it was, even though unsaved edits are overwritten.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Exit Sub
        Dim reader As SessionReader
        reader = Session.ExecuteReader("SELECT * FROM [DirectOrder] WHERE dioID = " & c_dioID, False, Nothing)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub

    ''' <summary>
    ''' Success is judged only by Session.LastException being Nothing after the call, not by the
    ''' returned value.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim query As String
        ' SaveSQL runs before the insert while the id is still 0, so a new row stores "" as
        ' dioCRC. The real CRC is written only by a later save through UPDATE.
        query = SaveSQL()
        If c_IsNew Then
            ' The INSERT ends with SELECT @@IDENTITY, so the scalar result is the new row's id.
            c_dioID = Session.ExecuteScalar(query, False, connection)
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(query, False, connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Public Function SaveSQL() As String
        Dim fields As New SQL.classSQLCollection()
        With fields
            .Add("dioGUID", c_dioGUID, False)
            .Add("dioCreateDate", c_dioCreateDate, False)
            .Add("dioRunned", c_dioRunned, False)
            .Add("dioDevision", c_dioDevision, False)
            .Add("dioAuthor", c_dioAuthor, False)
            ' With a positive ContactID, dioContacts and dioPhone are left out of the statement.
            ' An UPDATE then leaves their stored values untouched, and an INSERT omits them.
            ' Otherwise Nothing is passed for dioContactID, and the free-text contact and phone
            ' are written instead.
            If c_dioContactID > 0 Then
                .Add("dioContactID", c_dioContactID, False)
            Else
                .Add("dioContactID", Nothing, False)
                .Add("dioContacts", c_dioContacts, False)
                .Add("dioPhone", c_dioPhone, False)
            End If
            .Add("dioContract", c_dioContract, False)
            .Add("dioNotify", c_dioNotify, False)
            .Add("dioDescription", c_dioDescription, False)
            .Add("dioEx", c_dioEx.InnerXml, False)
            .Add("dioClosed", c_dioClosed, False)
            .Add("dioCRC", CRC, False)
            .Add("dioCanPay", c_dioCanPay, False)
            .Add("dioNotPayed", c_dioNotPayed, False)
        End With

        Dim query As String : query = ""
        If c_IsNew Then
            query = "INSERT INTO [DirectOrder]" & fields.InsertData() & " SELECT @@IDENTITY"
        Else
            query = "UPDATE [DirectOrder]" & fields.UpdateData() & " WHERE dioID = " & c_dioID
        End If
        Return query
    End Function

    ''' <summary>
    ''' Keyed by each entry's ID, so adding an entry whose ID is already present fails.
    ''' </summary>
    Private c_items As Collection
    Public ReadOnly Property Items() As Collection
        Get
            Return c_items
        End Get
    End Property
    ''' <summary>
    ''' Looks up by the collection key, which is the entry ID as text.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As String) As DirectOrderEntry
        Get
            Return c_items(index)
        End Get
    End Property

    ''' <summary>
    ''' Saving a new order first gives it an ID to put into the entry's Order. If the entry's own
    ''' save then fails, the method returns False, but the order stays saved.
    ''' </summary>
    Public Function AddItem(ByVal i As DirectOrderEntry) As Boolean
        If IsNew Then
            If Not Save(Nothing) Then Return False
        End If
        i.Order = ID
        If i.Save(Nothing) Then
            c_items.Add(i, i.ID)
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns False only when no reader is obtained. The collection is cleared after that check,
    ''' so a failed query keeps the previous items. Otherwise the result is True, and entries are
    ''' rebuilt from rows whose dieOrder matches this order's id.
    ''' </summary>
    Public Function FillItems() As Object
        Dim reader As SessionReader
        reader = Session.ExecuteReader("select * from [dbo].[DirectOrderEntry] where [dieOrder] = " & c_dioID, False, Nothing)
        If reader Is Nothing Then Return False
        c_items.Clear()
        While reader.Read()
            Dim item As New DirectOrderEntry(reader)
            c_items.Add(item, item.ID)
        End While
        reader.Close()
        Return True
    End Function
End Class
