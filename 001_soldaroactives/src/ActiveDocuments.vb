' Keeps one row of the ActiveDocuments table in memory. The constructors load it by numeric ID, by
' GUID or from an open reader, all through LoadInfo, or start a new record when the key is 0 or
' Guid.Empty. Most property setters mark the object changed and raise IsChanged unless a load is
' in progress, and Save runs the INSERT or UPDATE text built by SaveSQL. Line items sit in a
' separate list that ReloadItems fills and that AddItem, ChangeItem and RemoveItem edit, each
' writing to the database before it touches the list. Complete and UnComplete reload the row, let
' shared-event subscribers veto or add SQL, run every statement as one collection, then reload
' again.
Imports System.Xml
Imports soldaro.services
Imports lordetra.ui
Public Class ActiveDocuments
    ''' <summary>
    ''' While True, setters store values without marking the object changed or raising IsChanged.
    ''' LoadInfo sets it back to False as its last step, and the Integer constructor clears it
    ''' directly for a new record.
    ''' </summary>
    Private c_Loading As Boolean
    Private c_Changed As Boolean
    ''' <summary>
    ''' Picks INSERT or UPDATE in SaveSQL, and makes Reload, ReloadItems, Complete and UnComplete
    ''' return early.
    ''' </summary>
    Private c_IsNew As Boolean
    ''' <summary>
    ''' Set only by LoadInfo or by the identity value Save gets back after an insert, so it stays 0
    ''' until the record exists in the database.
    ''' </summary>
    Private c_actdID As Integer
    ''' <summary>
    ''' prop carries the database column name, such as "actdType", not the property name.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)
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
            Return c_actdID
        End Get
    End Property
    Private c_actdGUID As Guid
    Public Property GUID() As Guid
        Get
            Return c_actdGUID
        End Get
        Set(ByVal Value As Guid)
            ' Each tracked setter follows this pattern. An equal value does nothing. A different
            ' value raises IsChanged before it is stored, so a handler that reads the property
            ' still sees the old value.
            If c_actdGUID <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actdGUID")
                End If
                c_actdGUID = Value
            End If
        End Set
    End Property
    Private c_actdLink As Guid
    Public Property Link() As Guid
        Get
            Return c_actdLink
        End Get
        Set(ByVal Value As Guid)
            If c_actdLink <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actdLink")
                End If
                c_actdLink = Value
            End If
        End Set
    End Property
    Private c_actdType As Integer
    Public Property Type() As Integer
        Get
            Return c_actdType
        End Get
        Set(ByVal Value As Integer)
            If c_actdType <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actdType")
                End If
                c_actdType = Value
            End If
        End Set
    End Property
    Private c_actdDevision As Integer
    Public Property Devision() As Integer
        Get
            Return c_actdDevision
        End Get
        Set(value As Integer)
            c_actdDevision = value
        End Set
    End Property
    Private c_actdContract As Integer
    Public Property Contract() As Integer
        Get
            Return c_actdContract
        End Get
        Set(ByVal Value As Integer)
            If c_actdContract <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actdContract")
                End If
                c_actdContract = Value
            End If
        End Set
    End Property
    Private c_actdInNumber As String
    Public Property InNumber() As String
        Get
            Return c_actdInNumber
        End Get
        Set(ByVal Value As String)
            ' VB's string <> treats Nothing and "" as equal, so switching between them does not
            ' count as a change.
            If c_actdInNumber <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actdInNumber")
                End If
                c_actdInNumber = Value
            End If
        End Set
    End Property
    Private c_actdDate As Date
    Public Property [Date]() As Date
        Get
            Return c_actdDate
        End Get
        Set(ByVal Value As Date)
            If c_actdDate <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actdDate")
                End If
                c_actdDate = Value
            End If
        End Set
    End Property
    Private c_actdCompleted As Date
    Public Event CompleteStateChanged()
    ''' <summary>
    ''' Shared events go to every subscriber for every instance. A handler can set cancel and fill
    ''' exceptions to veto, or add statements to sql so they run in the same collection.
    ''' </summary>
    Public Shared Event CompleteDocument(ByVal e As ActiveDocumentArgs)
    Public Shared Event UnCompleteDocument(ByVal e As ActiveDocumentArgs)
    ''' <summary>
    ''' Adds no SQL of its own, so only the statements that subscribers put into e.sql run. Passing
    ''' GUI False makes a cancellation silent.
    ''' </summary>
    Friend Sub UnComplete(Optional ByVal GUI As Boolean = True)
        Dim e As ActiveDocumentArgs = New ActiveDocumentArgs
        With e
            .doc = Me
        End With
        RaiseEvent UnCompleteDocument(e)

        If e.cancel Then
            If GUI Then pos.frmCompleteErrors.ShowErrors(e.exceptions)
        Else
            ' Reload and CompleteStateChanged happen only when ExecuteCollection reports success.
            If [Session].ExecuteCollection(e.sql, False) Then
                Reload()
                RaiseEvent CompleteStateChanged()
            End If
        End If

    End Sub
    Public Sub Complete(Optional ByVal GUI As Boolean = True)
        Dim e As ActiveDocumentArgs = New ActiveDocumentArgs
        With e
            .doc = Me
        End With
        RaiseEvent CompleteDocument(e)

        If e.cancel Then
            If GUI Then pos.frmCompleteErrors.ShowErrors(e.exceptions)
        Else
            ' This update goes after the subscribers' statements. The completion time and user
            ' come from the database server's getdate() and suser_sname(), not from the client.
            e.sql.Add("update [dbo].[ActiveDocuments] set [actdCompleted] = getdate(), [actdCompleter] = suser_sname() where [actdID] = " & ID)
            If [Session].ExecuteCollection(e.sql, False) Then
                Reload()
                RaiseEvent CompleteStateChanged()
            End If
        End If
    End Sub

    ''' <summary>
    ''' An unset value is Nothing, which for Date is Date.MinValue, and IsCompleted reads that as
    ''' not completed.
    ''' </summary>
    Public Property Completed() As Date
        Get
            Return c_actdCompleted
        End Get
        Set(ByVal Value As Date)
            If c_actdCompleted <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actdCompleted")
                End If
                c_actdCompleted = Value
            End If
        End Set
    End Property
    Private c_actdCompleter As String
    Public Property Completer() As String
        Get
            Return c_actdCompleter
        End Get
        Set(ByVal Value As String)
            If c_actdCompleter <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actdCompleter")
                End If
                c_actdCompleter = Value
            End If
        End Set
    End Property
    Private c_actdFirstCompleted As Date
    Public Property FirstCompleted() As Date
        Get
            Return c_actdFirstCompleted
        End Get
        Set(ByVal Value As Date)
            If c_actdFirstCompleted <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actdFirstCompleted")
                End If
                c_actdFirstCompleted = Value
            End If
        End Set
    End Property
    Private c_actdComment As String
    Public Property Comment() As String
        Get
            Return c_actdComment
        End Get
        Set(ByVal Value As String)
            If c_actdComment <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actdComment")
                End If
                c_actdComment = Value
            End If
        End Set
    End Property
    Private c_actdEx As XmlDocument
    Public Property Ex() As XmlDocument
        Get
            Return c_actdEx
        End Get
        Set(ByVal Value As XmlDocument)
            ' Compares the serialized XML text, so a different XmlDocument holding identical
            ' content is neither stored nor reported as a change.
            If c_actdEx.InnerXml <> Value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actdEx")
                End If
                c_actdEx = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Requires a root element named "data". On first use it creates a child element with the given
    ''' name, then sets its text, so SetEx("note", "x") on "&lt;data /&gt;" gives
    ''' "&lt;data&gt;&lt;note&gt;x&lt;/note&gt;&lt;/data&gt;". It does not set Changed, but the next
    ''' Save writes the XML because SaveSQL reads InnerXml.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        If c_actdEx("data")(name) Is Nothing Then c_actdEx("data").AppendChild(c_actdEx.CreateElement(name))
        c_actdEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' Returns def when the child element is absent. Otherwise it returns that element's InnerText,
    ''' so the result is a String even though the declared type is Object.
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "") As Object
        If c_actdEx("data")(name) Is Nothing Then Return def
        Return c_actdEx("data")(name).InnerText
    End Function
    Private c_actdAuthor As String
    Public Property Author() As String
        Get
            Return c_actdAuthor
        End Get
        Set(ByVal Value As String)
            If c_actdAuthor <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actdAuthor")
                End If
                c_actdAuthor = Value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Nullable columns map database null to Guid.Empty or Nothing, and every other column is read
    ''' directly. The extension XML is parsed into a fresh XmlDocument. This method leaves Changed,
    ''' IsNew and the item list alone.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_actdID = reader("actdID")
        c_actdGUID = reader("actdGUID")
        If Not IsDBNull(reader("actdLink")) Then c_actdLink = reader("actdLink") Else c_actdLink = System.Guid.Empty
        c_actdContract = reader("actdContract")
        c_actdType = reader("actdType")
        c_actdInNumber = reader("actdInNumber")
        c_actdDate = reader("actdDate")
        ' Nothing here becomes Date.MinValue, so IsCompleted turns False when the column is null.
        If Not IsDBNull(reader("actdCompleted")) Then c_actdCompleted = reader("actdCompleted") Else c_actdCompleted = Nothing
        If Not IsDBNull(reader("actdCompleter")) Then c_actdCompleter = reader("actdCompleter") Else c_actdCompleter = Nothing
        If Not IsDBNull(reader("actdFirstCompleted")) Then c_actdFirstCompleted = reader("actdFirstCompleted") Else c_actdFirstCompleted = Nothing
        c_actdComment = reader("actdComment")
        c_actdEx = New XmlDocument
        c_actdEx.LoadXml(reader("actdEx"))
        c_actdAuthor = reader("actdAuthor")
        c_actdDevision = reader("actdDevision")
        c_Loading = False
    End Sub
    ''' <summary>
    ''' Sets defaults and then lets LoadInfo overwrite them all. The item list starts empty and
    ''' stays empty until ReloadItems is called.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        ' A fresh GUID is the default. LoadInfo replaces it when a row loads, and a new record
        ' keeps it.
        c_actdGUID = System.Guid.NewGuid
        c_actdLink = System.Guid.Empty
        c_actdType = 0
        c_actdContract = 0
        c_actdInNumber = ""
        c_actdDate = Today
        c_actdCompleted = Nothing
        c_actdCompleter = ""
        c_actdFirstCompleted = Nothing
        c_actdComment = ""
        c_actdAuthor = ""
        c_actdDevision = soldaro.shop.DevisionServices.CurrentDevision.ID
        c_items = New List(Of ActiveDocumentsEntry)
        LoadInfo(reader)
    End Sub
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_actdGUID = System.Guid.NewGuid
        c_actdLink = System.Guid.Empty
        c_actdType = 0
        c_actdContract = 0
        c_actdInNumber = ""
        c_actdDate = Today
        c_actdCompleted = Nothing
        c_actdCompleter = ""
        c_actdFirstCompleted = Nothing
        c_actdComment = ""
        c_actdAuthor = ""
        c_actdDevision = soldaro.shop.DevisionServices.CurrentDevision.ID
        c_items = New List(Of ActiveDocumentsEntry)
        ' An id of 0 means a new record. It gets an empty "<data />" extension document so SetEx
        ' and GetEx work before the first save.
        If id = 0 Then
            c_IsNew = True
            c_Loading = False
            c_actdEx = New XmlDocument
            c_actdEx.LoadXml("<data />")
        Else
            Dim reader As SessionReader = [Session].ExecuteReader("SELECT * FROM [ActiveDocuments] WHERE actdID = " & id, False, connection)
            ' When no row matches, LoadInfo never runs, so the fields keep the defaults above and
            ' IsNew stays False.
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub
    ''' <summary>
    ''' Re-reads the row by its stored ID and overwrites every field, unsaved edits included. It
    ''' does not reset Changed and does not reload the items.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Exit Sub
        Dim reader As SessionReader = [Session].ExecuteReader("SELECT * FROM [ActiveDocuments] WHERE actdID = " & c_actdID, False, Nothing)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub
    Public Sub New(ByVal id As System.Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_actdGUID = System.Guid.NewGuid
        c_actdLink = System.Guid.Empty
        c_actdType = 0
        c_actdContract = 0
        c_actdInNumber = ""
        c_actdDate = Today
        c_actdCompleted = Nothing
        c_actdCompleter = ""
        c_actdFirstCompleted = Nothing
        c_actdComment = ""
        c_actdAuthor = ""
        c_actdDevision = soldaro.shop.DevisionServices.CurrentDevision.ID
        c_items = New List(Of ActiveDocumentsEntry)
        ' Guid.Empty plays the role that 0 plays in the Integer constructor.
        If id = System.Guid.Empty Then
            c_IsNew = True
            c_actdEx = New XmlDocument
            c_actdEx.LoadXml("<data />")
        Else
            Dim reader As SessionReader = [Session].ExecuteReader("SELECT * FROM [ActiveDocuments] WHERE actdGUID = '" & id.ToString & "'", False, connection)
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim SQL As String = SaveSQL()
        If c_IsNew Then
            c_actdID = [Session].ExecuteScalar(SQL, False, connection)
            If [Session].LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            [Session].Execute(SQL, False, connection)
            If [Session].LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' The completion columns are absent from this statement, so only Complete and UnComplete write
    ''' them. The third argument is False here, whereas Complete passes True alongside SQL
    ''' expressions such as getdate().
    ''' </summary>
    Public Function SaveSQL() As String
        With New SQL.classSQLCollection
            .Add("actdGUID", c_actdGUID, False)
            .Add("actdLink", c_actdLink, False)
            .Add("actdType", c_actdType, False)
            .Add("actdInNumber", c_actdInNumber, False)
            .Add("actdDate", c_actdDate, False)
            .Add("actdComment", c_actdComment, False)
            .Add("actdEx", c_actdEx.InnerXml, False)
            .Add("actdAuthor", c_actdAuthor, False)
            .Add("actdContract", c_actdContract, False)
            .Add("actdDevision", c_actdDevision, False)
            Dim res As String = ""
            If c_IsNew Then
                ' SELECT @@IDENTITY runs in the same batch so that Save can read the new actdID
                ' from ExecuteScalar.
                res = "INSERT INTO [ActiveDocuments]" & .InsertData & " SELECT @@IDENTITY"
            Else
                res = "UPDATE [ActiveDocuments]" & .UpdateData & " WHERE actdID = " & c_actdID
            End If
            Return res
        End With
    End Function

    ''' <summary>
    ''' Carries data between the Complete(GUI) and UnComplete(GUI) pair and the handlers of
    ''' CompleteDocument and UnCompleteDocument.
    ''' </summary>
    Public Class ActiveDocumentArgs
        Public doc As ActiveDocuments
        Public cancel As Boolean = False
        Public sql As New Specialized.StringCollection
        Public exceptions As New Specialized.StringCollection
    End Class
    Private c_items As List(Of ActiveDocumentsEntry)

    Public ReadOnly Property Items As List(Of ActiveDocumentsEntry)
        Get
            Return c_items
        End Get
    End Property
    Public ReadOnly Property IsCompleted As Boolean
        Get
            Return Completed <> Date.MinValue
        End Get
    End Property

    Public Event ItemsReloaded(ByVal sender As ActiveDocuments)

    ''' <summary>
    ''' Clears and refills the same list instance, so a reference taken from Items stays valid.
    ''' Entries arrive ordered by acdeID.
    ''' </summary>
    Public Sub ReloadItems()
        If IsNew Then Exit Sub
        c_items.Clear()
        Dim reader As SessionReader = [Session].ExecuteReader(String.Format("select * from dbo.actives_DocumentEntry where [acdeDocument] = {0} order by [acdeID]", ID), False, Nothing)
        Do While reader.Read
            c_items.Add(New ActiveDocumentsEntry(reader))
        Loop
        reader.Close()
        RaiseEvent ItemsReloaded(Me)
    End Sub

    Public Event ItemAdd(ByVal de As ActiveDocumentsEntry)
    ''' <summary>
    ''' Stamps the entry with this document's ID before saving, which is 0 while the document is
    ''' unsaved. The list and the event change only when the save succeeds.
    ''' </summary>
    Public Function AddItem(ByVal de As ActiveDocumentsEntry) As Boolean
        de.Document = ID
        If de.Save(Nothing) Then
            c_items.Add(de)
            RaiseEvent ItemAdd(de)
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Builds a new entry with ID 0 from the active, quantity and price, then follows the same path
    ''' as the other overload.
    ''' </summary>
    Public Function AddItem(ByVal active As Actives, ByVal count As Double, ByVal price As Double) As Boolean
        Dim de As New ActiveDocumentsEntry(0, Nothing)
        With de
            .Count = count
            .Entry = active.ID
            .Active = active
            .Price = price
        End With
        Return AddItem(de)
    End Function

    Public Event ItemChanged(ByVal de As ActiveDocumentsEntry)
    Public Function ChangeItem(ByVal de As ActiveDocumentsEntry) As Boolean
        If de.Save(Nothing) Then
            RaiseEvent ItemChanged(de)
            Return True
        Else
            Return False
        End If
    End Function

    Public Event ItemRemoved(ByVal de As ActiveDocumentsEntry)
    ''' <summary>
    ''' Deletes the entry's row by its ID. The entry leaves the list only if no exception was
    ''' recorded.
    ''' </summary>
    Public Function RemoveItem(ByVal de As ActiveDocumentsEntry) As Boolean
        [Session].Execute("delete from [dbo].[ActiveDocumentsEntry] where [acdeID] = " & de.ID, False, Nothing)
        If Session.LastException Is Nothing Then
            c_items.Remove(de)
            RaiseEvent ItemRemoved(de)
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Looks up the type definition with the numeric Type as a string key, so Type 3 uses key "3".
    ''' </summary>
    Public Function GetDefinition() As soldaro.actives.ActiveDocumentType
        Return soldaro.actives.ActiveDocumentType.Types(CStr(Type))
    End Function
    Public Sub Open()
        GetDefinition.Open(Me)
    End Sub

    Public Event CompletedChanged()
    Public Class CompleteArgs
        Public document As ActiveDocuments
        Public contract As soldaro.shop.Contract = Nothing
        Public cancel As Boolean
        Public errors As New List(Of Exception)
        Public sqls As New Specialized.StringCollection
    End Class
    Public Shared Event OnComplete(ByVal e As CompleteArgs)
    ''' <summary>
    ''' Runs in order: reject an unsaved document, reload to get the current completion state,
    ''' report an already completed document and return True, then check the contract requirement.
    ''' Next it raises OnComplete and builds all statements, which run together in one collection.
    ''' </summary>
    Public Function Complete() As Boolean
        If IsNew Then Return False
        Reload()
        If IsCompleted Then
            UI.Error("Документ уже проведен", Nothing)
            Return True
        End If
        If (GetDefinition.NeedContract And Contract = 0) Then
            UI.Error("Не указан договор", Nothing)
            Return False
        End If
        Dim e As New CompleteArgs
        With e
            .document = Me
            If Contract > 0 Then .contract = New soldaro.shop.Contract(Contract, Nothing)
        End With
        RaiseEvent OnComplete(e)
        If e.cancel Then
            If e.errors.Count > 0 Then pos.frmCompleteErrors.ShowErrors(e.errors)
            Return False
        Else
            ' Uses whatever Items holds at this moment. Complete does not call ReloadItems, so if
            ' the list was never loaded, no ActivesIO rows are produced.
            For Each item As ActiveDocumentsEntry In Items
                With New ActivesIO(0, Nothing)
                    .Comment = GetDefinition.Name & " №" & ID
                    ' Linking each ActivesIO row to this document's GUID lets UnComplete delete
                    ' them by aioLink.
                    .Link = GUID
                    .Price = item.Price
                    .Count = item.Count
                    .Date = [Date]
                    .Entry = item.Entry
                    .Devision = Devision
                    e.sqls.Add(.SaveSQL())
                End With
            Next
            With New SQL.classSQLCollection
                ' The first completion stamps completed, completer and first-completed with server
                ' time. A later completion restores actdCompleted to the stored first date and
                ' refreshes only the completer.
                If FirstCompleted = CDate(Nothing) Then
                    .Add("actdCompleted", "getdate()", True)
                    .Add("actdCompleter", "suser_sname()", True)
                    .Add("actdFirstCompleted", "getdate()", True)
                Else
                    .Add("actdCompleted", c_actdFirstCompleted, False)
                    .Add("actdCompleter", "suser_sname()", True)
                End If
                e.sqls.Add("update [dbo].[ActiveDocuments] " & .UpdateData & " where [actdID] = " & ID)
            End With
            ' A money record is added only when a contract is set. Its Link is the document GUID,
            ' so UnComplete can delete it by iioLink.
            If (Contract > 0) Then
                With New soldaro.shop.MoneyIOInternal(0, Nothing)
                    .Contract = Contract
                    .Date = [Date]
                    .Description = GetDefinition.Name & " (материалы) №" & ID
                    .Link = GUID
                    .Manual = False
                    .Summ = GetSum()
                    e.sqls.Add(.SaveSQL())
                End With
            End If
            ' Statements run in list order: the handlers' statements, then one ActivesIO insert
            ' per item, the document update and the optional money record.
            If [Session].ExecuteCollection(e.sqls, False) Then
                Reload()
                RaiseEvent CompletedChanged()
                Return True
            Else
                ' If the execution fails without a recorded exception, the method returns False
                ' without showing anything.
                If [Session].LastException IsNot Nothing Then
                    e.errors.Add([Session].LastException)
                    pos.frmCompleteErrors.ShowErrors(e.errors)
                End If
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Rounds each line to 2 decimals away from zero before adding, then rounds the total again.
    ''' For example, 1.5 × 2.25 = 3.375 becomes 3.38 and 2 × 0.125 = 0.25, so the total is 3.63.
    ''' </summary>
    Public Function GetSum() As Double
        Dim res As Double = 0
        For Each item As ActiveDocumentsEntry In Items
            res += Math.Round(item.Count * item.Price, 2, MidpointRounding.AwayFromZero)
        Next
        Return Math.Round(res, 2, MidpointRounding.AwayFromZero)
    End Function

    Public Shared Event OnUnComplete(ByVal e As CompleteArgs)
    ''' <summary>
    ''' Mirrors Complete but returns True when the document is not completed. It deletes the stock
    ''' and money rows linked by GUID and clears the completion fields.
    ''' </summary>
    Public Function UnComplete() As Boolean
        If IsNew Then Return False
        Reload()
        If Not IsCompleted Then
            UI.Error("Документ не проведен", Nothing)
            Return True
        End If
        Dim e As New CompleteArgs
        With e
            .document = Me
            If Contract > 0 Then .contract = New soldaro.shop.Contract(Contract, Nothing)
        End With
        RaiseEvent OnUnComplete(e)
        If e.cancel Then
            If e.errors.Count > 0 Then pos.frmCompleteErrors.ShowErrors(e.errors)
            Return False
        Else
            e.sqls.Add("delete from [dbo].[ActivesIO] where [aioLink] = '" & GUID.ToString & "'")
            ' actdFirstCompleted is left in place, so a later Complete reuses that date as the
            ' completion date.
            e.sqls.Add("update [dbo].[ActiveDocuments] set actdCompleted = null, actdCompleter = null where [actdID] = " & ID)
            e.sqls.Add("delete from [dbo].[MoneyIOInternal] where [iioLink] = '" & GUID.ToString & "'")

            If [Session].ExecuteCollection(e.sqls, False) Then
                Reload()
                RaiseEvent CompletedChanged()
                Return True
            Else
                If [Session].LastException IsNot Nothing Then
                    e.errors.Add([Session].LastException)
                    pos.frmCompleteErrors.ShowErrors(e.errors)
                End If
                Return False
            End If
        End If

    End Function

End Class
