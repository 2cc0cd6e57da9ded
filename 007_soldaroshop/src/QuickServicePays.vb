' Represents one row of the QuickServicePays table as an editable object. Every constructor fills
' defaults first, then either starts a new record or loads a row by integer ID, GUID or a
' positioned reader through LoadInfo. Setters on the business fields raise Changed, and Save
' writes the SQL text built by SaveSQL, clearing the flags once the session reports no exception.
' Accept and UnAccept reload the row and raise a shared event so handlers can add SQL or cancel.
' They then run the collected statements plus a stored procedure in one ExecuteCollection call and
' reload again.
Imports soldaro.pos

Public Class QuickServicePays
    ''' <summary>
    ''' True from the start of each constructor until LoadInfo finishes, so it stays True for a
    ''' brand-new record or when the lookup finds no row.
    ''' </summary>
    Private c_Loading As Boolean
    ''' <summary>
    ''' Set only by the setters of Partner, Devision, Contract, Author, Date, Accepted, Acceptor and
    ''' Comment, and cleared by a successful Save; GUID, Link and Ex changes leave it alone.
    ''' </summary>
    Private c_Changed As Boolean
    ''' <summary>
    ''' True only when constructed with id 0 or an empty Guid; Save uses it to choose INSERT over
    ''' UPDATE, and Reload does nothing while it is set.
    ''' </summary>
    Private c_IsNew As Boolean
    ReadOnly Property IsNew() As Boolean
        Get
            Return c_IsNew
        End Get
    End Property
    ReadOnly Property Changed() As Boolean
        Get
            Return c_Changed
        End Get
    End Property

    ''' <summary>
    ''' Stays 0 until a row is loaded or Save stores the identity returned by the INSERT.
    ''' </summary>
    Private c_qspyID As Integer
    ReadOnly Property ID() As Integer
        Get
            Return c_qspyID
        End Get
    End Property

    Private c_qspyGUID As Guid
    ''' <summary>
    ''' The setter does not mark the record changed, but SaveSQL still writes the current value on
    ''' the next Save.
    ''' </summary>
    Property GUID() As Guid
        Get
            Return c_qspyGUID
        End Get
        Set(ByVal Value As Guid)
            If c_qspyGUID <> Value Then
                c_qspyGUID = Value
            End If
        End Set
    End Property

    Private c_qspyLink As Guid
    Property Link() As Guid
        Get
            Return c_qspyLink
        End Get
        Set(ByVal Value As Guid)
            If c_qspyLink <> Value Then
                c_qspyLink = Value
            End If
        End Set
    End Property

    Private c_qspyPartner As Integer
    Property Partner() As Integer
        Get
            Return c_qspyPartner
        End Get
        Set(ByVal Value As Integer)
            If c_qspyPartner <> Value Then
                c_qspyPartner = Value
                c_Changed = True
            End If
        End Set
    End Property

    Private c_qspyDevision As Integer
    Property Devision() As Integer
        Get
            Return c_qspyDevision
        End Get
        Set(ByVal Value As Integer)
            If c_qspyDevision <> Value Then
                c_qspyDevision = Value
                c_Changed = True
            End If
        End Set
    End Property

    Private c_qspyContract As Integer
    Property Contract() As Integer
        Get
            Return c_qspyContract
        End Get
        Set(ByVal Value As Integer)
            If c_qspyContract <> Value Then
                c_qspyContract = Value
                c_Changed = True
            End If
        End Set
    End Property

    Private c_qspyAuthor As String
    Property Author() As String
        Get
            Return c_qspyAuthor
        End Get
        Set(ByVal Value As String)
            If c_qspyAuthor <> Value Then
                c_qspyAuthor = Value
                c_Changed = True
            End If
        End Set
    End Property

    Private c_qspyDate As Date
    Property [Date]() As Date
        Get
            Return c_qspyDate
        End Get
        Set(ByVal Value As Date)
            If c_qspyDate <> Value Then
                c_qspyDate = Value
                c_Changed = True
            End If
        End Set
    End Property

    Private c_qspyAccepted As Date
    Property Accepted() As Date
        Get
            Return c_qspyAccepted
        End Get
        Set(ByVal Value As Date)
            If c_qspyAccepted <> Value Then
                c_qspyAccepted = Value
                c_Changed = True
            End If
        End Set
    End Property

    Private c_qspyAcceptor As String
    Property Acceptor() As String
        Get
            Return c_qspyAcceptor
        End Get
        Set(ByVal Value As String)
            If c_qspyAcceptor <> Value Then
                c_qspyAcceptor = Value
                c_Changed = True
            End If
        End Set
    End Property

    Private c_qspyComment As String
    Property Comment() As String
        Get
            Return c_qspyComment
        End Get
        Set(ByVal Value As String)
            If c_qspyComment <> Value Then
                c_qspyComment = Value
                c_Changed = True
            End If
        End Set
    End Property

    Private c_qspyEx As System.Xml.XmlDocument
    ''' <summary>
    ''' The setter reads InnerXml from both the current and the new document, so both must be
    ''' non-null; a document with identical XML text keeps the existing instance.
    ''' </summary>
    Property Ex() As System.Xml.XmlDocument
        Get
            Return c_qspyEx
        End Get
        Set(ByVal Value As System.Xml.XmlDocument)
            If c_qspyEx.InnerXml <> Value.InnerXml Then
                c_qspyEx = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Creates the child element under the data root on first use, then overwrites its text; for
    ''' example SetEx("x", "5") on "&lt;data /&gt;" gives
    ''' "&lt;data&gt;&lt;x&gt;5&lt;/x&gt;&lt;/data&gt;". Changed is not set, so a caller relying on
    ''' that flag must track this itself.
    ''' </summary>
    Sub SetEx(ByVal name As String, ByVal value As String)
        If c_qspyEx("data")(name) Is Nothing Then c_qspyEx("data").AppendChild(c_qspyEx.CreateElement(name))
        c_qspyEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' The result is typed Object but is always a string: the element text, or def when the element
    ''' is absent, so GetEx("x", "0") on "&lt;data /&gt;" returns "0".
    ''' </summary>
    Function GetEx(ByVal name As String, Optional ByVal def As String = "") As Object
        If c_qspyEx("data")(name) Is Nothing Then
            GetEx = def
        Else
            GetEx = c_qspyEx("data")(name).InnerText
        End If
    End Function

    ''' <summary>
    ''' Only Link, Accepted and Acceptor are checked for DBNull; every other column must hold a
    ''' value or the conversion fails. Ex is rebuilt from the stored XML text on every load,
    ''' replacing any unsaved SetEx edits.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As services.SessionReader)
        c_qspyID = reader("qspyID")
        c_qspyGUID = reader("qspyGUID")
        If Not IsDBNull(reader("qspyLink")) Then
            c_qspyLink = reader("qspyLink")
        Else
            ' Nothing for a Guid is Guid.Empty, the same value the Guid constructor treats as a
            ' request for a new record.
            c_qspyLink = Nothing
        End If
        c_qspyPartner = reader("qspyPartner")
        c_qspyDevision = reader("qspyDevision")
        c_qspyContract = reader("qspyContract")
        c_qspyAuthor = reader("qspyAuthor")
        c_qspyDate = reader("qspyDate")
        If Not IsDBNull(reader("qspyAccepted")) Then
            c_qspyAccepted = reader("qspyAccepted")
        Else
            ' Nothing for a Date is Date.MinValue, which Accept and UnAccept test to decide
            ' whether the record is already accepted.
            c_qspyAccepted = Nothing
        End If
        If Not IsDBNull(reader("qspyAcceptor")) Then
            c_qspyAcceptor = reader("qspyAcceptor")
        Else
            c_qspyAcceptor = Nothing
        End If
        c_qspyComment = reader("qspyComment")
        c_qspyEx = New System.Xml.XmlDocument()
        c_qspyEx.LoadXml(reader("qspyEx"))
        c_Loading = False
    End Sub

    ''' <summary>
    ''' The reader must already be positioned on a row by Read, and this constructor does not close
    ''' it; the defaults above are overwritten by LoadInfo.
    ''' </summary>
    Sub New(ByVal reader As services.SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_qspyGUID = Guid.NewGuid
        c_qspyLink = Nothing
        c_qspyPartner = 0
        c_qspyDevision = 0
        c_qspyContract = 0
        ' Reading the current manager's UID means a manager must be signed in before any instance
        ' is built, even one loaded from the database.
        c_qspyAuthor = ManagersService.CurrentManager.UID
        c_qspyDate = Now
        c_qspyAccepted = Nothing
        c_qspyAcceptor = ""
        c_qspyComment = ""
        LoadInfo(reader)
    End Sub
    Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_qspyGUID = Guid.NewGuid
        c_qspyLink = Nothing
        c_qspyPartner = 0
        c_qspyDevision = 0
        c_qspyContract = 0
        c_qspyAuthor = ManagersService.CurrentManager.UID
        c_qspyDate = Now
        c_qspyAccepted = Nothing
        c_qspyAcceptor = ""
        c_qspyComment = ""
        ' An id of 0 yields an unsaved record with an empty data document, ready for SetEx.
        If id = 0 Then
            c_IsNew = True
            c_qspyEx = New Xml.XmlDocument
            c_qspyEx.LoadXml("<data />")
        Else
            Dim reader As services.SessionReader
            reader = Program.Session.ExecuteReader("SELECT * FROM [QuickServicePays] WHERE qspyID = " & id, , connection)
            If reader.Read Then
                LoadInfo(reader)
                reader.Close()
            Else
                reader.Close()
                c_qspyEx = New Xml.XmlDocument
                c_qspyEx.LoadXml("<data />")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Re-reads by the current ID on the default connection, discarding unsaved in-memory edits
    ''' without resetting Changed; if the row has vanished, the object is left as it was.
    ''' </summary>
    Sub Reload()
        If IsNew Then Exit Sub
        Dim reader As services.SessionReader
        reader = Program.Session.ExecuteReader("SELECT * FROM [QuickServicePays] WHERE qspyID = " & c_qspyID)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    ''' <summary>
    ''' Mirrors the integer constructor, but keys on qspyGUID; Guid.Empty starts a new record, which
    ''' then keeps the freshly generated GUID.
    ''' </summary>
    Sub New(ByVal id As Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_qspyGUID = Guid.NewGuid
        c_qspyLink = Nothing
        c_qspyPartner = 0
        c_qspyDevision = 0
        c_qspyContract = 0
        c_qspyAuthor = ManagersService.CurrentManager.UID
        c_qspyDate = Now
        c_qspyAccepted = Nothing
        c_qspyAcceptor = ""
        c_qspyComment = ""
        If id = Nothing Then
            c_IsNew = True
            c_qspyEx = New Xml.XmlDocument
            c_qspyEx.LoadXml("<data />")
        Else
            Dim reader As services.SessionReader
            reader = Program.Session.ExecuteReader("SELECT * FROM [QuickServicePays] WHERE qspyGUID = '" & id.ToString & "'", , connection)
            If reader.Read Then
                LoadInfo(reader)
                reader.Close()
            Else
                reader.Close()
                c_qspyEx = New Xml.XmlDocument
                c_qspyEx.LoadXml("<data />")
            End If
        End If
    End Sub

    ''' <summary>
    ''' For a new record the identity query is appended here rather than in SaveSQL, so
    ''' ExecuteScalar returns the generated key, which becomes ID. Success is judged solely by
    ''' Session.LastException being Nothing after the call.
    ''' </summary>
    Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        If c_IsNew Then
            c_qspyID = Program.Session.ExecuteScalar(sql & " SELECT @@IDENTITY", , connection)
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(sql, , connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Only GUID, Link, Partner, Devision, Contract, Comment and the Ex text are written; Author,
    ''' Date, Accepted and Acceptor are loaded but never sent by Save.
    ''' </summary>
    Function SaveSQL() As String
        Dim builder As New soldaro.services.SQL.classSQLCollection
        With builder
            .Add("qspyGUID", c_qspyGUID)
            .Add("qspyLink", c_qspyLink)
            .Add("qspyPartner", c_qspyPartner)
            .Add("qspyDevision", c_qspyDevision)
            .Add("qspyContract", c_qspyContract)
            .Add("qspyComment", c_qspyComment)
            .Add("qspyEx", c_qspyEx.InnerXml)
        End With
        Dim sql As String = ""
        If c_IsNew Then
            sql = "INSERT INTO [QuickServicePays]" & builder.InsertData()
        Else
            sql = "UPDATE [QuickServicePays]" & builder.UpdateData() & " WHERE qspyID = " & c_qspyID
        End If

        SaveSQL = sql
    End Function

    ''' <summary>
    ''' Hands this instance to the frmQSPartnerPay form's Open method.
    ''' </summary>
    Sub Open()
        Dim f As New frmQSPartnerPay
        f.Open(Me)
    End Sub

    ''' <summary>
    ''' The event is shared, so every subscriber hears about all instances and must use doc to tell
    ''' them apart. A handler can append statements to sqls, or set cancel and add to exceptions.
    ''' </summary>
    Public Shared Event QSPayAccept(ByVal e As AcceptArgs)
    Function Accept(Optional ByVal gui As Boolean = True) As Boolean
        ' Reloading first makes the accepted check use the database state rather than a possibly
        ' stale in-memory copy.
        Reload()
        If c_qspyAccepted = Nothing Then
            Dim e As New AcceptArgs
            With e
                .doc = Me
                .partner = New QuickServicePartners(c_qspyPartner)
                .cont = New Contract(c_qspyContract)
            End With

            RaiseEvent QSPayAccept(e)

            If e.cancel Then
                ' With gui False, a cancelled or failed run only returns False without showing
                ' anything.
                If gui Then frmCompleteErrors.ShowErrors(e.exceptions)
                Return False
            End If

            ' The procedure is appended after any handler statements, so those run first in the
            ' collection. The second argument is 1 when the contract's definition allows internal
            ' balance; for example, ID 42 with that flag gives "exec dbo.quickservice_PayAccept
            ' 42, 1".
            e.sqls.Add("exec dbo.quickservice_PayAccept " & ID & ", " & If(e.cont.GetDefinition.CanInternalBalance, 1, 0))
            If Program.Session.ExecuteCollection(e.sqls) Then
                ' Reloading picks up whatever the executed statements changed in the row, such as
                ' the accepted fields.
                Reload()
                Return True
            Else
                If gui Then lordetra.ui.UI.Error(Program.Session.LastException)
                Return False
            End If
        Else
            ' This message is shown whether or not gui is set.
            lordetra.ui.UI.Error("Пакет уже проведен")
            Return False
        End If
    End Function

    Public Shared Event QSPayUnAccept(ByVal e As AcceptArgs)
    ''' <summary>
    ''' Mirrors Accept but requires Accepted to be set, and its procedure takes only the ID.
    ''' </summary>
    Function UnAccept(Optional ByVal gui As Boolean = True) As Boolean
        Reload()
        If c_qspyAccepted <> Nothing Then
            Dim e As New AcceptArgs
            With e
                .doc = Me
                .partner = New QuickServicePartners(c_qspyPartner)
                .cont = New Contract(c_qspyContract)
            End With

            RaiseEvent QSPayUnAccept(e)

            If e.cancel Then
                If gui Then frmCompleteErrors.ShowErrors(e.exceptions)
                Return False
            End If

            e.sqls.Add("exec dbo.quickservice_PayUnAccept " & ID)
            If Program.Session.ExecuteCollection(e.sqls) Then
                Reload()
                Return True
            Else
                If gui Then lordetra.ui.UI.Error(Program.Session.LastException)
                Return False
            End If
        Else
            lordetra.ui.UI.Error("Пакет еще не проведен")
            Return False
        End If
    End Function


    ''' <summary>
    ''' A fresh instance is built for each Accept or UnAccept call, so sqls and exceptions always
    ''' start empty.
    ''' </summary>
    Class AcceptArgs
        Public doc As QuickServicePays
        Public partner As QuickServicePartners
        Public cont As Contract
        Public cancel As Boolean = False
        Public sqls As New Specialized.StringCollection
        Public exceptions As New List(Of Exception)
    End Class
End Class
