' Wraps one row of the [Reclamations] table, loaded either from a caller's SessionReader or by
' recID through Program.Session, together with its [ReclamationEntry] lines. Constructors first
' set defaults, then LoadInfo copies the row while c_Loading keeps setters from tracking changes.
' Tracked property setters mark c_Changed and raise IsChanged. Save raises PreSave, runs the
' INSERT or UPDATE built by SaveSQL, then raises ObjectCreated or ObjectSaved. The in-work stamp
' is written separately by RunInwork and ReturnInwork, and the lines list is filled only when
' FillEntry is called.
Imports soldaro.services

Public Class Reclamations

#Region "Ожидание маржи"

    Public Function GetEntrySumm() As Double
        Return Program.Session.ExecuteScalar("select round(sum(round([reeCount] * [reePrice], 2)), 2) from [dbo].[ReclamationEntry] where [reeReclamation] = " & c_recID, False)
    End Function

#End Region

#Region "Строки"

    ''' <summary>
    ''' Entry lines of this record; both constructors create it empty and only FillEntry refills it.
    ''' </summary>
    Private c_entry As List(Of ReclamationEntry)
    ''' <summary>
    ''' Returns the field's own list instance, so callers see FillEntry's refill and share any edits
    ''' made to the list.
    ''' </summary>
    Public ReadOnly Property Entrys As List(Of ReclamationEntry)
        Get
            Return c_entry
        End Get
    End Property
    ''' <summary>
    ''' Reloads the lines ordered by reeID. A new record has no rows yet, so the method returns at
    ''' once and leaves the list as it was. The list is cleared after the query is issued and before
    ''' rows are added, so repeated calls replace the lines rather than append to them.
    ''' </summary>
    Public Sub FillEntry()
        If c_IsNew Then Return
        Dim reader_entry As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[ReclamationEntry] where [reeReclamation] = " & c_recID & " order by reeID", False)
        c_entry.Clear()
        While reader_entry.Read() : c_entry.Add(New ReclamationEntry(reader_entry)) : End While

        ' Each ReclamationEntry is built from the reader's current row inside the loop, so the
        ' reader is closed only after the last row has been consumed.
        reader_entry.Close()
    End Sub

#End Region

#Region "Readonly"

    ''' <summary>
    ''' True while constructors and LoadInfo fill fields, so tracked setters neither mark changes
    ''' nor raise IsChanged; LoadInfo sets it back to False as its last step.
    ''' </summary>
    Private c_Loading As Boolean
    ''' <summary>
    ''' Set by the tracked setters and cleared by a successful Save; the vehicle and run properties
    ''' near the end of the region never set it.
    ''' </summary>
    Private c_Changed As Boolean
    ''' <summary>
    ''' True only for an object built with id = 0 that has not been inserted yet; Save clears it
    ''' after the INSERT succeeds, and FillEntry and Reload do nothing while it is set.
    ''' </summary>
    Private c_IsNew As Boolean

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


    ''' <summary>
    ''' Database recID; it stays 0 for a new object until Save reads the identity value back.
    ''' </summary>
    Private c_recID As Integer
    Public ReadOnly Property ID As Integer
        Get
            Return c_recID
        End Get
    End Property


#End Region


#Region "Entry"

    Private c_recGUID As Guid
    Private c_recType As Integer
    Private c_recDate As Date
    Private c_recAuthor As String
    Private c_recDevision As Integer
    Private c_recCode As Integer
    Private c_recArt As String
    Private c_recName As String
    Private c_recCount As Double
    Private c_recSalePrice As Double
    Private c_recClient As Integer
    Private c_recRealisation As Integer
    Private c_recInstalled As Integer
    Private c_recIsSTO As Boolean
    Private c_recDescription As String
    Private c_recReplaceState As Integer
    Private c_recInWork As Date
    Private c_recInWorker As String
    Private c_recPrice As Double
    Private c_recSourceDocument As Integer
    Private c_recVendorContract As Integer
    Private c_recVendorCode As String
    Private c_recVendorName As String
    Private c_recVendorCount As Double
    Private c_recVendorPrice As Double
    Private c_recStatus As Integer
    Private c_recStatusDate As Date
    Private c_recClosed As Date
    Private c_recCloser As String
    Private c_recSended As Date
    Private c_recSender As String
    Private c_recNulled As Date
    Private c_recDiscarded As Date
    ''' <summary>
    ''' Extra attributes kept as XML under a root element named data; GetEx and SetEx read and write
    ''' its child elements, and SaveSQL stores its InnerXml in the recEx column.
    ''' </summary>
    Private c_recEx As Xml.XmlDocument
    Private c_recAuthorDevision As Integer
    Private c_recComplect As String
    Private c_recGoodState As String
    Private c_recComment As String
    Private c_recCarRun As Integer
    Private c_recGoodRun As Integer
    Private c_recEngine As String
    Private c_recEngineNumber As String
    Private c_recLicense As String
    Private c_recVIN As String
    Private c_recCasisNum As String
    Private c_recComissionResult As String


    ''' <summary>
    ''' Raised by tracked setters with the column name, such as recGUID, before the new value is
    ''' stored, so a handler that reads the property still sees the old value.
    ''' </summary>
    Public Event IsChanged(sender As Object, prop As String)
    ''' <summary>
    ''' Raised after Save has inserted the row and stored the new ID in c_recID.
    ''' </summary>
    Public Event ObjectCreated(sender As Object)
    ''' <summary>
    ''' Raised after Save has updated an existing row without an error.
    ''' </summary>
    Public Event ObjectSaved(sender As Object)
    ''' <summary>
    ''' Handlers may set cancel to True to stop Save before any SQL runs; Save then returns False.
    ''' </summary>
    Public Event PreSave(ByRef cancel As Boolean)

    ''' <summary>
    ''' The tracked setters below share this pattern: an equal value returns with no effect; outside
    ''' loading the object is marked changed and IsChanged is raised; only then is the field stored.
    ''' Each construction generates a new GUID, and LoadInfo replaces it with recGUID for stored
    ''' rows.
    ''' </summary>
    Public Property GUID As Guid
        Get
            Return c_recGUID
        End Get
        Set(value As Guid)
            If c_recGUID = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recGUID")
            End If
            c_recGUID = Value
        End Set
    End Property
    Public Property Type As Integer
        Get
            Return c_recType
        End Get
        Set(value As Integer)
            If c_recType = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recType")
            End If
            c_recType = Value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to Now on construction; SaveSQL does not include recDate, so Save does not write
    ''' changes made through this property.
    ''' </summary>
    Public Property [Date] As Date
        Get
            Return c_recDate
        End Get
        Set(value As Date)
            If c_recDate = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recDate")
            End If
            c_recDate = Value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to the current session login; like Date, it is absent from SaveSQL.
    ''' </summary>
    Public Property Author As String
        Get
            Return c_recAuthor
        End Get
        Set(value As String)
            If c_recAuthor = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recAuthor")
            End If
            c_recAuthor = Value
        End Set
    End Property
    Public Property Devision As Integer
        Get
            Return c_recDevision
        End Get
        Set(value As Integer)
            If c_recDevision = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recDevision")
            End If
            c_recDevision = Value
        End Set
    End Property
    Public Property Code As Integer
        Get
            Return c_recCode
        End Get
        Set(value As Integer)
            If c_recCode = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recCode")
            End If
            c_recCode = Value
        End Set
    End Property
    Public Property Art As String
        Get
            Return c_recArt
        End Get
        Set(value As String)
            If c_recArt = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recArt")
            End If
            c_recArt = Value
        End Set
    End Property
    Public Property Name As String
        Get
            Return c_recName
        End Get
        Set(value As String)
            If c_recName = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recName")
            End If
            c_recName = Value
        End Set
    End Property
    Public Property Count As Double
        Get
            Return c_recCount
        End Get
        Set(value As Double)
            If c_recCount = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recCount")
            End If
            c_recCount = Value
        End Set
    End Property
    Public Property SalePrice As Double
        Get
            Return c_recSalePrice
        End Get
        Set(value As Double)
            If c_recSalePrice = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recSalePrice")
            End If
            c_recSalePrice = Value
        End Set
    End Property
    ''' <summary>
    ''' LoadInfo skips a NULL recClient, keeping the prior value (0 right after construction), and
    ''' SaveSQL writes NULL when the value is 0.
    ''' </summary>
    Public Property Client As Integer
        Get
            Return c_recClient
        End Get
        Set(value As Integer)
            If c_recClient = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recClient")
            End If
            c_recClient = Value
        End Set
    End Property
    ''' <summary>
    ''' Uses the same 0-to-NULL mapping as Client in both LoadInfo and SaveSQL.
    ''' </summary>
    Public Property Realisation As Integer
        Get
            Return c_recRealisation
        End Get
        Set(value As Integer)
            If c_recRealisation = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recRealisation")
            End If
            c_recRealisation = Value
        End Set
    End Property
    Public Property Installed As Integer
        Get
            Return c_recInstalled
        End Get
        Set(value As Integer)
            If c_recInstalled = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recInstalled")
            End If
            c_recInstalled = Value
        End Set
    End Property
    Public Property IsSTO As Boolean
        Get
            Return c_recIsSTO
        End Get
        Set(value As Boolean)
            If c_recIsSTO = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recIsSTO")
            End If
            c_recIsSTO = Value
        End Set
    End Property
    Public Property Description As String
        Get
            Return c_recDescription
        End Get
        Set(value As String)
            If c_recDescription = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recDescription")
            End If
            c_recDescription = Value
        End Set
    End Property
    Public Property ReplaceState As Integer
        Get
            Return c_recReplaceState
        End Get
        Set(value As Integer)
            If c_recReplaceState = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recReplaceState")
            End If
            c_recReplaceState = Value
        End Set
    End Property
    ''' <summary>
    ''' Stamps the row as taken into work by setting recInWork and recInWorker to the expressions
    ''' getdate() and suser_sname(), directly by recID rather than through Save. The in-memory
    ''' InWork and InWorker fields are not touched, so call Reload to see the stamp. Returns True
    ''' when Session.LastException is Nothing after the statement.
    ''' </summary>
    Function RunInwork() As Boolean
        Dim SQL As New SQL.classSQLCollection
        With SQL
            .Add("[recInWork]", "getdate()", True)
            .Add("[recInWorker]", "suser_sname()", True)
        End With
        Program.Session.Execute("update [dbo].[Reclamations] " & SQL.UpdateData & " where [recID] = " & ID)
        Return Program.Session.LastException Is Nothing
    End Function
    ''' <summary>
    ''' Sets both in-work columns to null by recID; it uses the same result check as RunInwork and
    ''' likewise needs Reload to refresh the fields.
    ''' </summary>
    Function ReturnInwork() As Boolean
        Dim SQL As New SQL.classSQLCollection
        With SQL
            .Add("[recInWork]", "null", True)
            .Add("[recInWorker]", "null", True)
        End With
        Program.Session.Execute("update [dbo].[Reclamations] " & SQL.UpdateData & " where [recID] = " & ID)
        Return Program.Session.LastException Is Nothing
    End Function

    ''' <summary>
    ''' DateTime.MinValue means no in-work stamp, since LoadInfo maps a NULL recInWork to it.
    ''' SaveSQL writes neither recInWork nor recInWorker, so this setter changes only memory;
    ''' RunInwork and ReturnInwork change the row.
    ''' </summary>
    Public Property InWork As Date
        Get
            Return c_recInWork
        End Get
        Set(value As Date)
            If c_recInWork = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recInWork")
            End If
            c_recInWork = Value
        End Set
    End Property
    Public Property InWorker As String
        Get
            Return c_recInWorker
        End Get
        Set(value As String)
            If c_recInWorker = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recInWorker")
            End If
            c_recInWorker = Value
        End Set
    End Property
    Public Property Price As Double
        Get
            Return c_recPrice
        End Get
        Set(value As Double)
            If c_recPrice = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recPrice")
            End If
            c_recPrice = Value
        End Set
    End Property
    Public Property SourceDocument As Integer
        Get
            Return c_recSourceDocument
        End Get
        Set(value As Integer)
            If c_recSourceDocument = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recSourceDocument")
            End If
            c_recSourceDocument = Value
        End Set
    End Property
    Public Property VendorContract As Integer
        Get
            Return c_recVendorContract
        End Get
        Set(value As Integer)
            If c_recVendorContract = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recVendorContract")
            End If
            c_recVendorContract = Value
        End Set
    End Property
    Public Property VendorCode As String
        Get
            Return c_recVendorCode
        End Get
        Set(value As String)
            If c_recVendorCode = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recVendorCode")
            End If
            c_recVendorCode = Value
        End Set
    End Property
    Public Property VendorName As String
        Get
            Return c_recVendorName
        End Get
        Set(value As String)
            If c_recVendorName = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recVendorName")
            End If
            c_recVendorName = Value
        End Set
    End Property
    Public Property VendorCount As Double
        Get
            Return c_recVendorCount
        End Get
        Set(value As Double)
            If c_recVendorCount = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recVendorCount")
            End If
            c_recVendorCount = Value
        End Set
    End Property
    Public Property VendorPrice As Double
        Get
            Return c_recVendorPrice
        End Get
        Set(value As Double)
            If c_recVendorPrice = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recVendorPrice")
            End If
            c_recVendorPrice = Value
        End Set
    End Property
    Public Property Status As Integer
        Get
            Return c_recStatus
        End Get
        Set(value As Integer)
            If c_recStatus = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recStatus")
            End If
            c_recStatus = Value
        End Set
    End Property
    Public Property StatusDate As Date
        Get
            Return c_recStatusDate
        End Get
        Set(value As Date)
            If c_recStatusDate = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recStatusDate")
            End If
            c_recStatusDate = Value
        End Set
    End Property
    ''' <summary>
    ''' MinValue means not closed. In that case SaveSQL writes NULL to both recClosed and recCloser,
    ''' ignoring any Closer text; otherwise it writes both values.
    ''' </summary>
    Public Property Closed As Date
        Get
            Return c_recClosed
        End Get
        Set(value As Date)
            If c_recClosed = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recClosed")
            End If
            c_recClosed = Value
        End Set
    End Property
    Public Property Closer As String
        Get
            Return c_recCloser
        End Get
        Set(value As String)
            If c_recCloser = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recCloser")
            End If
            c_recCloser = Value
        End Set
    End Property
    ''' <summary>
    ''' Compares by InnerXml, so assigning a different document with identical markup is a no-op
    ''' that raises nothing. Assigning replaces the reference, so later SetEx calls edit the
    ''' document that was assigned.
    ''' </summary>
    Public Property Ex As Xml.XmlDocument
        Get
            Return c_recEx
        End Get
        Set(value As Xml.XmlDocument)
            If c_recEx.InnerXml = Value.InnerXml Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recEx")
            End If
            c_recEx = Value
        End Set
    End Property
    ''' <summary>
    ''' Creates the child element under data on first use, then sets its text. Example: on &lt;data
    ''' /&gt; SetEx("a", "1") yields &lt;data&gt;&lt;a&gt;1&lt;/a&gt;&lt;/data&gt;, and a second
    ''' call only replaces the text. It neither sets Changed nor raises IsChanged, yet Save still
    ''' writes the edit because SaveSQL reads InnerXml.
    ''' </summary>
    Sub SetEx(ByVal name As String, ByVal value As String)
        If c_recEx("data")(name) Is Nothing Then c_recEx("data").AppendChild(c_recEx.CreateElement(name))
        c_recEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' Returns def only when no child of that name exists under data, so GetEx("b", "-") on
    ''' &lt;data&gt;&lt;a&gt;1&lt;/a&gt;&lt;/data&gt; returns "-". An element that exists but is
    ''' empty returns an empty string, not def.
    ''' </summary>
    Function GetEx(ByVal name As String, Optional ByVal def As String = "") As String
        If c_recEx("data")(name) Is Nothing Then
            Return def
        Else
            Return c_recEx("data")(name).InnerText
        End If

    End Function
    Public Property AuthorDevision As Integer
        Get
            Return c_recAuthorDevision
        End Get
        Set(value As Integer)
            If c_recAuthorDevision = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recAuthorDevision")
            End If
            c_recAuthorDevision = Value
        End Set
    End Property
    Public Property Complect As String
        Get
            Return c_recComplect
        End Get
        Set(value As String)
            If c_recComplect = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recComplect")
            End If
            c_recComplect = Value
        End Set
    End Property
    Public Property GoodState As String
        Get
            Return c_recGoodState
        End Get
        Set(value As String)
            If c_recGoodState = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recGoodState")
            End If
            c_recGoodState = Value
        End Set
    End Property
    Public Property Comment As String
        Get
            Return c_recComment
        End Get
        Set(value As String)
            If c_recComment = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recComment")
            End If
            c_recComment = Value
        End Set
    End Property
    ''' <summary>
    ''' Backed by the recDiscard column; MinValue maps to and from NULL in both LoadInfo and
    ''' SaveSQL.
    ''' </summary>
    Public Property Discarded As Date
        Get
            Return c_recDiscarded
        End Get
        Set(value As Date)
            If c_recDiscarded = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "recDiscarded")
            End If
            c_recDiscarded = Value
        End Set
    End Property
    ''' <summary>
    ''' True once the row's recNulled column holds a date. Nulled has no setter and SaveSQL does not
    ''' write it, so the value comes only from the database.
    ''' </summary>
    Public ReadOnly Property IsNulled As Boolean
        Get
            Return c_recNulled <> DateTime.MinValue
        End Get
    End Property
    Public ReadOnly Property Nulled As Date
        Get
            Return c_recNulled
        End Get
    End Property
    ''' <summary>
    ''' Sended and Sender are read-only copies of recSended and recSender; LoadInfo resets them to
    ''' MinValue and an empty string when the columns are NULL.
    ''' </summary>
    Public ReadOnly Property Sended As Date
        Get
            Return c_recSended
        End Get
    End Property
    Public ReadOnly Property Sender As String
        Get
            Return c_recSender
        End Get
    End Property
    ''' <summary>
    ''' This and the following vehicle fields store the value directly, with no equality check, no
    ''' Changed flag and no IsChanged event; SaveSQL still writes them on the next Save.
    ''' </summary>
    Public Property CarRun As Integer
        Get
            Return c_recCarRun
        End Get
        Set(value As Integer)
            c_recCarRun = Value
        End Set
    End Property
    Public Property GoodRun As Integer
        Get
            Return c_recGoodRun
        End Get
        Set(value As Integer)
            c_recGoodRun = Value
        End Set
    End Property
    Public Property Engine As String
        Get
            Return c_recEngine
        End Get
        Set(value As String)
            c_recEngine = Value
        End Set
    End Property
    Public Property EngineNumber As String
        Get
            Return c_recEngineNumber
        End Get
        Set(value As String)
            c_recEngineNumber = Value
        End Set
    End Property
    Public Property License As String
        Get
            Return c_recLicense
        End Get
        Set(value As String)
            c_recLicense = Value
        End Set
    End Property
    Public Property VIN As String
        Get
            Return c_recVIN
        End Get
        Set(value As String)
            c_recVIN = Value
        End Set
    End Property
    Public Property CasisNum As String
        Get
            Return c_recCasisNum
        End Get
        Set(value As String)
            c_recCasisNum = Value
        End Set
    End Property
    Public Property ComissionResult As String
        Get
            Return c_recComissionResult
        End Get
        Set(value As String)
            c_recComissionResult = Value
        End Set
    End Property


#End Region

#Region "Constructor"

    ''' <summary>
    ''' Copies the reader's current row into the fields. Columns read without an IsDBNull check must
    ''' not be NULL, because converting DBNull to these field types fails. For guarded columns, a
    ''' NULL either keeps the field's previous value or resets it to an empty marker, depending on
    ''' the column.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_recID = reader("recID")
        c_recGUID = reader("recGUID")
        c_recType = reader("recType")
        c_recDate = reader("recDate")
        c_recAuthor = reader("recAuthor")
        c_recDevision = reader("recDevision")
        c_recCode = reader("recCode")
        c_recArt = reader("recArt")
        c_recName = reader("recName")
        c_recCount = reader("recCount")
        c_recSalePrice = reader("recSalePrice")
        If Not IsDBNull(reader("recClient")) Then c_recClient = reader("recClient")
        If Not IsDBNull(reader("recRealisation")) Then c_recRealisation = reader("recRealisation")
        c_recInstalled = reader("recInstalled")
        c_recIsSTO = reader("recIsSTO")
        c_recDescription = reader("recDescription")
        c_recReplaceState = reader("recReplaceState")
        ' A NULL in-work stamp resets both fields instead of keeping the old values, so a Reload
        ' after ReturnInwork clears them in memory; Discard, Nulled, Sended and Sender are handled
        ' the same way.
        If Not IsDBNull(reader("recInWork")) Then c_recInWork = reader("recInWork") Else c_recInWork = DateTime.MinValue
        If Not IsDBNull(reader("recInWorker")) Then c_recInWorker = reader("recInWorker") Else c_recInWorker = Nothing
        If Not IsDBNull(reader("recPrice")) Then c_recPrice = reader("recPrice")
        If Not IsDBNull(reader("recSourceDocument")) Then c_recSourceDocument = reader("recSourceDocument")
        If Not IsDBNull(reader("recVendorContract")) Then c_recVendorContract = reader("recVendorContract")
        If Not IsDBNull(reader("recVendorCode")) Then c_recVendorCode = reader("recVendorCode")
        If Not IsDBNull(reader("recVendorName")) Then c_recVendorName = reader("recVendorName")
        If Not IsDBNull(reader("recVendorCount")) Then c_recVendorCount = reader("recVendorCount")
        If Not IsDBNull(reader("recVendorPrice")) Then c_recVendorPrice = reader("recVendorPrice")
        If Not IsDBNull(reader("recStatus")) Then c_recStatus = reader("recStatus")
        If Not IsDBNull(reader("recStatusDate")) Then c_recStatusDate = reader("recStatusDate")
        If Not IsDBNull(reader("recClosed")) Then c_recClosed = reader("recClosed")
        If Not IsDBNull(reader("recCloser")) Then c_recCloser = reader("recCloser")
        If Not IsDBNull(reader("recDiscard")) Then c_recDiscarded = reader("recDiscard") Else c_recDiscarded = DateTime.MinValue
        If Not IsDBNull(reader("recNulled")) Then c_recNulled = reader("recNulled") Else c_recNulled = DateTime.MinValue
        If Not IsDBNull(reader("recSended")) Then c_recSended = reader("recSended") Else c_recSended = DateTime.MinValue
        If Not IsDBNull(reader("recSender")) Then c_recSender = reader("recSender") Else c_recSender = ""
        ' recEx must hold well-formed XML. LoadXml fills a new document, so a reference obtained
        ' earlier from Ex is no longer the stored one after a reload.
        c_recEx = New Xml.XmlDocument : c_recEx.LoadXml(reader("recEx"))
        c_recAuthorDevision = reader("recAuthorDevision")
        c_recComplect = reader("recComplect")
        c_recGoodState = reader("recGoodState")
        c_recComment = reader("recComment")
        c_recCarRun = reader("recCarRun")
        c_recGoodRun = reader("recGoodRun")
        c_recEngine = reader("recEngine")
        c_recEngineNumber = reader("recEngineNumber")
        c_recLicense = reader("recLicense")
        c_recVIN = reader("recVIN")
        c_recCasisNum = reader("recCasisNum")
        c_recComissionResult = reader("recComissionResult")
        c_Loading = False
    End Sub
    ''' <summary>
    ''' Builds an object from a row the caller has already positioned with Read; this constructor
    ''' neither advances nor closes the reader. Defaults are set first, so any column that LoadInfo
    ''' skips on NULL still has a defined value.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_recGUID = Guid.NewGuid()
        c_recType = 0
        c_recDate = Now
        c_recAuthor = Program.Session.CurrentLogin.Login
        c_recDevision = DevisionServices.CurrentDevision.ID
        c_recArt = ""
        c_recName = ""
        c_recCount = 0
        c_recSalePrice = 0
        c_recClient = 0
        c_recRealisation = 0
        c_recInstalled = 0
        c_recIsSTO = False
        c_recDescription = ""
        c_recInWork = DateTime.MinValue
        c_recSended = DateTime.MinValue
        c_recSender = ""
        c_recNulled = DateTime.MinValue
        c_recDiscarded = DateTime.MinValue
        c_recAuthorDevision = DevisionServices.CurrentDevision.ID
        c_recComplect = "Полная комплектация"
        c_recGoodState = "Товарый вид сохранен, нет следов установки"
        c_recComment = ""
        c_recCarRun = 0
        c_recGoodRun = 0
        c_recEngine = ""
        c_recEngineNumber = ""
        c_recLicense = ""
        c_recVIN = ""
        c_recCasisNum = ""
        c_recComissionResult = ""
        ' The lines list starts empty; call FillEntry to load it.
        c_entry = New List(Of ReclamationEntry)
        LoadInfo(reader)

    End Sub
    ''' <summary>
    ''' With id = 0, creates a new unsaved object with an empty &lt;data /&gt; extra document.
    ''' Otherwise, loads the row with recID = id, over the given connection when one is passed, and
    ''' closes its own reader. The defaults repeat those of the reader constructor.
    ''' </summary>
    Public Sub New(Optional ByVal id As Integer = 0, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_recGUID = Guid.NewGuid()
        c_recType = 0
        c_recDate = Now
        c_recAuthor = Program.Session.CurrentLogin.Login
        c_recDevision = DevisionServices.CurrentDevision.ID
        c_recArt = ""
        c_recName = ""
        c_recCount = 0
        c_recSalePrice = 0
        c_recClient = 0
        c_recRealisation = 0
        c_recInstalled = 0
        c_recIsSTO = False
        c_recDescription = ""
        c_recInWork = DateTime.MinValue
        c_recSended = DateTime.MinValue
        c_recSender = ""
        c_recNulled = DateTime.MinValue
        c_recDiscarded = DateTime.MinValue
        c_recAuthorDevision = DevisionServices.CurrentDevision.ID
        c_recComplect = "Полная комплектация"
        c_recGoodState = "Товарый вид сохранен, нет следов установки"
        c_recComment = ""
        c_recCarRun = 0
        c_recGoodRun = 0
        c_recEngine = ""
        c_recEngineNumber = ""
        c_recLicense = ""
        c_recVIN = ""
        c_recCasisNum = ""
        c_recComissionResult = ""
        c_entry = New List(Of ReclamationEntry)
        If id = 0 Then
            c_IsNew = True
            c_recEx = New Xml.XmlDocument : c_recEx.LoadXml("<data />")
        Else
            Dim reader As SessionReader
            reader = Program.Session.ExecuteReader("SELECT * FROM [Reclamations] WHERE recID = " & id, , connection)
            ' If no row has that recID, LoadInfo is not called and the defaults set above remain
            ' in place.
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub
    ''' <summary>
    ''' Re-reads the row by c_recID over the session's default connection, overwriting unsaved edits
    ''' to every field that LoadInfo sets. It does nothing for a new object and does not refresh the
    ''' entry lines.
    ''' </summary>
    Sub Reload()
        If c_IsNew Then Return
        Dim reader_trade As SessionReader
        reader_trade = Program.Session.ExecuteReader("SELECT * FROM [Reclamations] WHERE recID = " & c_recID)
        If reader_trade.Read Then LoadInfo(reader_trade)
        reader_trade.Close()
    End Sub

    Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim cancel As Boolean = False
        RaiseEvent PreSave(cancel)
        If cancel Then Return False

        Dim sql As String
        sql = SaveSQL()

        If c_IsNew Then
            c_recID = Program.Session.ExecuteScalar(sql & " SELECT @@IDENTITY", , connection)
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(sql, , connection)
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
    ''' Builds the statement without running it: an INSERT while c_IsNew, otherwise an UPDATE
    ''' limited to WHERE recID = c_recID. MinValue dates for Closed and Discarded, and zero for
    ''' Client and Realisation, become NULL. The recID, recDate, recAuthor, in-work, sended and
    ''' nulled columns are not included.
    ''' </summary>
    Function SaveSQL() As String
        Dim cmd As SQL.classSQLCollection
        cmd = New SQL.classSQLCollection
        With cmd
            .Add("recGUID", c_recGUID)
            .Add("recType", c_recType)
            .Add("recDevision", c_recDevision)
            .Add("recCode", c_recCode)
            .Add("recArt", c_recArt)
            .Add("recName", c_recName)
            .Add("recCount", c_recCount)
            .Add("recSalePrice", c_recSalePrice)
            If c_recClient = 0 Then .Add("recClient", Nothing) Else .Add("recClient", c_recClient)
            If c_recRealisation = 0 Then .Add("recRealisation", Nothing) Else .Add("recRealisation", c_recRealisation)
            .Add("recInstalled", c_recInstalled)
            .Add("recIsSTO", c_recIsSTO)
            .Add("recDescription", c_recDescription)
            .Add("recReplaceState", c_recReplaceState)
            .Add("recPrice", c_recPrice)
            .Add("recSourceDocument", c_recSourceDocument)
            .Add("recVendorContract", c_recVendorContract)
            .Add("recVendorCode", c_recVendorCode)
            .Add("recVendorName", c_recVendorName)
            .Add("recVendorCount", c_recVendorCount)
            .Add("recVendorPrice", c_recVendorPrice)
            .Add("recStatus", c_recStatus)
            .Add("recStatusDate", c_recStatusDate)
            ' The closer is written only together with a close date, so setting Closed back to
            ' MinValue also nulls recCloser in the row.
            If c_recClosed = DateTime.MinValue Then
                .Add("recClosed", Nothing)
                .Add("recCloser", Nothing)
            Else
                .Add("recClosed", c_recClosed)
                .Add("recCloser", c_recCloser)
            End If
            .Add("recAuthorDevision", c_recAuthorDevision)
            .Add("recComplect", c_recComplect)
            .Add("recGoodState", c_recGoodState)
            .Add("recComment", c_recComment)
            If c_recDiscarded = DateTime.MinValue Then .Add("[recDiscard]", Nothing) Else .Add("[recDiscard]", c_recDiscarded)
            ' The whole extra document is saved as its InnerXml, which includes any edits made
            ' through SetEx.
            .Add("recEx", c_recEx.InnerXml)
            .Add("recCarRun", c_recCarRun)
            .Add("recGoodRun", c_recGoodRun)
            .Add("recEngine", c_recEngine)
            .Add("recEngineNumber", c_recEngineNumber)
            .Add("recLicense", c_recLicense)
            .Add("recVIN", c_recVIN)
            .Add("recCasisNum", c_recCasisNum)
            .Add("recComissionResult", c_recComissionResult)
        End With

        Dim sql As String
        sql = ""
        If c_IsNew Then
            sql = "INSERT INTO [Reclamations]" & cmd.InsertData
        Else
            sql = "UPDATE [Reclamations]" & cmd.UpdateData & " WHERE recID = " & c_recID
        End If

        Return sql
    End Function

#End Region


End Class
