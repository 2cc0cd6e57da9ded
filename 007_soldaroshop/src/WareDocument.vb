' Holds one warehouse document row from the WareDocuments table together with its entry lines. It
' loads the row by ID, by GUID or from an open reader, and writes it back with an INSERT or UPDATE
' built in SaveSQL. Field setters compare old and new values and, once loading is over, set the
' changed flag and raise IsChanged with the column name. AddItem, RemoveItem and OnChangeItem save
' the entry, recompute the total with RefershSumm and then save the document, so the stored total
' follows the lines; InitBatch and EndBatch defer those two steps to one call. Posting and
' unposting go through the WareIODocument definition found by GetDefinition, and a document counts
' as posted while its completion date is not Date.MinValue.
Imports System.Xml
Imports soldaro.services
Imports soldaro.pos
Imports lordetra.ui

Public Class WareDocument
    ''' <summary>
    ''' True while a constructor fills the fields, so setters neither set Changed nor raise
    ''' IsChanged during loading. LoadInfo clears it at its end, and the constructors clear it
    ''' themselves when no row is loaded.
    ''' </summary>
    Private c_Loading As Boolean
    ''' <summary>
    ''' Set by any setter outside loading and by SetEx, and cleared by a successful Save. Direct
    ''' field writes, such as the total in RefershSumm and the completion dates, leave it as it was.
    ''' </summary>
    Private c_Changed As Boolean
    ''' <summary>
    ''' True until Save inserts the row; SaveSQL and Save use it to choose between INSERT and
    ''' UPDATE.
    ''' </summary>
    Private c_IsNew As Boolean
    Private c_wdcID As Integer
    Private c_wdcGUID As System.Guid
    Private c_wdcDate As Date
    Private c_wdcDevision As Integer
    Private c_wdcWarehouse As Integer
    Private c_wdcType As Integer
    Private c_wdcNumber As String
    Private c_wdcOriginalReceived As Date
    Private c_wdcContract As Integer
    Private c_wdcClient As Integer
    Private c_wdcSumm As Double
    ''' <summary>
    ''' Extra attributes held as XML under a root element named data; SetEx and GetEx work on its
    ''' child elements, and SaveSQL stores its InnerXml as text.
    ''' </summary>
    Private c_wdEx As XmlDocument
    Private c_wdcCreated As Date
    Private c_wdcAuthor As String
    ''' <summary>
    ''' Date.MinValue here means the document is not posted; IsCompleted compares against it.
    ''' </summary>
    Private c_wdcCompleted As Date
    Private c_wdcFirstComplete As Date
    Private c_wdcCompleteUser As String
    Private c_wdcComment As String
    Private c_wdcCheck As Integer
    Private c_wdcLink As System.Guid
    Private c_wdcStatus As Integer
    
    ''' <summary>
    ''' IsChanged carries the column name, such as wdcDate, and the setters raise it before storing
    ''' the new value, so a handler that reads the property still sees the old one.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event Created(ByVal sender As Object)
    Public Event Saved(ByVal sender As Object)
    Public Event ItemAdded(ByVal de As WareDocumentsEntry)
    Public Event ItemChanged(ByVal de As WareDocumentsEntry)
    Public Event DocumentPreSave(ByVal doc As WareDocument)
    Public Event DocumentLocked(ByVal doc As WareDocument)
    Public Event DocumentUnlocked(ByVal doc As WareDocument)
    Public Event DocumentRefilled(ByVal doc As WareDocument)
#Region "Расчеты"
    ''' <summary>
    ''' Rounds each line to cents away from zero and then the total. Two lines of count 0.5 at price
    ''' 0.25 each give 0.125, which rounds to 0.13, so the result is 0.26 rather than the 0.25 a
    ''' single rounding of the raw sum would give.
    ''' </summary>
    Public Function GetSumm() As Double
        Dim sum As Double = 0

        ' Returns 0 when there is no collection; a collection with no entries also gives 0 through
        ' the loop.
        If Me.c_items Is Nothing Then Return 0

        For Each de As WareDocumentsEntry In Me.c_items
            sum += Math.Round(de.Count * de.Price, 2, MidpointRounding.AwayFromZero)
        Next

        Return Math.Round(sum, 2, MidpointRounding.AwayFromZero)
    End Function
#End Region
#Region "Элементы"
    ''' <summary>
    ''' Entries keyed by their ID as a string, which is the key RemoveItem uses to drop one. The
    ''' Items property hands out this same collection.
    ''' </summary>
    Private c_items As Collection
    Public ReadOnly Property Items() As Collection
        Get
            Return Me.c_items
        End Get
    End Property
    ''' <summary>
    ''' Deletes every entry row of the document, then empties the list only if the session recorded
    ''' no exception. The stored total and the document row are left unchanged.
    ''' </summary>
    Public Function Clear() As Boolean
        Program.Session.Execute("delete from [dbo].[WareDocumentsEntry] where [wdeDocument] = " & ID, False, Nothing)
        If Program.Session.LastException IsNot Nothing Then
            Return False
        End If

        Me.c_items.Clear()
        Return True
    End Function
    Public ReadOnly Property Status() As Integer
        Get
            Return Me.c_wdcStatus
        End Get
    End Property
    ''' <summary>
    ''' Empties the list before reading, so a refill replaces the entries rather than adding to
    ''' them. Each entry read gets this document as its Owner. The function returns True whatever
    ''' the reader found.
    ''' </summary>
    Public Function FillItems() As Boolean
        c_items.Clear()
        Program.Session.ExecuteReader(String.Format("select * from shop_WareIODocumentEntry where wdeDocument = {0}", c_wdcID),
                                Sub(sqlRead As soldaro.services.Session.ReaderArgs)
                                    Dim d As WareDocumentsEntry
                                    Do While sqlRead.Read()
                                        d = New WareDocumentsEntry(sqlRead)
                                        d.Owner = Me
                                        ' Collection.Add raises an error on a duplicate key, so
                                        ' two rows with the same ID would stop the fill at the
                                        ' second one.
                                        Me.c_items.Add(d, d.ID)
                                    Loop
                                End Sub, 60)

        RaiseEvent DocumentRefilled(Me)

        Return True
    End Function
    ''' <summary>
    ''' Builds an entry for the good with code tvcode, at its LowPrice and count 1, with an empty
    ''' name. The entry is neither saved nor added to Items; a caller passes it on to AddItem.
    ''' </summary>
    Public Function CreateItem(ByVal tvcode As Integer) As WareDocumentsEntry
        Dim good As GoodData = New GoodData(tvcode)

        Dim d As WareDocumentsEntry = New WareDocumentsEntry(0)
        ' A new document is saved first so that ID holds the identity from the database before it
        ' is copied into the entry's Document.
        If Me.IsNew Then
            If Not Save() Then Throw New Exception("Не удалось сохранить новый документ")
        End If

        With d
            .Code = good.Code
            .Name = ""
            .Owner = Me
            .Document = ID
            .Price = good.LowPrice
            .GoodData = good
            .Count = 1
        End With

        Return d
    End Function
    ''' <summary>
    ''' The entry argument is not consulted; only the posting state of the document decides. CanAdd
    ''' below follows the same rule.
    ''' </summary>
    Public Function CanDelete(ByVal de As WareDocumentsEntry) As Boolean
        Return Not IsCompleted
    End Function
    Public Function CanAdd(de As WareDocumentsEntry) As Boolean
        Return Not IsCompleted
    End Function
    ''' <summary>
    ''' An entry that was never saved has no row and no key, so it is refused without changes.
    ''' Otherwise the row is deleted, the entry is dropped from the list, the total is recomputed
    ''' and the document is saved, and the result of that save is returned.
    ''' </summary>
    Public Function RemoveItem(ByVal de As WareDocumentsEntry) As Boolean
        If de.IsNew Then Return False

        Program.Session.Execute("delete from [dbo].[WareDocumentsEntry] where [wdeID] = " & de.ID, False, Nothing)
        If Program.Session.LastException IsNot Nothing Then
            Return False
        End If

        ' The key must be the string form of the ID, matching how entries were added;
        ' Collection.Remove raises an error when the key is absent.
        c_items.Remove(CStr(de.ID))
        RefershSumm()

        Return Save()
    End Function
    ''' <summary>
    ''' While set, AddItem only saves and stores entries; the ItemAdded event, the total and the
    ''' document save are left to EndBatch.
    ''' </summary>
    Dim c_batch As Boolean
    Public Sub InitBatch()
        c_batch = True
    End Sub
    ''' <summary>
    ''' Recomputes the total once and saves the document once, so adding 50 entries in a batch costs
    ''' 50 entry saves and one document save instead of 50 of each. The result of Save is not
    ''' returned.
    ''' </summary>
    Public Sub EndBatch()
        c_batch = False
        RefershSumm()
        Me.Save()
    End Sub
    ''' <summary>
    ''' Saves the entry before adding it, since its key is the ID that the save assigns. A failed
    ''' entry save returns False and leaves the list and the total as they were.
    ''' </summary>
    Public Function AddItem(ByVal de As WareDocumentsEntry) As Boolean
        If c_batch Then
            ' Expects the document to be saved already so that ID is not 0, as CreateItem ensures
            ' for new documents.
            de.Document = ID
            If de.Save() Then
                Me.c_items.Add(de, de.ID)
                Return True
            Else
                Return False
            End If
        End If

        With de
            .Document = ID
            If .Save() Then
                Me.c_items.Add(de, de.ID)
                RaiseEvent ItemAdded(de)
                RefershSumm()
                Return Save()
            Else
                Return False
            End If
        End With
    End Function
    ''' <summary>
    ''' Same line rounding as GetSumm, but the total is not rounded again and is kept in the
    ''' document instead of being returned.
    ''' </summary>
    Private Sub RefershSumm()
        Dim sum As Double = 0

        For Each de As WareDocumentsEntry In Me.c_items
            ' Each line is rounded away from zero, as in GetSumm, so a line of count 1 at price
            ' 0.125 adds 0.13 in both.
            sum += Math.Round(de.Count * de.Price, 2, MidpointRounding.AwayFromZero)
        Next

        ' Written to the field, not through Summ, so no IsChanged fires and Changed keeps its
        ' value; the next Save still writes it.
        Me.c_wdcSumm = sum
    End Sub
    ''' <summary>
    ''' The document is saved with the new total before the entry itself. If that save fails, the
    ''' entry is not saved and no ItemChanged is raised.
    ''' </summary>
    Public Function OnChangeItem(ByVal de As WareDocumentsEntry) As Boolean

        RefershSumm()
        If Not Me.Save() Then Return False

        If de.Save() Then
            RaiseEvent ItemChanged(de)
            Return True
        End If

        Return False
    End Function
#End Region
#Region "Коллекции"
#End Region
#Region "Объявление свойств"
    Public ReadOnly Property IsNew() As Boolean
        Get
            Return Me.c_IsNew
        End Get
    End Property
    Public ReadOnly Property Changed() As Boolean
        Get
            Return Me.c_Changed
        End Get
    End Property

    ''' <summary>
    ''' Every setter below follows this pattern: nothing happens for an equal value, and outside
    ''' loading the change is flagged and announced before the field is stored.
    ''' </summary>
    Public Property ID() As Integer
        Get
            Return Me.c_wdcID
        End Get
        Set(ByVal Value As Integer)
            If Me.c_wdcID <> Value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdcID")
                End If
                Me.c_wdcID = Value
            End If
        End Set
    End Property

    Public Property GUID() As System.Guid
        Get
            Return Me.c_wdcGUID
        End Get
        Set(ByVal Value As System.Guid)
            If Me.c_wdcGUID <> Value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdcGUID")
                End If
                Me.c_wdcGUID = Value
            End If
        End Set
    End Property

    Public Property [Date]() As Date
        Get
            Return Me.c_wdcDate
        End Get
        Set(ByVal Value As Date)
            If Me.c_wdcDate <> Value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdcDate")
                End If
                Me.c_wdcDate = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Needs the right named wh_doc_ followed by the type, such as wh_doc_3 for type 3, to equal
    ''' the string True; otherwise it warns and opens nothing.
    ''' </summary>
    Public Sub OpenMe()
        If Rights.GetRight("wh_doc_" & Me.Type) <> "True" Then
            UI.Warning("Нет доступа")
            Exit Sub
        End If
        Me.GetDefinition.Open(Me)
    End Sub
    ''' <summary>
    ''' Looks up the definition by the type number as a string key, such as 3 becoming the key 3.
    ''' </summary>
    Public Function GetDefinition() As WareIODocument
        Return Program.WareIODocumentTypes(CStr(Me.Type))
    End Function

    Public Property Warehouse() As Integer
        Get
            Return Me.c_wdcWarehouse
        End Get
        Set(ByVal Value As Integer)
            If Me.c_wdcWarehouse <> Value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdcWarehouse")
                End If
                Me.c_wdcWarehouse = Value
            End If
        End Set
    End Property

    Public Property Devision() As Integer
        Get
            Return Me.c_wdcDevision
        End Get
        Set(ByVal Value As Integer)
            If Me.c_wdcDevision <> Value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdcDevision")
                End If
                Me.c_wdcDevision = Value
            End If
        End Set
    End Property

    Public Property Type() As Integer
        Get
            Return Me.c_wdcType
        End Get
        Set(ByVal Value As Integer)
            If Me.c_wdcType <> Value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdcType")
                End If
                Me.c_wdcType = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Backed by the wdcNumber column. The VB string comparison treats Nothing and an empty string
    ''' as equal, so switching between them does not count as a change.
    ''' </summary>
    Public Property ExternalNumber() As String
        Get
            Return Me.c_wdcNumber
        End Get
        Set(ByVal Value As String)
            If Me.c_wdcNumber <> Value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdcNumber")
                End If
                Me.c_wdcNumber = Value
            End If
        End Set
    End Property

    Public Property OriginalReceived() As Date
        Get
            Return Me.c_wdcOriginalReceived
        End Get
        Set(ByVal Value As Date)
            If Me.c_wdcOriginalReceived <> Value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdcOriginalReceived")
                End If
                Me.c_wdcOriginalReceived = Value
            End If
        End Set
    End Property

    Public Property Contract() As Integer
        Get
            Return Me.c_wdcContract
        End Get
        Set(ByVal Value As Integer)
            If Me.c_wdcContract <> Value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdcContract")
                End If
                Me.c_wdcContract = Value
            End If
        End Set
    End Property

    Public Property Client() As Integer
        Get
            Return Me.c_wdcClient
        End Get
        Set(ByVal Value As Integer)
            If Me.c_wdcClient <> Value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdcClient")
                End If
                Me.c_wdcClient = Value
            End If
        End Set
    End Property
    Public Property Summ() As Double
        Get
            Return Me.c_wdcSumm
        End Get
        Set(ByVal Value As Double)
            If Me.c_wdcSumm <> Value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdcSumm")
                End If
                Me.c_wdcSumm = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creates the child element under data when missing and then sets its text. Changed is set
    ''' even when the value is the same, and no IsChanged event is raised. A root other than data
    ''' makes the lookup return Nothing.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_wdEx("data")(name) Is Nothing Then
            Dim el As XmlElement = c_wdEx.CreateElement(name)
            c_wdEx("data").AppendChild(el)
        End If

        c_Changed = True
        c_wdEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' def is returned only when the element is missing; an element present but empty gives an
    ''' empty string.
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "") As String
        If Me.c_wdEx("data")(name) Is Nothing Then Return def

        Return Me.c_wdEx("data")(name).InnerText
    End Function
    Public Property Ex() As XmlDocument
        Get
            Return Me.c_wdEx
        End Get
        Set(ByVal Value As XmlDocument)
            ' The documents are compared by their XML text, so a different object with the same
            ' content is ignored and the old instance is kept.
            If Me.c_wdEx.InnerXml <> Value.InnerXml Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdEx")
                End If
                Me.c_wdEx = Value
            End If
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return Me.c_wdcCreated
        End Get
        Set(ByVal Value As Date)
            If Me.c_wdcCreated <> Value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdcCreated")
                End If
                Me.c_wdcCreated = Value
            End If
        End Set
    End Property

    Public Property Author() As String
        Get
            Return Me.c_wdcAuthor
        End Get
        Set(ByVal Value As String)
            If Me.c_wdcAuthor <> Value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdcAuthor")
                End If
                Me.c_wdcAuthor = Value
            End If
        End Set
    End Property

    Public Property CompleteDate() As Date
        Get
            Return Me.c_wdcCompleted
        End Get
        Set(ByVal Value As Date)
            If Me.c_wdcCompleted <> Value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdcCompleted")
                End If
                Me.c_wdcCompleted = Value
            End If
        End Set
    End Property

    Public Property CompleteUser() As String
        Get
            Return Me.c_wdcCompleteUser
        End Get
        Set(ByVal Value As String)
            If Me.c_wdcCompleteUser <> Value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdcCompleteUser")
                End If
                Me.c_wdcCompleteUser = Value
            End If
        End Set
    End Property

    Public Property Comment() As String
        Get
            Return Me.c_wdcComment
        End Get
        Set(ByVal Value As String)
            If Me.c_wdcComment <> Value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdcComment")
                End If
                Me.c_wdcComment = Value
            End If
        End Set
    End Property

    Public Property CheckID() As Integer
        Get
            Return Me.c_wdcCheck
        End Get
        Set(ByVal Value As Integer)
            If Me.c_wdcCheck <> Value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdcCheck")
                End If
                Me.c_wdcCheck = Value
            End If
        End Set
    End Property

    Public Property Link() As System.Guid
        Get
            Return Me.c_wdcLink
        End Get
        Set(ByVal Value As System.Guid)
            If Me.c_wdcLink <> Value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "wdcLink")
                End If
                Me.c_wdcLink = Value
            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Copies one row into the fields without going through the setters, so no events fire.
    ''' Nullable integer columns become 0 and nullable dates become Date.MinValue.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_wdcID = reader("wdcID")
        Me.c_wdcGUID = reader("wdcGUID")
        Me.c_wdcDate = reader("wdcDate")
        Me.c_wdcType = reader("wdcType")
        
        If Not IsDBNull(reader("wdcDevision")) Then Me.c_wdcDevision = reader("wdcDevision") Else Me.c_wdcDevision = 0
        If Not IsDBNull(reader("wdcWarehouse")) Then Me.c_wdcWarehouse = reader("wdcWarehouse") Else Me.c_wdcWarehouse = 0
        
        Me.c_wdcNumber = reader("wdcNumber")
        ' A null here leaves the field as it was: Date.MinValue on first construction, or the
        ' previous value after Reload.
        If Not IsDBNull(reader("wdcOriginalReceived")) Then Me.c_wdcOriginalReceived = reader("wdcOriginalReceived")
        Me.c_wdcContract = reader("wdcContract")
        Me.c_wdcClient = reader("wdcClient")
        Me.c_wdcSumm = reader("wdcSumm")

        ' A new XmlDocument replaces the old one, so a reference obtained earlier from Ex no
        ' longer reflects the loaded data.
        Me.c_wdEx = New XmlDocument
        Me.c_wdEx.LoadXml(CType(reader("wdEx"), String))
        
        Me.c_wdcCreated = reader("wdcCreated")
        Me.c_wdcAuthor = reader("wdcAuthor")

        ' A null completion date makes the document unposted for IsCompleted, and the completing
        ' user is cleared with it.
        If Not IsDBNull(reader("wdcCompleted")) Then
            Me.c_wdcCompleted = reader("wdcCompleted")
            Me.c_wdcCompleteUser = reader("wdcCompleteUser")
        Else
            Me.c_wdcCompleted = Date.MinValue
            Me.c_wdcCompleteUser = Nothing
        End If

        If Not IsDBNull(reader("wdcFirstComplete")) Then Me.c_wdcFirstComplete = reader("wdcFirstComplete") Else Me.c_wdcFirstComplete = Date.MinValue
        Me.c_wdcComment = reader("wdcComment")
        If Not IsDBNull(reader("wdcCheck")) Then Me.c_wdcCheck = reader("wdcCheck") Else Me.c_wdcCheck = 0
        If Not IsDBNull(reader("wdcLink")) Then Me.c_wdcLink = reader("wdcLink") Else Me.c_wdcLink = Nothing

        Me.c_wdcStatus = reader("wdcStatus")

        Me.c_Loading = False
    End Sub
    ''' <summary>
    ''' Sets defaults from the current division, warehouse and login, then overwrites them from the
    ''' row the reader is positioned on. The reader is not advanced or closed here.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        Me.c_Loading = True
        Me.c_Changed = False
        Me.c_IsNew = False

        Me.c_wdcGUID = System.Guid.NewGuid
        Me.c_wdcDate = Now
        Me.c_wdcDevision = DevisionServices.CurrentDevision.ID
        Me.c_wdcWarehouse = DevisionServices.CurrentDevision.Warehouse
        Me.c_wdcType = 0
        Me.c_wdcNumber = ""
        
        Me.c_wdcCreated = Now
        Me.c_wdcAuthor = Program.Session.CurrentLogin.Login
        Me.c_wdcFirstComplete = Date.MinValue
        Me.c_wdcComment = ""
        Me.c_wdcCheck = 0
        Me.c_wdcLink = Nothing
        Me.c_wdcStatus = 0

        c_items = New Collection
        c_batch = False

        Me.LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' Reads the row again by ID through LoadInfo. When no row is found nothing changes, and
    ''' Changed is not reset.
    ''' </summary>
    Public Sub Reload()
        Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [WareDocuments] WHERE wdcID = " & Me.ID, False, Nothing)
        If reader.Read() Then
            Me.LoadInfo(reader)
        End If
        reader.Close()
    End Sub
    ''' <summary>
    ''' An empty GUID, or a GUID with no matching row, yields a new unsaved document with an empty
    ''' data root.
    ''' </summary>
    Public Sub New(ByVal id As System.Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        Me.c_Loading = True
        Me.c_Changed = False
        Me.c_IsNew = False

        Me.c_wdcGUID = System.Guid.NewGuid
        Me.c_wdcDate = Now
        Me.c_wdcDevision = DevisionServices.CurrentDevision.ID
        Me.c_wdcWarehouse = DevisionServices.CurrentDevision.Warehouse
        Me.c_wdcType = 0
        Me.c_wdcNumber = ""
        
        Me.c_wdcCreated = Now
        Me.c_wdcAuthor = Program.Session.CurrentLogin.Login
        Me.c_wdcFirstComplete = Date.MinValue
        Me.c_wdcComment = ""
        Me.c_wdcCheck = 0
        Me.c_wdcLink = Nothing
        Me.c_wdcStatus = 0

        c_items = New Collection
        c_batch = False

        If id = Nothing Then
            c_IsNew = True

            c_wdEx = New XmlDocument
            c_wdEx.LoadXml("<data />")

            Me.c_Loading = False
        Else
            Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [WareDocuments] WHERE [wdcGUID] = '" & id.ToString & "'", False, connection)
            If reader.Read() Then
                Me.LoadInfo(reader)
            Else
                ' The document keeps the freshly generated GUID set above, not the id that was
                ' asked for.
                c_IsNew = True

                c_wdEx = New XmlDocument
                c_wdEx.LoadXml("<data />")

                Me.c_Loading = False
            End If
            reader.Close()
        End If
    End Sub
    ''' <summary>
    ''' An id of 0 gives a new document. So does an id with no matching row, and then the ID stays 0
    ''' until Save inserts the row.
    ''' </summary>
    Public Sub New(Optional ByVal id As Integer = 0, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        Me.c_Loading = True
        Me.c_Changed = False
        Me.c_IsNew = False

        Me.c_wdcGUID = System.Guid.NewGuid
        Me.c_wdcDate = Now
        Me.c_wdcDevision = DevisionServices.CurrentDevision.ID
        Me.c_wdcWarehouse = DevisionServices.CurrentDevision.Warehouse
        Me.c_wdcType = 0
        Me.c_wdcNumber = ""

        Me.c_wdcCreated = Now
        Me.c_wdcAuthor = Program.Session.CurrentLogin.Login
        Me.c_wdcFirstComplete = Date.MinValue
        Me.c_wdcComment = ""
        Me.c_wdcCheck = 0
        Me.c_wdcLink = Nothing
        Me.c_wdcStatus = 0

        c_items = New Collection
        c_batch = False

        If id = Nothing Then
            c_IsNew = True

            c_wdEx = New XmlDocument
            c_wdEx.LoadXml("<data />")

            Me.c_Loading = False
        Else
            Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [WareDocuments] WHERE wdcID = " & id, False, connection)
            If reader.Read() Then
                Me.LoadInfo(reader)
            Else
                c_IsNew = True

                c_wdEx = New XmlDocument
                c_wdEx.LoadXml("<data />")

                Me.c_Loading = False
            End If
            reader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds the statement text without running it. ID, creation date, author, status and
    ''' completion fields are not included, so those columns keep whatever the database has for
    ''' them.
    ''' </summary>
    Public Function SaveSQL() As String

        ' Raised first, so handlers can adjust fields that are collected just below.
        RaiseEvent DocumentPreSave(Me)

        Dim sqlp As soldaro.services.SQL.classSQLCollection = New soldaro.services.SQL.classSQLCollection
        With sqlp
            .Add("wdcGUID", Me.c_wdcGUID.ToString, False)
            .Add("wdcDate", Me.c_wdcDate, False)
            .Add("wdcType", Me.c_wdcType, False)
            
            ' A warehouse or division of 0 or less is passed as Nothing rather than as a number.
            If c_wdcWarehouse > 0 Then
                .Add("wdcWarehouse", Me.c_wdcWarehouse, False)
            Else
                .Add("wdcWarehouse", Nothing, False)
            End If

            If c_wdcDevision > 0 Then
                .Add("wdcDevision", Me.c_wdcDevision, False)
            Else
                .Add("wdcDevision", Nothing, False)
            End If

            .Add("wdcNumber", Me.c_wdcNumber, False)
            .Add("wdcOriginalReceived", Me.c_wdcOriginalReceived, False)
            .Add("wdcContract", Me.c_wdcContract, False)
            .Add("wdcClient", Me.c_wdcClient, False)
            .Add("wdcSumm", Me.c_wdcSumm, False)
            .Add("wdEx", Me.c_wdEx.InnerXml, False)
            .Add("wdcComment", Me.c_wdcComment, False)
            ' An Integer equals Nothing when it is 0, so a check ID of 0 is passed as Nothing.
            If Me.c_wdcCheck = Nothing Then
                .Add("wdcCheck", Nothing, False)
            Else
                .Add("wdcCheck", Me.c_wdcCheck, False)
            End If

            ' Nothing for a Guid is Guid.Empty, so an empty link is passed as Nothing.
            If c_wdcLink = Nothing Then
                .Add("wdcLink", Nothing, False)
            Else
                .Add("wdcLink", Me.c_wdcLink, False)
            End If
        End With

        Dim sq As String = ""
        If Me.c_IsNew Then
            sq = "INSERT INTO [WareDocuments]" & sqlp.InsertData()
        Else
            ' Only updates carry this entry, and it is the only one added with True as the third
            ' argument and an expression as its value.
            sqlp.Add("wdcVersion", "wdcVersion + 1", True)
            sq = "UPDATE [WareDocuments]" & sqlp.UpdateData() & " WHERE wdcID = " & Me.c_wdcID
        End If
        Return sq
    End Function
    ''' <summary>
    ''' Inserts or updates through SaveSQL, which also raises DocumentPreSave. It clears Changed and
    ''' raises Created or Saved on success.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sqlc As String = Me.SaveSQL()
        If Me.c_IsNew Then
            ' In SQL Server, SELECT @@IDENTITY returns the last identity value created in the
            ' session, which becomes the new document ID.
            sqlc &= vbNewLine & " SELECT @@IDENTITY"
            c_wdcID = Program.Session.ExecuteScalar(sqlc, False, connection)
            If Program.Session.LastException Is Nothing Then
                Me.c_IsNew = False
                Me.c_Changed = False
                RaiseEvent Created(Me)
                Return True
            End If
            ' A failed insert throws instead of returning False, unlike a failed update below, so
            ' callers that create documents must handle the exception.
            Throw New Exception("Ошибка создания документа")
        Else
            Program.Session.Execute(sqlc, False, connection)
            If Program.Session.LastException IsNot Nothing Then Return False
            Me.c_Changed = False
            RaiseEvent Saved(Me)
            Return True
        End If
    End Function

#Region "Проведение"
    ''' <summary>
    ''' Depends only on the completion date, which CompleteDocument and UnCompleteDocument set and
    ''' LoadInfo reads.
    ''' </summary>
    Public ReadOnly Property IsCompleted() As Boolean
        Get
            Return Me.c_wdcCompleted <> Date.MinValue
        End Get
    End Property
    ''' <summary>
    ''' Only raises DocumentUnlocked; the completion date is left as it is.
    ''' </summary>
    Private Function SetUnComplete() As Boolean
        If Not Me.IsCompleted Then
            UI.Warning("Документ еще не проведен")
            Return False
        End If
        RaiseEvent DocumentUnlocked(Me)
        Return True
    End Function
    Public ReadOnly Property FirstComplete() As Date
        Get
            Return Me.c_wdcFirstComplete
        End Get
    End Property
    Public Function CompleteDocument() As Boolean

        ' Если имеются обновления - не дадим проводить складские документы
        If Updates.UpdateController.HaveUpdate And Updates.UpdateController.Countdown < 300 Then
            UI.Error("Проведение складских документов не доступно из-за наличия обновлений POS")
            Return False
        End If

        ' The definition returns either an Exception, which is shown as an error, or a value that
        ' is then tested as a Boolean.
        Dim ob As Object = GetDefinition.CompleteDocument(Me)
        If TypeOf (ob) Is Exception Then
            UI.Error(ob)
            Return False
        End If
        If ob Then
            ' Both dates are set only in memory, since SaveSQL writes neither. FirstComplete is
            ' set only on the first successful posting.
            Me.c_wdcCompleted = Now
            If Me.c_wdcFirstComplete = Date.MinValue Then Me.c_wdcFirstComplete = Now
            RaiseEvent DocumentLocked(Me)
            Return True
        End If

        Return False
    End Function
    ''' <summary>
    ''' The completion date is reset only when the definition reports success; FirstComplete keeps
    ''' its date, so it still shows that the document was posted once.
    ''' </summary>
    Public Sub UnCompleteDocument()
        If Me.GetDefinition.UnCompleteDocument(Me) Then
            Me.c_wdcCompleted = Date.MinValue
            RaiseEvent DocumentUnlocked(Me)
        End If
    End Sub
#End Region

End Class
