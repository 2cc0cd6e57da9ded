' Represents one row of the ContractContacts table as an editable object. Each property setter
' compares the new value with the stored one and, once loading has finished, marks the object
' changed and raises IsChanged. An instance is filled from an open SessionReader, or by id through
' a SELECT on cctID; id 0 builds a new, unsaved contact whose Ex document holds only an empty data
' element. Save gets INSERT or UPDATE text from SaveSQL, runs it on Program.Session, and checks
' Session.LastException to decide whether to clear the changed flag and raise ObjectCreated or
' ObjectSaved. Extended fields are stored as child elements of the root data element of the Ex XML
' document.
Imports soldaro.services
Imports soldaro.services.SQL
Imports System.Xml

Public Class ContractContacts

    ''' <summary>
    ''' Setters stay silent while this is True. LoadInfo clears it, as its last step, so a
    ''' contact read from the database starts unchanged and reports edits from then on; a new
    ''' contact clears it in its constructor.
    ''' </summary>
    Private c_Loading As Boolean = True

    ''' <summary>
    ''' Set by any setter once loading is over, and cleared only by a successful Save; LoadInfo
    ''' never touches it.
    ''' </summary>
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' True only when the id 0 constructor runs. It picks INSERT over UPDATE in SaveSQL and Save
    ''' and makes Reload return at once; a successful insert clears it.
    ''' </summary>
    Private c_IsNew As Boolean = False

    ''' <summary>
    ''' The prop argument is the column name, not the property name: setting FIO raises "cctFIO".
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)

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


#Region "ENUMs"


#End Region

#Region "Properties"

    ''' <summary>
    ''' Has no setter; it is assigned only by LoadInfo or from the key returned by an insert, so a
    ''' new contact reports 0 until it is saved.
    ''' </summary>
    Private c_cctID As Integer
    ''' <summary>
    ''' ID контакта
    ''' </summary>
    ReadOnly Property ID As Integer
        Get
            ID = c_cctID
        End Get
    End Property

    ''' <summary>
    ''' The initializer runs for every instance, but LoadInfo overwrites it, so only a new contact
    ''' keeps the generated value.
    ''' </summary>
    Private c_cctGUID As Guid = Guid.NewGuid
    ''' <summary>
    ''' GUID контакта
    ''' </summary>
    Property GUID As Guid
        Get
            GUID = c_cctGUID
        End Get
        Set(ByVal value As Guid)
            ' The equality check means that assigning the current value raises nothing. The event
            ' fires before the field is stored, so a handler that reads GUID still sees the old
            ' value; every setter below follows this order.
            If c_cctGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cctGUID")
                End If
                c_cctGUID = value
            End If
        End Set
    End Property

    Private c_cctContract As Integer = 0
    ''' <summary>
    ''' ID контракта
    ''' </summary>
    Property Contract As Integer
        Get
            Return c_cctContract
        End Get
        Set(ByVal value As Integer)
            If c_cctContract <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cctContract")
                End If
                c_cctContract = value
            End If
        End Set
    End Property

    Private c_cctIndex As Integer = 0
    ''' <summary>
    ''' Номер контакта для сортировки
    ''' </summary>
    Property Index As Integer
        Get
            Return c_cctIndex
        End Get
        Set(ByVal value As Integer)
            If c_cctIndex <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cctIndex")
                End If
                c_cctIndex = value
            End If
        End Set
    End Property

    Private c_cctFIO As String = ""
    ''' <summary>
    ''' ФИО контакта
    ''' </summary>
    Property FIO As String
        Get
            Return c_cctFIO
        End Get
        Set(ByVal value As String)
            ' VB string comparison treats Nothing and "" as equal, so assigning Nothing to an
            ' empty FIO is not a change and leaves the field as it was; the other string setters
            ' behave the same way.
            If c_cctFIO <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cctFIO")
                End If
                c_cctFIO = value
            End If
        End Set
    End Property

    Private c_cctDolgn As String = ""
    ''' <summary>
    ''' Должность контакта
    ''' </summary>
    Property Dolgn As String
        Get
            Return c_cctDolgn
        End Get
        Set(ByVal value As String)
            If c_cctDolgn <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cctDolgn")
                End If
                c_cctDolgn = value
            End If
        End Set
    End Property

    Private c_cctPhone As String = ""
    ''' <summary>
    ''' Рабочий телефон
    ''' </summary>
    Property Phone As String
        Get
            Return c_cctPhone
        End Get
        Set(ByVal value As String)
            If c_cctPhone <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cctPhone")
                End If
                c_cctPhone = value
            End If
        End Set
    End Property

    Private c_cctMobile As String = ""
    ''' <summary>
    ''' Мобильный телефон
    ''' </summary>
    Property Mobile As String
        Get
            Return c_cctMobile
        End Get
        Set(ByVal value As String)
            If c_cctMobile <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cctMobile")
                End If
                c_cctMobile = value
            End If
        End Set
    End Property

    Private c_cctEmail As String = ""
    ''' <summary>
    ''' Адрес e-mail
    ''' </summary>
    Property Email As String
        Get
            Return c_cctEmail
        End Get
        Set(ByVal value As String)
            If c_cctEmail <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cctEmail")
                End If
                c_cctEmail = value
            End If
        End Set
    End Property

    Private c_cctType As Integer = 0
    ''' <summary>
    ''' Тип контакта
    ''' </summary>
    Property Type As Integer
        Get
            Return c_cctType
        End Get
        Set(ByVal value As Integer)
            If c_cctType <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cctType")
                End If
                c_cctType = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Looks the definition up by Type converted to a string key, so Type 3 is looked up as "3".
    ''' </summary>
    Function GetDefinition() As ContactType
        GetDefinition = ContactType.ContactTypes(CStr(Type))
    End Function

    Private c_cctComment As String = ""
    ''' <summary>
    ''' Комментарий
    ''' </summary>
    Property Comment As String
        Get
            Return c_cctComment
        End Get
        Set(ByVal value As String)
            If c_cctComment <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cctComment")
                End If
                c_cctComment = value
            End If
        End Set
    End Property

    Private c_cctEx As XmlDocument
    ''' <summary>
    ''' Расширенные параметры
    ''' </summary>
    Public Property Ex() As XmlDocument
        Get
            Ex = c_cctEx
        End Get
        Set(ByVal value As XmlDocument)
            ' Documents are compared by their InnerXml text, so a different document with
            ' identical markup is neither stored nor reported. When the text differs, the caller's
            ' document object itself is kept.
            If c_cctEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cctEx")
                End If
                c_cctEx = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Creates the named child under the root data element on first use, then sets its text;
    ''' SetEx("x", "5") on "&lt;data /&gt;" gives "&lt;data&gt;&lt;x&gt;5&lt;/x&gt;&lt;/data&gt;".
    ''' The document is edited in place without passing through the Ex setter, so neither Changed
    ''' nor IsChanged reflects it, yet Save still writes the edited InnerXml.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        If c_cctEx("data").Item(name) Is Nothing Then
            c_cctEx("data").AppendChild(c_cctEx.CreateElement(name))
        End If
        c_cctEx("data").Item(name).InnerText = value
    End Sub
    ''' <summary>
    ''' Returns def when no child with that name exists. No return type is declared, so callers
    ''' receive an Object.
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional def As String = "")
        If c_cctEx("data").Item(name) Is Nothing Then
            Return def
        Else
            Return c_cctEx("data").Item(name).InnerText
        End If
    End Function

    ''' <summary>
    ''' Defaults to the local time at construction; LoadInfo replaces it with the stored value.
    ''' </summary>
    Private c_cctCreated As DateTime = Now
    ''' <summary>
    ''' Дата создания записи
    ''' </summary>
    Property Created As DateTime
        Get
            Created = c_cctCreated
        End Get
        Set(ByVal value As DateTime)
            If c_cctCreated <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cctCreated")
                End If
                c_cctCreated = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The initializer runs for every instance, including loaded ones, so
    ''' Program.Session.CurrentLogin must already be set before any contact is constructed.
    ''' </summary>
    Private c_cctAuthor As String = Program.Session.CurrentLogin.Login
    ''' <summary>
    ''' Логин создателя
    ''' </summary>
    Property Author As String
        Get
            Return c_cctAuthor
        End Get
        Set(ByVal value As String)
            If c_cctAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cctAuthor")
                End If
                c_cctAuthor = value
            End If
        End Set
    End Property

    Private c_cctActive As Boolean = True
    ''' <summary>
    ''' Активность контакта
    ''' </summary>
    Property Active As Boolean
        Get
            Return c_cctActive
        End Get
        Set(ByVal value As Boolean)
            If c_cctActive <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cctActive")
                End If
                c_cctActive = value
            End If
        End Set
    End Property

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Writes the fields directly rather than through the setters, so loading raises no IsChanged
    ''' events. Every column is read by name, so the reader must supply them all, and cctEx must
    ''' hold well-formed XML for LoadXml to parse.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_cctID = reader.Item("cctID")
        c_cctGUID = reader.Item("cctGUID")
        c_cctContract = reader.Item("cctContract")
        c_cctIndex = reader.Item("cctIndex")
        c_cctFIO = reader.Item("cctFIO")
        c_cctDolgn = reader.Item("cctDolgn")
        c_cctPhone = reader.Item("cctPhone")
        c_cctMobile = reader.Item("cctMobile")
        c_cctEmail = reader.Item("cctEmail")
        c_cctType = reader.Item("cctType")
        c_cctComment = reader.Item("cctComment")
        c_cctEx = New XmlDocument()
        c_cctEx.LoadXml(reader.Item("cctEx"))
        c_cctCreated = reader.Item("cctCreated")
        c_cctAuthor = reader.Item("cctAuthor")
        c_cctActive = reader.Item("cctActive")
        c_Loading = False
    End Sub

    ''' <summary>
    ''' For rows a caller has already read; the reader must already be positioned on a row.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' An id of 0 builds a new contact; any other id loads that row, using the optional connection
    ''' if one is given.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True

            c_cctEx = New XmlDocument
            ' The data root is required, because SetEx and GetEx index c_cctEx("data").
            c_cctEx.LoadXml("<data />")
            c_Loading = False

        Else
            Dim reader As SessionReader
            reader = Program.Session.ExecuteReader("SELECT * FROM [ContractContacts] WHERE cctID = " & id, False, connection)
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Re-reads the row by the stored ID on the session's default connection and overwrites every
    ''' field through LoadInfo.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Return
        Dim reader As SessionReader
        reader = Program.Session.ExecuteReader("SELECT * FROM [ContractContacts] WHERE cctID = " & c_cctID, False, Nothing)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub
    ''' <summary>
    ''' The SQL is built before branching, while c_IsNew still reflects whether the row exists. In
    ''' both paths, success is judged only by Program.Session.LastException being Nothing after the
    ''' call.
    ''' </summary>
    Function Save(Optional ByVal connection As Data.SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        If c_IsNew Then
            ' The scalar is the key returned by the SELECT @@IDENTITY that SaveSQL appends to the
            ' insert.
            c_cctID = Program.Session.ExecuteScalar(sql, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(sql, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' One column list of 14 entries feeds both statements; cctID is left out because it only
    ''' identifies the row. Ex is stored as its InnerXml text.
    ''' </summary>
    Function SaveSQL() As String
        With New classSQLCollection
            .Add("cctGUID", c_cctGUID, False)
            .Add("cctContract", c_cctContract, False)
            .Add("cctIndex", c_cctIndex, False)
            .Add("cctFIO", c_cctFIO, False)
            .Add("cctDolgn", c_cctDolgn, False)
            .Add("cctPhone", c_cctPhone, False)
            .Add("cctMobile", c_cctMobile, False)
            .Add("cctEmail", c_cctEmail, False)
            .Add("cctType", c_cctType, False)
            .Add("cctComment", c_cctComment, False)
            .Add("cctEx", c_cctEx.InnerXml, False)
            .Add("cctCreated", c_cctCreated, False)
            .Add("cctAuthor", c_cctAuthor, False)
            .Add("cctActive", c_cctActive, False)
            SaveSQL = ""
            If c_IsNew Then
                ' The appended SELECT returns the new identity in the same batch, which is why
                ' Save uses ExecuteScalar for inserts.
                SaveSQL = "INSERT INTO [ContractContacts]" & .InsertData & " SELECT @@IDENTITY"
            Else
                ' Only the row whose cctID matches this object is updated.
                SaveSQL = "UPDATE [ContractContacts]" & .UpdateData & " WHERE cctID = " & c_cctID
            End If
        End With
    End Function

    ''' <summary>
    ''' Hands this object and the client value, 0 by default, to frmContact.Edit and returns that
    ''' method's result unchanged.
    ''' </summary>
    Function Edit(Optional ByVal client As Integer = 0) As Boolean
        With New frmContact
            Return .Edit(Me, client)
        End With
    End Function


End Class
