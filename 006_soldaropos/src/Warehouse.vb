''' <summary>
''' Holds one row of the [Warehouse] table in private fields and tracks edits to it. Constructors
''' fill the fields either from a reader handed in, through LoadInfo, or by querying the table by
''' id. An id of 0 yields a new, unsaved record with an empty &lt;data/&gt; document. Once loading
''' has finished, public setters mark the record Changed and raise IsChanged. Save then inserts or
''' updates depending on IsNew, and it clears Changed and raises Created or Saved only when
''' Program.Session reports no LastException. Extra free-form values are kept as child elements of
''' the &lt;data&gt; root in the Ex document.
''' </summary>
Public Class Warehouse
    ''' <summary>
    ''' c_Loading starts True so that field writes made while a record is being read do not
    ''' count as edits. It is cleared at the end of LoadInfo or of the id constructor, and until
    ''' then every setter changes its field without setting Changed or raising IsChanged.
    ''' </summary>
    Dim c_Loading As Boolean = True, c_Changed As Boolean = False, c_IsNew As Boolean = False
    Dim c_whID As Integer
    Dim c_whName As String = String.Empty
    Dim c_whShotName As String = String.Empty
    Dim c_whServer As String = String.Empty
    Dim c_whLastUpdate As Date = Today
    Dim c_whHasBankInvoices As Boolean = True
    Dim c_whDistance As Integer = 0
    ''' <summary>
    ''' Each instance starts with a fresh Guid. LoadInfo replaces it for stored rows, and Save
    ''' stores its string form.
    ''' </summary>
    Dim c_whGUID As Guid = Guid.NewGuid
    Dim c_whPriority As Integer = 0
    Dim c_whEtryPoint As String = String.Empty
    Dim c_whActive As Boolean = True
    ''' <summary>
    ''' Starts as Nothing, and every constructor path assigns a document before returning normally.
    ''' GetEx, SetEx and the Ex setter all dereference it.
    ''' </summary>
    Dim c_whEx As Xml.XmlDocument
    Dim c_whAddress As String = String.Empty
    Dim c_whTelephone As String = String.Empty
    Dim c_whSubdevisionIndex As Integer = 0 ''Индекс Субподразделения
    Public Event IsChanged(sender As Object, prop As String)
    Public Event Created(sender As Object)
    Public Event Saved(sender As Object)

    Public Overrides Function ToString() As String
        Return c_whName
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

    ''' <summary>
    ''' Every setter follows this pattern: an equal value is ignored, and otherwise IsChanged fires
    ''' before the field is assigned, so a handler reading the property still sees the old value.
    ''' Changing ID also changes which row Save's UPDATE targets.
    ''' </summary>
    Public Property ID As Integer
        Get
            Return c_whID
        End Get
        Set(value As Integer)
            If c_whID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whID")
                End If
                c_whID = value
            End If
        End Set
    End Property
    Public Property Name As String
        Get
            Return c_whName
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing and an empty string as equal, so assigning
            ' Nothing over "" changes nothing and raises no event.
            If c_whName <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whName")
                End If
                c_whName = value
            End If
        End Set
    End Property

    Public Property ShotName As String
        Get
            Return c_whShotName
        End Get
        Set(value As String)
            If c_whShotName <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whShotName")
                End If
                c_whShotName = value
            End If
        End Set
    End Property

    Public Property Server As String
        Get
            Return c_whServer
        End Get
        Set(value As String)
            If c_whServer <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whServer")
                End If
                c_whServer = value
            End If
        End Set
    End Property

    Public Property LastUpdate As Date
        Get
            Return c_whLastUpdate
        End Get
        Set(value As Date)
            If c_whLastUpdate <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whLastUpdate")
                End If
                c_whLastUpdate = value
            End If
        End Set
    End Property

    Public Property HasBankInvoices As Boolean
        Get
            Return c_whHasBankInvoices
        End Get
        Set(value As Boolean)
            If c_whHasBankInvoices <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whHasBankInvoices")
                End If
                c_whHasBankInvoices = value
            End If
        End Set
    End Property

    Public Property Distance As Integer
        Get
            Return c_whDistance
        End Get
        Set(value As Integer)
            If c_whDistance <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whDistance")
                End If
                c_whDistance = value
            End If
        End Set
    End Property

    Public Property GUID As Guid
        Get
            Return c_whGUID
        End Get
        Set(value As Guid)
            If c_whGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whGUID")
                End If
                c_whGUID = value
            End If
        End Set
    End Property

    Public Property Priority As Integer
        Get
            Return c_whPriority
        End Get
        Set(value As Integer)
            If c_whPriority <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whPriority")
                End If
                c_whPriority = value
            End If
        End Set
    End Property

    Public Property EtryPoint As String
        Get
            Return c_whEtryPoint
        End Get
        Set(value As String)
            If c_whEtryPoint <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whEtryPoint")
                End If
                c_whEtryPoint = value
            End If
        End Set
    End Property

    Public Property Active As Boolean
        Get
            Return c_whActive
        End Get
        Set(value As Boolean)
            If c_whActive <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whActive")
                End If
                c_whActive = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Requires the document root to be an element named data, and name must be a valid XML element
    ''' name. The id constructor creates that root when it builds an empty document, while documents
    ''' read through LoadInfo must already carry it. This method sets Changed even during loading
    ''' and even when the value is unchanged, and it raises no IsChanged.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_whEx("data")(name) Is Nothing Then
            c_whEx("data").AppendChild(c_whEx.CreateElement(name))
        End If
        c_Changed = True
        c_whEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns def only when no such element exists. An existing empty element such as &lt;x/&gt;
    ''' gives "", so GetEx("x", "5") returns "5" only if &lt;x&gt; is absent.
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "") As String
        If c_whEx("data")(name) Is Nothing Then Return def
        Return c_whEx("data")(name).InnerText
    End Function

    ''' <summary>
    ''' The getter hands out the live document, so edits made through it, unlike SetEx, leave
    ''' Changed untouched.
    ''' </summary>
    Public Property Ex As Xml.XmlDocument
        Get
            Return c_whEx
        End Get
        Set(value As Xml.XmlDocument)
            ' Equality is judged by InnerXml text, so a different document with identical markup
            ' is not stored and raises nothing.
            If c_whEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whEx")
                End If
                c_whEx = value
            End If
        End Set
    End Property

    Public Property Address As String
        Get
            Return c_whAddress
        End Get
        Set(value As String)
            If c_whAddress <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whAddress")
                End If
                c_whAddress = value
            End If
        End Set
    End Property
    Public Property Telephone As String
        Get
            Return c_whTelephone
        End Get
        Set(value As String)
            If c_whTelephone <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whTelephone")
                End If
                c_whTelephone = value
            End If
        End Set
    End Property

    Public Property SubdevisionIndex As Integer
        Get
            Return c_whSubdevisionIndex
        End Get
        Set(value As Integer)
            If c_whSubdevisionIndex <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whSubdevisionIndex")
                End If
                c_whSubdevisionIndex = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Reads each column by name and converts it implicitly to the field's type, so every listed
    ''' column must be present and hold a convertible value. whEx must be well-formed XML, since
    ''' LoadXml throws otherwise. Fields are written directly, bypassing the setters, and c_Loading
    ''' is cleared only after the last read.
    ''' </summary>
    Private Sub LoadInfo(reader As Object)
        c_whID = reader("whID")
        c_whName = reader("whName")
        c_whShotName = reader("whShotName")
        c_whServer = reader("whServer")
        c_whLastUpdate = reader("whLastUpdate")
        c_whHasBankInvoices = reader("whHasBankInvoices")
        c_whDistance = reader("whDistance")
        c_whGUID = reader("whGUID")
        c_whPriority = reader("whPriority")
        c_whEtryPoint = reader("whEtryPoint")
        c_whActive = reader("whActive")
        c_whEx = New Xml.XmlDocument
        c_whEx.LoadXml(reader("whEx"))
        c_whAddress = reader("whAddress")
        c_whTelephone = reader("whTelephone")
        c_whSubdevisionIndex = reader("whSubdevisionIndex")
        c_Loading = False
    End Sub

    Public Sub New(reader As soldaro.services.Session.ReaderArgs)
        LoadInfo(reader)
    End Sub

    Public Sub New(reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub
    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            c_whEx = New Xml.XmlDocument
            c_whEx.LoadXml("<data />")
            c_Loading = False
        Else
            ' The callback loads only the first row returned. If no row matches, LoadInfo is not
            ' called, the fields keep their defaults and IsNew stays False, so a later Save issues
            ' an UPDATE for this id.
            Program.Session.ExecuteReader("SELECT * FROM [Warehouse] WHERE whID = " & id, Sub(sqlReader)
                                                                                            If sqlReader.Read Then
                                                                                                LoadInfo(sqlReader)
                                                                                            End If
                                                                                        End Sub, 60)
            ' Gives an empty <data/> document when no row was loaded, so GetEx and SetEx can still
            ' run.
            If c_whEx Is Nothing Then
                c_whEx = New Xml.XmlDocument
                c_whEx.LoadXml("<data />")
            End If
            c_Loading = False
        End If
    End Sub

    ''' <summary>
    ''' Collects every field except the id as column/value pairs, then inserts or updates. Success
    ''' is judged by Program.Session.LastException being Nothing after the call, not by an exception
    ''' reaching here. On failure, Changed and IsNew are left as they were, so the record can be
    ''' saved again.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim collection As New soldaro.services.SQL.classSQLCollection
        With collection
            .Add("whName", c_whName, False)
            .Add("whServer", c_whServer, False)
            .Add("whLastUpdate", c_whLastUpdate, False)
            .Add("whHasBankInvoices", c_whHasBankInvoices, False)
            .Add("whDistance", c_whDistance, False)
            .Add("whGUID", c_whGUID.ToString, False)
            .Add("whPriority", c_whPriority, False)
            .Add("whEtryPoint", c_whEtryPoint, False)
            .Add("whActive", c_whActive, False)
            .Add("whEx", c_whEx.InnerXml, False)
            .Add("whAddress", c_whAddress, False)
            .Add("whTelephone", c_whTelephone, False)
            .Add("whShotName", c_whShotName, False)
            .Add("whSubdevisionIndex", c_whSubdevisionIndex, False)
        End With
        Dim SQL = ""
        If c_IsNew Then
            ' SELECT @@IDENTITY after the insert makes the scalar result the identity just
            ' generated, which becomes the record's ID.
            SQL = "INSERT INTO [Warehouse] " & collection.InsertData & " SELECT @@IDENTITY"
            c_whID = Program.Session.ExecuteScalar(SQL, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                c_IsNew = False
                RaiseEvent Created(Me)
                Return True
            Else
                Return False
            End If
        Else
            ' The id is appended as an integer after the SET part, so with id 7 the statement ends
            ' "WHERE whID = 7".
            SQL = "UPDATE [Warehouse]" & collection.UpdateData & " WHERE whID = "
            SQL &= c_whID
            Program.Session.Execute(SQL, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent Saved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function
End Class
