Imports System.Data.SqlClient
Imports System.Xml
Imports soldaro.services
Imports soldaro.services.SQL

''' <summary>
''' An incoming (external) document: one row of ExternalDocuments. Its type (ExternalDocumentType)
''' edits and posts it; the tax lines of ctrlInvoiceNalogs are kept in ExternalDocumentNalogs.
''' </summary>
Public Class ExternalDocuments
    ''' <summary>
    ''' Raised first in Save; a handler that sets cancel to True stops the save.
    ''' </summary>
    Public Event PreSave(ByRef cancel As Boolean)
    ''' <summary>
    ''' Raised by every setter and by SetEx, with the property or element name, even when the new
    ''' value equals the old one.
    ''' </summary>
    Public Event IsChanged(sender As Object, prop As String)
    ''' <summary>
    ''' Locked and UnLocked are raised only after a successful Accept or UnAccept.
    ''' </summary>
    Public Event Locked()
    Public Event UnLocked()
    ''' <summary>
    ''' Raised once, after the first insert has given the document its ID.
    ''' </summary>
    Public Event ObjectCreated(sender As Object)

    Public Class NalogLine
        Public Stavka As Double
        Public Summ As Double
        Public Nalog As Double
    End Class
    ''' <summary>Set by ctrlInvoiceNalogs.SetData; Save replaces the stored lines with these.</summary>
    Public NalogLines As List(Of NalogLine)

    ''' <summary>
    ''' A new document gets a fresh GUID at once; its ID stays 0 until Save inserts it.
    ''' </summary>
    Private c_id As Integer, c_guid As Guid = Guid.NewGuid, c_isnew As Boolean = True
    ''' <summary>
    ''' c_date defaults to today. A c_apply equal to the default Date means "no apply date".
    ''' </summary>
    Private c_type As Integer, c_number As String = "", c_date As Date = Today, c_apply As Date
    Private c_contract As Integer, c_summ As Double, c_nalog As Double, c_comment As String = ""
    ''' <summary>
    ''' Guid.Empty in c_link or c_linkex means no link, and Save writes NULL for it.
    ''' </summary>
    Private c_edo As Boolean, c_link As Guid, c_linkex As Guid, c_files As Integer
    ''' <summary>
    ''' A non-default c_applyed means the document is posted. It is read on Load and by ReloadState;
    ''' Save never writes it.
    ''' </summary>
    Private c_applyed As Date, c_author As String = ""
    ''' <summary>
    ''' Extra fields kept as child elements of a &lt;data&gt; root.
    ''' </summary>
    Private c_ex As New XmlDocument

    Public Sub New()
        ' GetEx and SetEx index c_ex("data"), so the root must exist even for a new document.
        c_ex.LoadXml("<data />")
    End Sub
    ''' <summary>id: the indID (Integer) or the indGUID (Guid); 0 or an empty Guid gives a new document.</summary>
    Public Sub New(id As Object, Optional connection As SqlConnection = Nothing)
        Me.New()
        ' A Guid is compared with Guid.Empty. Any other value goes through CInt, so a numeric
        ' string works and a non-numeric one throws.
        If TypeOf id Is Guid Then
            If id <> Guid.Empty Then Load("[indGUID] = '" & id.ToString & "'", connection)
        ElseIf CInt(id) <> 0 Then
            Load("[indID] = " & CInt(id), connection)
        End If
    End Sub
    Private Sub Load(where As String, connection As SqlConnection)
        ' A failed query gives Nothing, and the object stays a new, empty document.
        Dim r = Database.Session.ExecuteReader("select * from [dbo].[ExternalDocuments] where " & where, False, connection)
        If r Is Nothing Then Return
        ' When no row matches, IsNew stays True, and a later Save inserts a new row with this
        ' object's fresh GUID.
        If r.Read Then
            c_isnew = False
            c_id = r("indID") : c_guid = r("indGUID") : c_type = r("indType")
            c_number = r("indNumber") : c_date = r("indDate")
            ' NULL columns become the default Date or Guid.Empty, the same "not set" values Save
            ' turns back into NULL.
            c_apply = If(IsDBNull(r("indApplyDate")), Nothing, r("indApplyDate"))
            c_contract = r("indContract") : c_summ = r("indSumm") : c_nalog = r("indNalog")
            c_comment = r("indComment") : c_edo = r("indEDO") : c_files = r("indFiles")
            c_link = If(IsDBNull(r("indLink")), Guid.Empty, r("indLink"))
            c_linkex = If(IsDBNull(r("indLinkEx")), Guid.Empty, r("indLinkEx"))
            c_applyed = If(IsDBNull(r("indApplyed")), Nothing, r("indApplyed"))
            c_author = r("indAuthor")
            ' Replaces the initial <data /> document, so the stored XML must have a data root for
            ' GetEx and SetEx.
            c_ex.LoadXml(r("indEx"))
        End If
        r.Close()
    End Sub

    ''' <summary>
    ''' Assigns the value and raises IsChanged without comparing it with the old value.
    ''' </summary>
    Private Sub Change(Of T)(ByRef field As T, value As T, prop As String)
        field = value
        RaiseEvent IsChanged(Me, prop)
    End Sub

    Public ReadOnly Property ID As Integer
        Get
            Return c_id
        End Get
    End Property
    Public ReadOnly Property GUID As Guid
        Get
            Return c_guid
        End Get
    End Property
    Public ReadOnly Property IsNew As Boolean
        Get
            Return c_isnew
        End Get
    End Property
    Public ReadOnly Property Author As String
        Get
            Return c_author
        End Get
    End Property
    Public ReadOnly Property IsAccepted As Boolean
        Get
            ' True when indApplyed had a value at the last Load or ReloadState.
            Return c_applyed <> Nothing
        End Get
    End Property
    Public ReadOnly Property FilesCount As Integer
        Get
            Return c_files
        End Get
    End Property
    ''' <summary>
    ''' The live document is returned. Edits made through it raise no IsChanged, but Save still
    ''' stores them.
    ''' </summary>
    Public ReadOnly Property ExData As XmlDocument
        Get
            Return c_ex
        End Get
    End Property
    Public Property Type As Integer
        Get
            Return c_type
        End Get
        Set(value As Integer)
            Change(c_type, value, "Type")
        End Set
    End Property
    Public Property Number As String
        Get
            Return c_number
        End Get
        Set(value As String)
            Change(c_number, value, "Number")
        End Set
    End Property
    ''' <summary>The document's day: a receipt's date and time (FillByDocument) gives its day, as the forms show it.</summary>
    Public Property [Date] As Date
        Get
            Return c_date
        End Get
        Set(value As Date)
            ' The time is dropped, so a value of 14:30 on some day is kept as midnight of that
            ' day.
            Change(c_date, value.Date, "Date")
        End Set
    End Property
    ''' <summary>Date the document counts from in the settlements; Nothing when not set.</summary>
    Public Property ApplyDate As Date
        Get
            Return c_apply
        End Get
        Set(value As Date)
            ' Assigning the default Date clears the apply date; Save then writes NULL.
            Change(c_apply, value, "ApplyDate")
        End Set
    End Property
    Public Property Contract As Integer
        Get
            Return c_contract
        End Get
        Set(value As Integer)
            Change(c_contract, value, "Contract")
        End Set
    End Property
    Public Property Summ As Double
        Get
            Return c_summ
        End Get
        Set(value As Double)
            Change(c_summ, value, "Summ")
        End Set
    End Property
    Public Property Nalog As Double
        Get
            Return c_nalog
        End Get
        Set(value As Double)
            Change(c_nalog, value, "Nalog")
        End Set
    End Property
    Public Property Comment As String
        Get
            Return c_comment
        End Get
        Set(value As String)
            Change(c_comment, value, "Comment")
        End Set
    End Property
    Public Property IsEDO As Boolean
        Get
            Return c_edo
        End Get
        Set(value As Boolean)
            Change(c_edo, value, "IsEDO")
        End Set
    End Property
    Public Property Link As Guid
        Get
            Return c_link
        End Get
        Set(value As Guid)
            Change(c_link, value, "Link")
        End Set
    End Property
    Public Property LinkEx As Guid
        Get
            Return c_linkex
        End Get
        Set(value As Guid)
            Change(c_linkex, value, "LinkEx")
        End Set
    End Property

    Public Function GetEx(name As String, Optional def As String = "") As String
        ' Takes the first child of data with that name; when it is missing, def is returned.
        Dim el = c_ex("data")(name)
        Return If(el Is Nothing, def, el.InnerText)
    End Function
    Public Sub SetEx(name As String, value As String)
        ' Creates the element when it is missing, then stores the value as its text and raises
        ' IsChanged with the element name.
        If c_ex("data")(name) Is Nothing Then c_ex("data").AppendChild(c_ex.CreateElement(name))
        c_ex("data")(name).InnerText = value
        RaiseEvent IsChanged(Me, name)
    End Sub

    ''' <summary>A new document keeps the count until Save; a stored one writes it at once.</summary>
    Public Function SetFilesCount(count As Integer) As Boolean
        ' For a stored document the count is written at once. If that fails, the old count is kept
        ' and False is returned. A new document only keeps the count, and Save writes it as
        ' indFiles.
        If Not c_isnew Then
            Database.Session.Execute("update [dbo].[ExternalDocuments] set [indFiles] = " & count & " where [indID] = " & c_id)
            If Database.Session.LastException IsNot Nothing Then Return False
        End If
        c_files = count
        Return True
    End Function

    Public Function GetDefinition() As ExternalDocumentType
        ' The first registered type whose ID equals c_type, or Nothing for an unknown type.
        Return (From t As ExternalDocumentType In Externals.ExternalTypes Where t.ID = c_type).FirstOrDefault
    End Function

    ''' <summary>Opens the type's editor; "all" is needed to create, anything but "no" to open.</summary>
    Public Function OpenMe() As Boolean
        Dim def = GetDefinition()
        ' The right key is "buh_ext_" followed by the type number.
        Dim r = pos.Rights.GetRight("buh_ext_" & c_type)
        ' Access is refused for an unknown type, for the right "no", or for a new document unless
        ' the right is "all".
        If def Is Nothing OrElse r = "no" OrElse (c_isnew And r <> "all") Then
            taa.ui.UI.Error("Нет доступа к данному виду документов")
            Return False
        End If
        Return def.Edit(Me)
    End Function

    ''' <summary>
    ''' PreSave handlers may cancel. The number must be unique per contract and type within the day
    ''' or year that the type's CheckNumberDublicates names.
    ''' </summary>
    Public Function Save(Optional connection As SqlConnection = Nothing) As Boolean
        Dim cancel As Boolean = False
        RaiseEvent PreSave(cancel)
        If cancel Then Return False
        Dim def = GetDefinition()
        ' The duplicate check runs only when the number is non-empty, the type is known and its
        ' mode is not cdNone.
        If c_number <> "" AndAlso def IsNot Nothing AndAlso def.CheckNumberDublicates <> ExternalDocumentType.CheckDublicatesMode.cdNone Then
            ' cdPerDate compares the calendar day of indDate; any other mode compares the year.
            Dim period = If(def.CheckNumberDublicates = ExternalDocumentType.CheckDublicatesMode.cdPerDate,
                            "cast([indDate] as date) = " & classSQLCollection.GetSQLLikeValue(c_date.Date),
                            "year([indDate]) = " & c_date.Year)
            ' The document's own row is excluded by indID; while the document is new, c_id is 0.
            Dim n = Database.Session.ExecuteScalar("select count(*) from [dbo].[ExternalDocuments] where [indType] = " & c_type &
                " and [indContract] = " & c_contract & " and [indNumber] = " & classSQLCollection.GetSQLLikeValue(c_number) &
                " and [indID] <> " & c_id & " and " & period, False, connection)
            ' A Nothing result, as from a failed query, does not block the save.
            If n IsNot Nothing AndAlso CInt(n) > 0 Then
                taa.ui.UI.Error("Документ с номером " & c_number & " по этому договору уже зарегистрирован")
                Return False
            End If
        End If
        Dim s As New classSQLCollection
        With s
            .Add("indGUID", c_guid)
            .Add("indType", c_type)
            .Add("indNumber", c_number)
            .Add("indDate", c_date)
            ' CObj makes the If return Object, so an unset apply date or an empty link is passed
            ' as Nothing and stored as NULL.
            .Add("indApplyDate", If(c_apply = Nothing, Nothing, CObj(c_apply)))
            .Add("indContract", c_contract)
            .Add("indSumm", c_summ)
            .Add("indNalog", c_nalog)
            .Add("indComment", c_comment)
            .Add("indEDO", c_edo)
            .Add("indLink", If(c_link = Guid.Empty, Nothing, CObj(c_link)))
            .Add("indLinkEx", If(c_linkex = Guid.Empty, Nothing, CObj(c_linkex)))
            .Add("indFiles", c_files)
            ' The whole extra-data XML is stored as text.
            .Add("indEx", c_ex.InnerXml)
        End With
        If c_isnew Then
            ' The insert returns the new key through @@IDENTITY. The ID, author and IsNew change
            ' only when no exception was recorded.
            Dim id = Database.Session.ExecuteScalar("insert into [dbo].[ExternalDocuments]" & s.InsertData & " SELECT @@IDENTITY", False, connection)
            If Database.Session.LastException IsNot Nothing Then Return False
            c_id = CInt(id)
            ' The author is set in memory from the current login; indAuthor is not in the column
            ' list above.
            c_author = Database.Session.CurrentLogin.Login
            c_isnew = False
            RaiseEvent ObjectCreated(Me)
        Else
            Database.Session.Execute("update [dbo].[ExternalDocuments]" & s.UpdateData & " where [indID] = " & c_id, False, connection)
            If Database.Session.LastException IsNot Nothing Then Return False
        End If
        ' Stored tax lines are replaced only when NalogLines was set; Nothing leaves them
        ' untouched. If this batch fails, False is returned even though the document row was
        ' already written.
        If NalogLines IsNot Nothing Then
            Dim sqls As New Specialized.StringCollection From {"delete from [dbo].[ExternalDocumentNalogs] where [ednDocument] = " & c_id}
            For Each l In NalogLines
                Dim ls As New classSQLCollection
                ls.Add("ednDocument", c_id) : ls.Add("ednStavka", l.Stavka) : ls.Add("ednSumm", l.Summ) : ls.Add("ednNalog", l.Nalog)
                sqls.Add("insert into [dbo].[ExternalDocumentNalogs]" & ls.InsertData)
            Next
            If Not Database.Session.ExecuteCollection(sqls) Then Return False
            ' Cleared after success, so the next Save does not rewrite the same lines.
            NalogLines = Nothing
        End If
        Return True
    End Function

    Private Sub ReloadState()
        ' Rereads only indApplyed, the field that the type's posting changes; other fields in
        ' memory are kept.
        Dim v = Database.Session.ExecuteScalar("select [indApplyed] from [dbo].[ExternalDocuments] where [indID] = " & c_id)
        c_applyed = If(v Is Nothing OrElse IsDBNull(v), Nothing, CDate(v))
    End Sub

    Public Function Accept() As Boolean
        ' Needs a known Type, because GetDefinition's result is used without a check.
        Dim res = GetDefinition().Accept(Me)
        ' The state is reloaded on success and on failure alike, so IsAccepted follows the
        ' database either way.
        ReloadState()
        If Not res.isOK Then
            pos.frmCompleteErrors.ShowErrors(res.exceptions)
            Return False
        End If
        RaiseEvent Locked()
        Return True
    End Function

    Public Function UnAccept() As Boolean
        ' Mirrors Accept: the type unposts, the state is reloaded, errors are shown, and UnLocked
        ' is raised only on success.
        Dim res = GetDefinition().UnAccept(Me)
        ReloadState()
        If Not res.isOK Then
            pos.frmCompleteErrors.ShowErrors(res.exceptions)
            Return False
        End If
        RaiseEvent UnLocked()
        Return True
    End Function
End Class
