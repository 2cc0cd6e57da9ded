' Represents one row of the OrderDocuments table. It is loaded through LoadInfo, tracks edits in
' its property setters, and is written back by Save using the statement that SaveSQL builds,
' either an INSERT or an UPDATE depending on c_IsNew. Linked orders are held in a Collection
' filled from OrderDocumentLinks. SubcontractSet, MakeOutput and the key calculations all walk
' that collection. MakeOutput and MakeReturn raise global events so handlers can add SQL
' statements or cancel, then append this class's own updates and run the whole batch in one
' ExecuteCollection call.
Imports lordetra.ui

Public Class OrderDocument

    Public Function AddLink(ord As Order) As Boolean
        Return AddLink(ord.ID)
    End Function
    ''' <summary>
    ''' Creates a new link row pointing from order id to this document. Me.ID stays 0 until the
    ''' document has been saved or loaded, so links should be added after Save. The link enters the
    ''' in-memory collection only when its own Save succeeds.
    ''' </summary>
    Public Function AddLink(id As Integer) As Boolean
        Dim l As New OrderDocumentLink(0)
        With l
            .Order = id
            .Document = Me.ID
            If .Save Then
                ' Collection.Add uses the link ID as a string key, so adding an ID that is already
                ' present throws.
                c_linked.Add(l, .ID)
                Return True
            Else
                Return False
            End If
        End With
    End Function


    ''' <summary>
    ''' Joins contract, "/", number and the formatted document date. For example, contract 15 and
    ''' number 42 give "15/42 от " followed by the date text from DateForDocuments.
    ''' </summary>
    Public ReadOnly Property SubcontractDefaultString As String
        Get
            Return Me.Contract & "/" & Me.Number & " от " & pos.Services.DateForDocuments(Me.Date)
        End Get
    End Property
    Public Function SubcontractSet() As Boolean
        Return SubcontractSet(SubcontractDefaultString)
    End Function
    ''' <summary>
    ''' Loads links on demand, then writes data into the "subcontract" extended value of every
    ''' linked order. Orders that already hold the same text are not saved again. The first failed
    ''' save returns False, and orders saved before it keep the new value. With no links the loop
    ''' does nothing and the result is True.
    ''' </summary>
    Public Function SubcontractSet(data As String) As Boolean
        If Links.Count = 0 Then
            If Not ReFillLinks() Then
                Return False
            End If
        End If
        For Each l As OrderDocumentLink In Links
            Dim o As New Order(l.Order)
            If o.GetEx("subcontract", "") <> data Then
                With o
                    .SetEx("subcontract", data)
                    If Not .Save Then
                        Return False
                    End If
                End With
            End If
        Next
        Return True
    End Function
    Public Function GetSum() As Double
        ' Reads the total from the shop_OrderDocumentsSumm source for this document's ID.
        ' GetNalogSum below reads a second column of the same row.
        Return Program.Session.ExecuteScalar("select [odlSumm] from [dbo].[shop_OrderDocumentsSumm] where [odlDocument] = " & Me.ID)
    End Function
    Public Function GetNalogSum() As Double
        Return Program.Session.ExecuteScalar("select [odlNalogSumm] from [dbo].[shop_OrderDocumentsSumm] where [odlDocument] = " & Me.ID)
    End Function

#Region " Links "

    ''' <summary>
    ''' The collection is replaced before the query runs, so if the reader cannot be opened, Links
    ''' is left empty and the result is False.
    ''' </summary>
    Public Function ReFillLinks() As Boolean
        c_linked = New Collection
        Dim r As services.SessionReader = Program.Session.ExecuteReader(String.Format("select * from OrderDocumentLinks where odlDocument = {0}", c_oddID), False)
        If r Is Nothing Then
            Return False
        End If
        Do While r.Read
            Dim l As New OrderDocumentLink(r)
            c_linked.Add(l, l.ID)
        Loop
        r.Close()
        Return True
    End Function

    ''' <summary>
    ''' Linked OrderDocumentLink objects, keyed by link ID. The collection stays empty until AddLink
    ''' or ReFillLinks fills it.
    ''' </summary>
    Private c_linked As New Collection
    Public ReadOnly Property Links As Collection
        Get
            Return c_linked
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Starts True and is cleared only at the end of LoadInfo. While it is True, setters assign
    ''' values without setting c_Changed or raising IsChanged. Documents built through InitNew never
    ''' run LoadInfo, so they are not change-tracked unless reloaded.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' Set only by InitNew and cleared after a successful insert in Save. SaveSQL uses it to choose
    ''' between INSERT and UPDATE.
    ''' </summary>
    Private c_IsNew As Boolean = False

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

    Private c_oddID As Integer
    ''' <summary>
    ''' A fresh GUID is generated for every instance; LoadInfo overwrites it for stored rows.
    ''' </summary>
    Private c_oddGUID As Guid = Guid.NewGuid
    Private c_oddType As Integer
    Private c_oddScope As Integer
    Private c_oddNumber As Integer = 0
    Private c_oddRS As Integer
    Private c_oddContract As Integer
    Private c_oddDate As Date = Now
    Private c_oddCreated As Date = Now
    ''' <summary>
    ''' Defaults are evaluated when the object is constructed. For new documents, SaveSQL resets the
    ''' creation time and author again at insert time.
    ''' </summary>
    Private c_oddAuthor As String = Program.Session.CurrentLogin.Login
    ''' <summary>
    ''' Extended XML with a "data" root element. It is Nothing until InitNew or LoadInfo assigns it,
    ''' and GetEx, SetEx, Ex and SaveSQL all depend on it.
    ''' </summary>
    Private c_oddEx As Xml.XmlDocument
    ''' <summary>
    ''' Date Nothing is Date.MinValue. MakeOutput and MakeReturn compare against it to mean "not yet
    ''' output".
    ''' </summary>
    Private c_oddOutputed As Date = Nothing
    Private c_oddOutputUser As String = Nothing
    Private c_oddScanLink As String = Nothing
    Private c_oddVersion As Integer = 0
    Private c_oddReturnedSigned As Date = Nothing
    Private c_oddAccepted As Date = Nothing
    Private c_oddBranding As Integer = 0

    Public ReadOnly Property ID As Integer
        Get
            Return c_oddID
        End Get
    End Property

    ''' <summary>
    ''' Every tracked setter follows the same pattern: skip when the value is equal, mark the object
    ''' changed and raise IsChanged with the column name unless loading, then assign. Because of
    ''' this order, handlers of IsChanged still read the old value.
    ''' </summary>
    Public Property GUID As Guid
        Get
            Return c_oddGUID
        End Get
        Set(value As Guid)
            If c_oddGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "oddGUID")
                End If
                c_oddGUID = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Looks up the type in Program.DocumentTypes by its number as a string and returns Nothing if
    ''' it is not registered. SaveSQL dereferences the result directly, so the type must be
    ''' registered before saving.
    ''' </summary>
    Public Function TypeDefinition() As DocumentType
        If Program.DocumentTypes.Contains(CStr(c_oddType)) Then
            Return CType(Program.DocumentTypes(CStr(c_oddType)), DocumentType)
        Else
            Return Nothing
        End If
    End Function
    Public Property Type As Integer
        Get
            Return c_oddType
        End Get
        Set(value As Integer)
            If c_oddType <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "oddType")
                End If
                c_oddType = value
            End If
        End Set
    End Property
    Public Property Version As Integer
        Get
            Return c_oddVersion
        End Get
        Set(value As Integer)
            If c_oddVersion <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "oddVersion")
                End If
                c_oddVersion = value
            End If
        End Set
    End Property
    Public Property Number As Integer
        Get
            Return c_oddNumber
        End Get
        Set(value As Integer)
            If c_oddNumber <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "oddNumber")
                End If
                c_oddNumber = value
            End If
        End Set
    End Property
    Public Property [Date] As Date
        Get
            Return c_oddDate
        End Get
        Set(value As Date)
            If c_oddDate <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "oddDate")
                End If
                c_oddDate = value
            End If
        End Set
    End Property
    Public ReadOnly Property CreateDate As Date
        Get
            Return c_oddCreated
        End Get
    End Property
    Public Property Author As String
        Get
            Return c_oddAuthor
        End Get
        Set(value As String)
            If c_oddAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "oddAuthor")
                End If
                c_oddAuthor = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creates the child element under "data" when missing, then replaces its text. This path does
    ''' not set c_Changed or raise IsChanged. The name must be a valid XML element name for
    ''' CreateElement to accept it.
    ''' </summary>
    Public Sub SetEx(name As String, Value As String)
        If c_oddEx("data").Item(name) Is Nothing Then
            c_oddEx("data").AppendChild(c_oddEx.CreateElement(name))
        End If
        c_oddEx("data")(name).InnerText = Value
    End Sub
    ''' <summary>
    ''' Returns def when the element is absent. A present but empty element returns an empty string
    ''' instead.
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "") As String
        If c_oddEx("data").Item(name) Is Nothing Then
            Return def
        Else
            Return c_oddEx("data")(name).InnerText
        End If
    End Function
    Public Property Ex As Xml.XmlDocument
        Get
            Return c_oddEx
        End Get
        Set(value As Xml.XmlDocument)
            ' Equality is judged by serialized InnerXml, so a different XmlDocument instance with
            ' identical content is ignored.
            If c_oddEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "oddEx")
                End If
                c_oddEx = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Builds an UPDATE that stamps the output time and login on the server side through getdate()
    ''' and suser_sname(), rather than using client values.
    ''' </summary>
    Public Function GetCompleteSQL() As String
        Dim sqlc As New services.SQL.classSQLCollection
        With sqlc

            .Add("oddOutputed", "getdate()", True)
            .Add("oddOutputUser", "suser_sname()", True)

        End With

        Return "update [dbo].[OrderDocuments] " & sqlc.UpdateData & " where [oddID] = " & ID
    End Function
    ''' <summary>
    ''' Clears the output, return and acceptance columns and bumps the version on the server. For
    ''' example, version 3 becomes 4. MakeReturn uses this to undo the effect of MakeOutput.
    ''' </summary>
    Public Function GetUNCompleteSQL() As String
        Dim sqlc As New services.SQL.classSQLCollection
        With sqlc

            .Add("oddOutputed", "NULL", True)
            .Add("oddOutputUser", "NULL", True)
            .Add("oddReturned", "NULL", True)
            .Add("oddReturnedAuthor", "NULL", True)
            .Add("oddAccepted", "NULL", True)
            .Add("oddAcceptor", "NULL", True)
            .Add("oddVersion", "oddVersion + 1", True)

        End With

        Return "update [dbo].[OrderDocuments] " & sqlc.UpdateData & " where [oddID] = " & ID
    End Function

    ''' <summary>
    ''' Returning requires a live connection, no acceptance mark and an existing output mark.
    ''' Handlers of OnDocumentReturn may add statements to e.sqls or cancel. On cancel the handler
    ''' statements still run, but the reset from GetUNCompleteSQL is not added. In-memory fields are
    ''' not reloaded afterwards.
    ''' </summary>
    Public Function MakeReturn() As Boolean
        If Not Program.Session.CheckConnection Then
            Return False
        End If
        Dim t As DocumentType = CType(Program.DocumentTypes(CStr(Me.Type)), DocumentType)
        If IsAccepted Then
            UI.Warning("Документ был принят бухгалтерией. Возврат документа возможен только после аннулирования пометки о приеме документа. Обратитесь в бухаглтерию.")
            Return False
        End If
        ' Outputed equals Date.MinValue here, which LoadInfo sets when oddOutputed is NULL.
        If Outputed = Nothing Then
            UI.Alert("Документ еще не имеет отметке о выдаче")
            Return False
        End If
        Dim c As New Contract(c_oddContract)
        Dim e As New GlobalEvents.DocumentEventArgs With {
                .document = Me,
                .contract = c
            }
        GlobalEvents.OnDocumentReturn(e)
        If Not e.cancel Then
            e.sqls.Add(GetUNCompleteSQL)
        End If
        Return Program.Session.ExecuteCollection(e.sqls, False)
    End Function

    ''' <summary>
    ''' Marks the document as output after validation. It reloads an unnumbered document, rejects
    ''' documents whose linked orders belong to other contracts, and rejects documents already
    ''' output. It then lets OnDocumentOutput handlers contribute SQL or cancel with errors, and
    ''' runs all collected statements in one batch before reloading.
    ''' </summary>
    Public Function MakeOutput() As Boolean

        If Not Program.Session.CheckConnection Then
            Return False
        End If

        ' The number is produced by a server function during insert and Save does not read it
        ' back. A freshly saved document therefore shows 0 until QuickReload fetches the stored
        ' row.
        If Me.Number = 0 Then
            QuickReload()
        End If

        ' Counts linked orders whose contract differs from this document's. Any count above zero
        ' blocks output.
        Dim cntallcontract As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[OrderDocumentLinks]
inner join Orders on ordID = [odlOrder] where [odlDocument] = " & Me.ID & " and ordContract <> " & Me.Contract, False)
        If cntallcontract > 0 Then
            UI.Error(String.Format("Документ не может быть сформирован на основании реализаций по разным договорам. Необходимо указать во всех реализациях договор №<b>{0}</b> или исключить реализации по другим договорам из документа.", Me.Contract))
            Return False
        End If

        Dim t As DocumentType = CType(Program.DocumentTypes(CStr(Me.Type)), DocumentType)

        If Not Me.Outputed = Nothing Then
            UI.Alert("Документ уже отписан")
            Return False
        End If

        Dim c As New Contract(c_oddContract)

        Dim e As New GlobalEvents.DocumentEventArgs With {
                .document = Me,
                .contract = c
            }
        GlobalEvents.OnDocumentOutput(e)

        If Not e.cancel Then

            Dim cc As New Contract(Me.Contract)
            ' Unless the contract's "signdocs" extended value is exactly the text "True", the
            ' document is also marked as returned at the moment of output.
            If cc.GetEx("signdocs", "") <> "True" Then
                e.sqls.Add("update [dbo].[OrderDocuments] set [oddReturned] = getdate(), [oddReturnedAuthor] = suser_sname() where [oddID] = " & ID)
            End If

            ' Added after the handler statements and the optional return mark, so the output stamp
            ' runs last in the batch.
            e.sqls.Add(GetCompleteSQL)
        Else
            ' A cancelled event shows the handlers' collected exceptions and stops before any SQL
            ' is executed.
            pos.frmCompleteErrors.ShowErrors(e.exeptions)
            Return False
        End If

        If Program.Session.ExecuteCollection(e.sqls, False) Then
            ' Refreshes the fields so that Outputed, OutputUser and Version reflect the
            ' server-side values just written.
            Me.QuickReload()
            Return True
        Else
            Return False
        End If

    End Function

    Public Property Outputed As Date
        Get
            Return c_oddOutputed
        End Get
        Set(value As Date)
            If c_oddOutputed <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "oddOutputed")
                End If
                c_oddOutputed = value
            End If
        End Set
    End Property
    Public Property OutputUser As String
        Get
            Return c_oddOutputUser
        End Get
        Set(value As String)
            If c_oddOutputUser <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "oddOutputUser")
                End If
                c_oddOutputUser = value
            End If
        End Set
    End Property
    Public Property ScanLink As String
        Get
            Return c_oddScanLink
        End Get
        Set(value As String)
            If c_oddScanLink <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "oddScanLink")
                End If
                c_oddScanLink = value
            End If
        End Set
    End Property

    Public Property RS As Integer
        Get
            Return c_oddRS
        End Get
        Set(value As Integer)
            If c_oddRS <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "oddRS")
                End If
                c_oddRS = value
            End If
        End Set
    End Property
    Public Property Contract As Integer
        Get
            Return c_oddContract
        End Get
        Set(value As Integer)
            If c_oddContract <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "oddContract")
                End If
                c_oddContract = value
            End If
        End Set
    End Property
    Public ReadOnly Property SignDate As Date
        Get
            Return c_oddReturnedSigned
        End Get
    End Property
    ''' <summary>
    ''' True whenever oddReturned held a value at the last load. SetSigned and SetUnSigned change
    ''' that column only in the database.
    ''' </summary>
    Public ReadOnly Property IsSigned As Boolean
        Get
            Return c_oddReturnedSigned <> Nothing
        End Get
    End Property

    Public ReadOnly Property AcceptDate As Date
        Get
            Return c_oddAccepted
        End Get
    End Property
    Public ReadOnly Property IsAccepted As Boolean
        Get
            Return c_oddAccepted <> Nothing
        End Get
    End Property
    ''' <summary>
    ''' Unlike the other setters, this one does not compare values, set c_Changed or raise
    ''' IsChanged.
    ''' </summary>
    Public Property Branding As Integer
        Get
            Return c_oddBranding
        End Get
        Set(value As Integer)
            c_oddBranding = value
        End Set
    End Property


    ''' <summary>
    ''' Copies one reader row into the fields. Nullable date columns map to Nothing, while a NULL
    ''' scan link leaves the previous value in place. oddEx must hold parseable XML or LoadXml
    ''' throws. Clearing c_Loading at the end turns change tracking on.
    ''' </summary>
    Private Sub LoadInfo(reader As services.SessionReader)
        c_oddID = reader("oddID")
        c_oddGUID = reader("oddGUID")
        c_oddType = reader("oddType")
        c_oddScope = reader("oddScope")
        c_oddNumber = reader("oddNumber")
        c_oddDate = reader("oddDate")
        c_oddCreated = reader("oddCreated")
        c_oddAuthor = reader("oddAuthor")
        c_oddVersion = reader("oddVersion")
        c_oddContract = reader("oddContract")
        c_oddRS = reader("oddRS")
        c_oddEx = New Xml.XmlDocument
        c_oddEx.LoadXml(reader("oddEx"))
        If Not IsDBNull(reader("oddOutputed")) Then
            c_oddOutputed = reader("oddOutputed")
            c_oddOutputUser = reader("oddOutputUser")
        Else
            c_oddOutputed = Nothing
            c_oddOutputUser = Nothing
        End If
        If Not IsDBNull(reader("oddScanLink")) Then
            c_oddScanLink = reader("oddScanLink")
        End If
        If Not IsDBNull(reader("oddReturned")) Then
            c_oddReturnedSigned = reader("oddReturned")
        Else
            c_oddReturnedSigned = Nothing
        End If
        If Not IsDBNull(reader("oddAccepted")) Then
            c_oddAccepted = reader("oddAccepted")
        Else
            c_oddAccepted = Nothing
        End If
        c_oddBranding = reader("oddBranding")
        c_Loading = False
    End Sub

    ''' <summary>
    ''' Stamps the return time and login on the server. Success means Session.LastException is empty
    ''' after Execute. The object's SignDate and IsSigned update only after a reload.
    ''' </summary>
    Public Function SetSigned() As Boolean
        Dim sqlu As New services.SQL.classSQLCollection
        With sqlu
            .Add("[oddReturned]", "getdate()", True)
            .Add("oddReturnedAuthor", "suser_sname()", True)
        End With
        Program.Session.Execute("update [dbo].[OrderDocuments] " & sqlu.UpdateData & " where [oddID] = " & ID, False)
        Return Program.Session.LastException Is Nothing
    End Function
    ''' <summary>
    ''' Counterpart of SetSigned: writes Nothing into the same two columns, with success judged the
    ''' same way.
    ''' </summary>
    Public Function SetUnSigned() As Boolean
        Dim sqlu As New services.SQL.classSQLCollection
        With sqlu
            .Add("[oddReturned]", Nothing, False)
            .Add("oddReturnedAuthor", Nothing, False)
        End With
        Program.Session.Execute("update [dbo].[OrderDocuments] " & sqlu.UpdateData & " where [oddID] = " & ID, False)
        Return Program.Session.LastException Is Nothing
    End Function

    ''' <summary>
    ''' The reader must already be positioned on a row of OrderDocuments.
    ''' </summary>
    Public Sub New(reader As services.SessionReader)
        LoadInfo(reader)
    End Sub
    ''' <summary>
    ''' Starts an unsaved document with an empty "data" element so GetEx and SetEx work immediately.
    ''' </summary>
    Private Sub InitNew()
        c_IsNew = True
        c_oddEx = New Xml.XmlDocument
        c_oddEx.LoadXml("<data />")
    End Sub


    ''' <summary>
    ''' Takes the account from the contract's own RS; the overload below lets the caller choose a
    ''' different account.
    ''' </summary>
    Public Sub New(contract As Contract)
        InitNew()
        c_oddContract = contract.ID
        c_oddRS = contract.RS
    End Sub
    Public Sub New(contract As Contract, rs As OrganisationRS)
        InitNew()
        c_oddContract = contract.ID
        c_oddRS = rs.ID
    End Sub
    ''' <summary>
    ''' Silently keeps the current fields when the query fails or no row matches the ID.
    ''' </summary>
    Public Sub QuickReload()
        Dim rd As services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [OrderDocuments] WHERE oddID = " & Me.ID, False)
        If rd Is Nothing Then
            Return
        End If
        If rd.Read Then
            LoadInfo(rd)
        End If
        rd.Close()
    End Sub
    ''' <summary>
    ''' An id of 0 creates a new document. For any other id, a missing row leaves the defaults in
    ''' place, with ID 0 and IsNew False. The optional connection is passed through to
    ''' ExecuteReader.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            InitNew()
        Else
            Dim q As String = "SELECT * FROM [OrderDocuments] WHERE oddID = " & id
            Dim rd As services.SessionReader = Program.Session.ExecuteReader(q, False, connection)
            If rd Is Nothing Then
                Return
            End If
            If rd.Read Then
                LoadInfo(rd)
            End If
            rd.Close()
        End If
    End Sub

    Public Event IsChanged(sender As Object, prop As String)
    Public Event Created(sender As Object)
    Public Event Saved(sender As Object)

    ''' <summary>
    ''' Builds the full column list for either INSERT or UPDATE. On insert, the number comes from
    ''' the server function dbo.shop_doc_getnumber, using the scope, the firm of the account, the
    ''' document date, the numeration scope and a subdivision code. That code is used only at the
    ''' byscopeandsubdevision level and is empty otherwise.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sqlc As New services.SQL.classSQLCollection
        With sqlc

            .Add("oddGUID", c_oddGUID)

            .Add("oddType", c_oddType)
            .Add("oddScope", TypeDefinition.NumberScopeID)
            .Add("oddBranding", c_oddBranding)
            If IsNew Then
                Dim d As String = ""
                If TypeDefinition.NumerationLevel = DocumentType.NumerationLevels.byscopeandsubdevision Then
                    d = DevisionServices.CurrentDevision.SubDevision
                End If
                .Add("oddDevision", d)
                Dim rs As New OrganisationRS(c_oddRS)
                .Add("oddNumber", "dbo.shop_doc_getnumber(" & TypeDefinition.NumberScopeID & ", " & rs.Firm & ", '" & c_oddDate & "'," & TypeDefinition.NumerationScope & ", '" & d & "')", True)
                c_oddCreated = Now
                c_oddAuthor = Program.Session.CurrentLogin.Login
                ' A new document starts with oddReturned set to its date, except official types on
                ' a contract whose "signdocs" value is "True". Those start unreturned.
                If TypeDefinition.IsOfficial And Contract > 0 Then
                    Dim cc As New Contract(Me.Contract)
                    If cc.GetEx("signdocs", "") <> "True" Then
                        .Add("[oddReturned]", c_oddDate)
                    End If
                Else
                    .Add("[oddReturned]", c_oddDate)
                End If


            Else
                ' On update, a zero number is left out so the stored number is not overwritten.
                If c_oddNumber > 0 Then
                    .Add("oddNumber", c_oddNumber)
                End If
            End If

            .Add("oddDate", c_oddDate)
            .Add("oddEx", c_oddEx.InnerXml)

            .Add("oddOutputed", c_oddOutputed)
            .Add("oddOutputUser", c_oddOutputUser)
            .Add("oddScanLink", c_oddScanLink)

            .Add("oddContract", c_oddContract)
            .Add("oddRS", c_oddRS)

        End With

        If c_IsNew Then
            ' SELECT @@IDENTITY makes the insert return the new key, which Save reads through
            ' ExecuteScalar.
            Return "INSERT INTO [OrderDocuments]" & sqlc.InsertData & " SELECT @@IDENTITY"
        Else
            Return "UPDATE [OrderDocuments]" & sqlc.UpdateData & " WHERE oddID = " & Me.c_oddID
        End If
    End Function

    ''' <summary>
    ''' Executes the statement from SaveSQL and judges success by Session.LastException. On insert
    ''' it stores the returned ID, clears IsNew and raises Created; on update it raises Saved.
    ''' </summary>
    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim query As String = SaveSQL()
        If c_IsNew Then
            c_oddID = Program.Session.ExecuteScalar(query, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent Created(Me)
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(query, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent Saved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns 0 for empty text. Otherwise x86 selects between String.GetHashCode and
    ''' HashCode.GetHashCode32. The two functions give different numbers for the same text, so keys
    ''' from the two modes do not match.
    ''' </summary>
    Private Function Key(src As String, x86 As Boolean) As Integer
        If src = "" Then
            Return 0
        Else
            If Not x86 Then
                Return src.GetHashCode
            Else
                Return lordetra.services.HashCode.GetHashCode32(src)
            End If
        End If
    End Function
    ''' <summary>
    ''' Shared by CalculateKey and CalculateKey2, so a cached value may come from either method.
    ''' </summary>
    Private c_keycache As String = ""
    ''' <summary>
    ''' With forcecache False, a cached key is returned; the default True always recomputes. For
    ''' every print-visible item with a positive count in each linked order, it hashes the name plus
    ''' the count and adds the hash to a Long. Addition makes the result independent of item order.
    ''' Any order whose items cannot be filled yields "". The absolute sum is padded to 13 digits,
    ''' so -123456 becomes "0000000123456".
    ''' </summary>
    Public Function CalculateKey(Optional forcecache As Boolean = True, Optional x86 As Boolean = False) As String
        If Not forcecache And Not c_keycache = "" Then
            Return c_keycache
        End If
        If Not c_linked Is Nothing Then
            If c_linked.Count = 0 Then
                If Not ReFillLinks() Then
                    Return ""
                End If
            End If
        Else
            If Not ReFillLinks() Then
                Return ""
            End If
        End If
        Dim h As Long = 0
        For Each cl As OrderDocumentLink In Links
            Dim c As New Order(cl.Order)
            If c.FillItems Then
                For Each i As OrderEntry In c.Items
                    If i.PrintVisible Then
                        If i.Count > 0 Then
                            ' The count is formatted with two decimals, so item "Box" with count
                            ' 2.5 gives "Box2.50". The decimal separator follows the current
                            ' culture.
                            Dim d As String = i.Name & Format(CSng(i.Count), "0.00")
                            Dim ik As Integer = Key(d, x86)
                            h += ik
                        End If
                    End If
                Next
            Else
                Return ""
            End If
        Next
        GC.Collect()
        GC.WaitForPendingFinalizers()
        c_keycache = Format(Math.Abs(h), "0000000000000")
        Return c_keycache
    End Function
    ''' <summary>
    ''' Same walk and padding as CalculateKey, but each text is hashed with CRC32HashI and summed in
    ''' a Double. It writes the same c_keycache field.
    ''' </summary>
    Public Function CalculateKey2(Optional forcecache As Boolean = True, Optional x86 As Boolean = False) As String
        If Not forcecache And Not c_keycache = "" Then
            Return c_keycache
        End If
        If Not c_linked Is Nothing Then
            If c_linked.Count = 0 Then
                If Not ReFillLinks() Then
                    Return ""
                End If
            End If
        Else
            If Not ReFillLinks() Then
                Return ""
            End If
        End If
        Dim h As Double = 0
        For Each cl As OrderDocumentLink In Links
            Dim c As New Order(cl.Order)
            If c.FillItems Then
                For Each i As OrderEntry In c.Items
                    If i.PrintVisible Then
                        If i.Count > 0 Then
                            Dim d As String = i.Name & Format(CSng(i.Count), "0.00")
                            Dim ik As Double = services.Protect.CRC32HashI(d)
                            h += ik
                        End If
                    End If
                Next
            Else
                Return ""
            End If
        Next
        GC.Collect()
        GC.WaitForPendingFinalizers()
        c_keycache = Format(Math.Abs(h), "0000000000000")
        Return c_keycache
    End Function

End Class
