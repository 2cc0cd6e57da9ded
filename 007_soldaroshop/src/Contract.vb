' Keeps one contract row in memory: it loads the row from a reader or by a GUID or integer key,
' lets callers edit it through properties, and writes it back with an insert or an update. Every
' constructor first sets defaults with c_Loading True, and LoadInfo then overwrites them and
' clears c_Loading. After that, setters mark the contract as changed and raise IsChanged with the
' column name. Extra settings are kept in an XML document under a data root. Its discounts element
' is filled by DiscountsQuery through the DiscountQuery event and read by GetPrice. Save lets
' PreSave and AfterPreSave handlers cancel, then inserts or updates, and reports failure through
' Session.LastException rather than by throwing.
Imports System.Xml
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports soldaro.pos
Imports soldaro.services.SQL
Imports lordetra.ui
Imports soldaro.services
Imports soldaro.services.MailSettings
Imports System.Linq

Public Class Contract
#Region "Variables"
    ''' <summary>
    ''' While True, the setters store values without setting c_Changed or raising IsChanged. Only
    ''' LoadInfo clears it, so a contract that never loaded a row keeps it True.
    ''' </summary>
    Private c_Loading As Boolean
    ''' <summary>
    ''' Set by the tracked setters, by SetEx and by nothing else in memory. Save clears it after a
    ''' successful write.
    ''' </summary>
    Private c_Changed As Boolean
    ''' <summary>
    ''' True only when a constructor was given a zero or empty key. Save then inserts instead of
    ''' updating, and the flag is cleared after the insert succeeds.
    ''' </summary>
    Private c_IsNew As Boolean
    Private c_contID As Integer
    Private c_contGUID As Guid
    Private c_contAuthor As String
    Private c_contType As Integer
    Private c_contInNumber As String
    Private c_contDate As DateTime
    Private c_contEndDate As DateTime
    Private c_contOutputed As DateTime
    Private c_contSigned As DateTime
    Private c_contCreated As DateTime
    Private c_contRS As Integer
    Private c_contClient As Integer
    Private c_contGetter As Integer
    Private c_contOwner As String
    Private c_contOwnerStatus As String
    Private c_contBase As String
    Private c_contDocumentLink As Integer
    Private c_contScanLink As String
    ''' <summary>
    ''' Read from contSumm and written back by Save, but no public property exposes it.
    ''' </summary>
    Private c_contSumm As Double
    Private c_contTotalSumm As Double
    ''' <summary>
    ''' Holds the extra settings under a root element named data. It is created as
    ''' &lt;data&gt;&lt;discounts /&gt;&lt;/data&gt; for new contracts and parsed from the contEx
    ''' column otherwise.
    ''' </summary>
    Private c_contEx As XmlDocument
    ''' <summary>
    ''' Like c_contSumm, it is loaded and saved but has no property.
    ''' </summary>
    Private c_contPaymentOffset As Integer
    Private c_contTitle As String
    Private c_contAssign As Integer
    Private c_contClosed As DateTime
    Private c_contCloser As String
    Private c_contPayMode As Integer
    Private c_contPayCollect As Integer
    Private c_contPayDays As Integer
    Private c_contPayDolgLimit As Double
    Private c_contFiles As Integer
    Private c_contManager As Integer

#End Region

#Region "Events"
    ''' <summary>
    ''' The prop argument is the database column name, such as contGUID, not the property name.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event Created(ByVal sender As Object)
    Public Event Saved(ByVal sender As Object)
    ''' <summary>
    ''' Raised once per good type by DiscountsQuery. Handlers add entries to e.Values, and their sum
    ''' becomes the stored discount.
    ''' </summary>
    Public Event DiscountQuery(ByVal cont As Contract, ByVal g As Good, ByRef e As Discounts)
    ''' <summary>
    ''' Collects discount entries from DiscountQuery handlers. An empty Values list means no
    ''' discount for that good type.
    ''' </summary>
    Public Class Discounts
        Public Property Values As List(Of Discount) = New List(Of Discount)

        Public Class Discount
            Public ID As String = ""
            Public Value As Double = 0
        End Class
    End Class

    ''' <summary>
    ''' Ensures the data/discounts element exists, then refreshes one child per good type unless the
    ''' unlinked attribute is the text True. For each type it raises DiscountQuery and writes the
    ''' sum of the returned values, rounded to 4 places, into the element g plus the type ID. For
    ''' example, values 5 and 2.5 give 7.5 in g3 for type 3. It edits the document directly, so
    ''' c_Changed is not set.
    ''' </summary>
    Public Sub DiscountsQuery()
        If Ex("data")("discounts") Is Nothing Then Ex("data").AppendChild(Ex.CreateElement("discounts"))
        ' With unlinked="True" the stored per-type discounts are left as they are.
        If Ex("data")("discounts").GetAttribute("unlinked") <> "True" Then
            For Each gt As Good In GoodTypes
                Dim d As New Discounts
                RaiseEvent DiscountQuery(Me, gt, d)
                Dim did = "g" & gt.ID
                ' The child element is created on first use, so every type in GoodTypes ends up
                ' with an element even when it has no discount.
                If Ex("data")("discounts")(did) Is Nothing Then Ex("data")("discounts").AppendChild(Ex.CreateElement(did))
                If d.Values.Count > 0 Then
                    Dim v As Double = 0
                    For Each dd In d.Values
                        v += dd.Value
                    Next
                    ' Midpoints round away from zero at the fourth decimal place.
                    Ex("data")("discounts")(did).InnerText = Math.Round(v, 4, MidpointRounding.AwayFromZero)
                Else
                    ' Writes 0 so that GetPrice finds the element and returns the base price
                    ' unchanged.
                    Ex("data")("discounts")(did).InnerText = 0
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Raised first by Save. Setting cancel to True stops the save before AfterPreSave and before
    ''' any SQL is run.
    ''' </summary>
    Public Event PreSave(ByVal sender As Object, ByRef cancel As Boolean)
    Public Event AfterPreSave(ByVal sender As Object, ByRef cancel As Boolean)
#End Region

#Region "Properties"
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

    ''' <summary> Код </summary>
    Public ReadOnly Property ID As Integer
        Get
            Return c_contID
        End Get
    End Property

    ''' <summary> Уникальный номер (GUID) </summary>
    Public Property GUID As Guid
        Get
            Return c_contGUID
        End Get
        Set(ByVal value As Guid)
            ' Each tracked setter follows the same pattern. An equal value does nothing, and a new
            ' value is stored in every case, but it is flagged and announced only after loading
            ' has finished.
            If c_contGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contGUID")
                End If
                c_contGUID = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Opens the contract in the editor of its type definition, passing no order, and ignores the
    ''' result of Config.
    ''' </summary>
    Public Sub Open()
        GetDefinition().Config(Nothing, Me)
    End Sub

    ''' <summary> Автор </summary>
    Public Property Author As String
        Get
            Return c_contAuthor
        End Get
        Set(ByVal value As String)
            If c_contAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contAuthor")
                End If
                c_contAuthor = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Looks up the type definition in ContractTypes by the type number turned into a string. A
    ''' negative type returns Nothing, so Open and Edit would then call Config on Nothing.
    ''' </summary>
    Public Function GetDefinition() As ContractType
        If c_contType >= 0 Then
            Return DirectCast(ContractTypes(CStr(c_contType)), ContractType)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary> Тип договора </summary>
    Public Property Type As Integer
        Get
            Return c_contType
        End Get
        Set(ByVal value As Integer)
            If c_contType <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contType")
                End If
                c_contType = value
            End If
        End Set
    End Property

    Public Property InNumber As String
        Get
            Return c_contInNumber
        End Get
        Set(ByVal value As String)
            If c_contInNumber <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contInNumber")
                End If
                c_contInNumber = value
            End If
        End Set
    End Property

    ''' <summary> Дата заключения договора </summary>
    Public Property [Date] As DateTime
        Get
            Return c_contDate
        End Get
        Set(ByVal value As DateTime)
            If c_contDate <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contDate")
                End If
                c_contDate = value
            End If
        End Set
    End Property

    ''' <summary> Дата окончания договора </summary>
    Public Property EndDate As DateTime
        Get
            Return c_contEndDate
        End Get
        Set(ByVal value As DateTime)
            If c_contEndDate <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contEndDate")
                End If
                c_contEndDate = value
            End If
        End Set
    End Property

    ''' <summary> Дата выдачи экземпляра Заказчику </summary>
    Public Property Outputed As DateTime
        Get
            Return c_contOutputed
        End Get
        Set(ByVal value As DateTime)
            If c_contOutputed <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contOutputed")
                End If
                c_contOutputed = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Marks the contract as signed directly in the database with the server's getdate(), without
    ''' going through Save and without touching c_Changed. Incoming contracts, meaning those with a
    ''' non-empty InNumber, are refused until at least one scan file is attached. The gui flag only
    ''' controls whether warnings and errors are shown; the return value reports the outcome either
    ''' way.
    ''' </summary>
    Public Function SetSigned(Optional ByVal gui As Boolean = False) As Boolean
        If c_contInNumber <> "" Then
            If FilesCount = 0 Then
                If gui Then UI.Warning("Для всех входящих договоров необходимо прикрепить подписанную скан-копию договора", Nothing)
                Return False
            End If
        End If
        Dim updateCollection As New SQL.classSQLCollection
        Dim fl = updateCollection
        ' The True flag passes getdate() through as an SQL expression; Save uses the same form for
        ' NULL.
        fl.Add("[contSigned]", "getdate()", True)
        fl = Nothing
        Session.Execute("update [dbo].[Contract] " & updateCollection.UpdateData & " where [contID] = " & ID, False, Nothing)
        If Session.LastException Is Nothing Then
            ' The local value is the client's Now, so it can differ slightly from the time stored
            ' by the server.
            c_contSigned = Now
            Return True
        Else
            If gui Then UI.[Error]("Ошибка: " & Session.LastException.Message, Nothing)
            Return False
        End If
    End Function

    ''' <summary>
    ''' An unsigned contract holds DateTime.MinValue, which is what LoadInfo assigns for a NULL
    ''' contSigned.
    ''' </summary>
    Public ReadOnly Property IsSigned As Boolean
        Get
            Return c_contSigned <> Nothing
        End Get
    End Property
    Public ReadOnly Property Signed As DateTime
        Get
            Return c_contSigned
        End Get
    End Property
    ''' <summary>
    ''' The setter only changes memory, because Save has no column for contCreated. Author behaves
    ''' the same way.
    ''' </summary>
    Public Property CreateDate As DateTime
        Get
            Return c_contCreated
        End Get
        Set(ByVal value As DateTime)
            If c_contCreated <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contCreated")
                End If
                c_contCreated = value
            End If
        End Set
    End Property
    Public Property RS As Integer
        Get
            Return c_contRS
        End Get
        Set(ByVal value As Integer)
            If c_contRS <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contRS")
                End If
                c_contRS = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Besides the tracked change, a Getter that is still 0 is copied from the new Client. That
    ''' copy bypasses the Getter setter, so no IsChanged is raised for contGetter. For example,
    ''' setting Client to 42 on a new contract also makes Getter 42.
    ''' </summary>
    Public Property Client As Integer
        Get
            Return c_contClient
        End Get
        Set(ByVal value As Integer)
            If c_contClient <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contClient")
                End If
                c_contClient = value
                If c_contGetter = 0 Then c_contGetter = c_contClient
            End If
        End Set
    End Property
    Public Property Getter As Integer
        Get
            Return c_contGetter
        End Get
        Set(ByVal value As Integer)
            If c_contGetter <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contGetter")
                End If
                c_contGetter = value
            End If
        End Set
    End Property

    Public Property Owner As String
        Get
            Return c_contOwner
        End Get
        Set(ByVal value As String)
            If c_contOwner <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contOwner")
                End If
                c_contOwner = value
            End If
        End Set
    End Property
    Public Property OwnerStatus As String
        Get
            Return c_contOwnerStatus
        End Get
        Set(ByVal value As String)
            If c_contOwnerStatus <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contOwnerStatus")
                End If
                c_contOwnerStatus = value
            End If
        End Set
    End Property
    Public Property Base As String
        Get
            Return c_contBase
        End Get
        Set(ByVal value As String)
            If c_contBase <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contBase")
                End If
                c_contBase = value
            End If
        End Set
    End Property

    Public Property DocumentLink As Integer
        Get
            Return c_contDocumentLink
        End Get
        Set(ByVal value As Integer)
            If c_contDocumentLink <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contDocumentLink")
                End If
                c_contDocumentLink = value
            End If
        End Set
    End Property

    Public Property ScanLink As String
        Get
            Return c_contScanLink
        End Get
        Set(ByVal value As String)
            If c_contScanLink <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contScanLink")
                End If
                c_contScanLink = value
            End If
        End Set
    End Property

    Public Property TotalSumm As Double
        Get
            Return c_contTotalSumm
        End Get
        Set(ByVal value As Double)
            If c_contTotalSumm <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contTotalSumm")
                End If
                c_contTotalSumm = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads a named child of data, returning def when the element is missing. An element that
    ''' exists but is empty returns an empty string, not def.
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "") As String
        If c_contEx("data")(name) Is Nothing Then
            Return def
        End If
        Return c_contEx("data")(name).InnerText
    End Function
    ''' <summary>
    ''' Creates the element if needed and marks the contract changed even while loading, but raises
    ''' no IsChanged event.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        If c_contEx("data")(name) Is Nothing Then
            c_contEx("data").AppendChild(c_contEx.CreateElement(name))
        End If
        c_contEx("data")(name).InnerText = value
        c_Changed = True
    End Sub
    Public Property Ex As XmlDocument
        Get
            Return c_contEx
        End Get
        Set(ByVal value As XmlDocument)
            ' Replacement is decided by comparing the serialized XML, so an equal document with a
            ' different object is ignored.
            If c_contEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contEx")
                End If
                c_contEx = value
            End If
        End Set
    End Property

    Public Property Title As String
        Get
            Return c_contTitle
        End Get
        Set(ByVal value As String)
            If c_contTitle <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contTitle")
                End If
                c_contTitle = value
            End If
        End Set
    End Property

    Public Property Assign As Integer
        Get
            Return c_contAssign
        End Get
        Set(ByVal value As Integer)
            If c_contAssign <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contAssign")
                End If
                c_contAssign = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Adds 2 days to PayDays when PayDays is positive. For example, 10 gives 12, and 0 or a
    ''' negative value gives 0.
    ''' </summary>
    Public ReadOnly Property PayProsrochka As Integer
        Get
            If PayDays > 0 Then Return PayDays + 2 Else Return 0
        End Get
    End Property

    ''' <summary>
    ''' Open contracts hold DateTime.MinValue; LoadInfo assigns it when contClosed is NULL.
    ''' </summary>
    Public ReadOnly Property IsClosed As Boolean
        Get
            Return c_contClosed <> Nothing
        End Get
    End Property

    Public ReadOnly Property Closed As DateTime
        Get
            Return c_contClosed
        End Get
    End Property

    Public ReadOnly Property Closer As String
        Get
            Return c_contCloser
        End Get
    End Property

    ''' <summary>
    ''' Counts orders linked to this contract whose ordCompleted is set.
    ''' </summary>
    Public Function GetCompletedOrdersCount() As Integer
        Return Session.ExecuteScalar("select count(*) from [dbo].[Orders] where [ordContract] = " & ID & " And [ordCompleted] Is Not null", False, Nothing)
    End Function

    ''' <summary>
    ''' Reads the contract's balance from the shop_ContractBalance view or table and rounds it to 2
    ''' decimals, with midpoints away from zero.
    ''' </summary>
    Public Function GetBalance() As Double
        Dim b As Double = Session.ExecuteScalar("Select [pioBalance] from [dbo].[shop_ContractBalance] where [pioContract] = " & ID, False, Nothing)
        Return Math.Round(b, 2, MidpointRounding.AwayFromZero)

    End Function

#End Region

    ''' <summary>
    ''' Copies one row into the fields without raising events, and ends by clearing c_Loading so
    ''' that later property changes are tracked. Nullable dates become DateTime.MinValue when NULL.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_contID = reader("contID")
        c_contGUID = DirectCast(reader("contGUID"), Guid)
        c_contAuthor = reader("contAuthor")
        c_contType = reader("contType")
        c_contInNumber = reader("contInNumber")
        c_contDate = reader("contDate")
        If Not IsDBNull(reader("contEndDate")) Then c_contEndDate = reader("contEndDate") Else c_contEndDate = Nothing
        If Not IsDBNull(reader("contOutputed")) Then c_contOutputed = reader("contOutputed") Else c_contOutputed = Nothing
        If Not IsDBNull(reader("contSigned")) Then c_contSigned = reader("contSigned") Else c_contSigned = Nothing
        c_contCreated = reader("contCreated")
        c_contRS = reader("contRS")
        c_contClient = reader("contClient")
        c_contGetter = reader("contGetter")
        c_contOwner = reader("contOwner")
        c_contOwnerStatus = reader("contOwnerStatus")
        c_contBase = reader("contBase")
        ' A NULL link keeps the value already in the field, which is 0 from the constructors.
        ' contScanLink is handled the same way below.
        If Not IsDBNull(reader("contDocumentLink")) Then c_contDocumentLink = reader("contDocumentLink")
        If Not IsDBNull(reader("contAssign")) Then c_contAssign = reader("contAssign") Else c_contAssign = 0
        If Not IsDBNull(reader("contTotalSumm")) Then c_contTotalSumm = reader("contTotalSumm") Else c_contTotalSumm = 0
        If Not IsDBNull(reader("contClosed")) Then
            c_contClosed = reader("contClosed")
            ' The closer is only read for a closed contract; for an open one it is reset to an
            ' empty string.
            If Not IsDBNull(reader("contCloser")) Then c_contCloser = reader("contCloser")
        Else
            c_contClosed = Nothing
            c_contCloser = ""
        End If

        If Not IsDBNull(reader("contScanLink")) Then c_contScanLink = reader("contScanLink")
        c_contTitle = reader("contTitle")
        c_contSumm = reader("contSumm")
        c_contEx = New XmlDocument
        ' contEx must hold well-formed XML; GetEx, SetEx, DiscountsQuery and GetPrice all expect a
        ' data root.
        c_contEx.LoadXml(reader("contEx"))
        c_contPaymentOffset = reader("contPaymentOffset")
        c_contPayCollect = reader("contPayCollect")
        c_contPayDays = reader("contPayDays")
        c_contPayDolgLimit = reader("contPayDolgLimit")
        c_contPayMode = reader("contPayMode")
        c_contFiles = reader("contFiles")
        If Not IsDBNull(reader("contManager")) Then c_contManager = reader("contManager") Else c_contManager = 0
        ' Goes through the auto-property, so Group has no change tracking.
        Me.Group = reader("contGroup")
        c_Loading = False
    End Sub

    Public Function Edit() As Boolean
        Return GetDefinition.Config(Nothing, Me)
    End Function

    ''' <summary>
    ''' Passes the order to the type's Config so the editor can work in the context of that order,
    ''' and returns Config's result.
    ''' </summary>
    Public Function Edit(ByVal o As Order) As Boolean
        Return GetDefinition.Config(o, Me)
    End Function

    Public Property PayDolgLimit As Double
        Get
            Return c_contPayDolgLimit
        End Get
        Set(ByVal value As Double)
            If c_contPayDolgLimit <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contPayDolgLimit")
                End If
                c_contPayDolgLimit = value
            End If
        End Set
    End Property
    Public Property PayDays As Integer
        Get
            Return c_contPayDays
        End Get
        Set(ByVal value As Integer)
            If c_contPayDays <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contPayDays")
                End If
                c_contPayDays = value
            End If
        End Set
    End Property
    Public Property PayCollect As Integer
        Get
            Return c_contPayCollect
        End Get
        Set(ByVal value As Integer)
            If c_contPayCollect <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contPayCollect")
                End If
                c_contPayCollect = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored as the integer contPayMode, where pmPrePay is 0 and pmOffset is 1.
    ''' </summary>
    Public Enum PayModes
        pmPrePay
        pmOffset
    End Enum
    Public Property PayMode As PayModes
        Get
            Return c_contPayMode
        End Get
        Set(ByVal value As PayModes)
            If c_contPayMode <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "contPayMode")
                End If
                c_contPayMode = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Unlike most setters, this one stores any value without flagging a change or raising
    ''' IsChanged.
    ''' </summary>
    Public Property Manager As Integer
        'Код менеджера по договору
        Get
            Return c_contManager
        End Get
        Set(ByVal value As Integer)
            c_contManager = value
        End Set
    End Property

    Public ReadOnly Property FilesCount As Integer
        'Количество прикреплённых ксерокопий
        Get
            Return c_contFiles
        End Get
    End Property

    Public Property [Group] As String

    ''' <summary>
    ''' For a new contract only the memory value changes, and Save writes it in the insert. For a
    ''' saved contract the column is updated at once, and the memory value changes only if that
    ''' update reports no exception.
    ''' </summary>
    Public Function SetFilesCount(ByVal count As Integer) As Boolean
        If Me.IsNew Then
            c_contFiles = count
            Return True
        Else
            Session.Execute($"update Contract set contFiles = {count} where contID = {ID}", False, Nothing)
            If Session.LastException Is Nothing Then
                c_contFiles = count
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Builds a contract from a reader that is already on a row. The defaults are overwritten by
    ''' LoadInfo, which also leaves tracking switched on.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_contGUID = Guid.NewGuid
        c_contInNumber = ""
        c_contDate = Today
        c_contEndDate = Nothing
        c_contOutputed = Nothing
        c_contSigned = Nothing
        c_contCreated = Now
        c_contOwner = ""
        c_contOwnerStatus = ""
        c_contBase = ""
        c_contScanLink = ""
        c_contSumm = 0
        c_contTotalSumm = 0
        c_contPaymentOffset = 0
        c_contTitle = ""
        c_contAssign = 0
        c_contClosed = Nothing
        c_contCloser = Nothing
        c_contPayMode = 0
        c_contPayCollect = 0
        c_contPayDays = 0
        c_contPayDolgLimit = 0
        c_contFiles = 0
        c_contManager = 0
        Me.Group = ""
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' Applies this contract's stored discount for good type gt to a price. When the baseprice
    ''' attribute is "1" and lowprice is positive, the discount starts from lowprice instead of
    ''' saleprice. For example, with saleprice 200, lowprice 150, baseprice "1" and a discount of
    ''' 10, the result is 150 × 90 / 100 = 135.00, which is then passed to Prices.RoundPrice unless
    ''' the element's round attribute is "False".
    ''' </summary>
    Public Function GetPrice(ByVal lowprice As Double, ByVal saleprice As Double, ByVal gt As Integer) As Double
        Dim ds = Ex("data")("discounts")
        If ds Is Nothing Then Return saleprice
        Dim fprice As Double = saleprice
        If ds.GetAttribute("baseprice") = "1" And lowprice > 0 Then fprice = lowprice
        ' A missing g element returns saleprice even when baseprice would have chosen lowprice.
        If ds("g" & gt) Is Nothing Then Return saleprice
        Dim discount As Double = ds("g" & gt).InnerText

        ' A zero discount returns the chosen base price without the 2-decimal rounding or
        ' RoundPrice.
        If discount = 0 Then Return fprice
        Dim res = Math.Round(fprice * (100 - discount) / 100, 2, MidpointRounding.AwayFromZero)

        If ds("g" & gt).GetAttribute("round") <> "False" Then res = Prices.RoundPrice(res)

        Return res
    End Function

    ''' <summary>
    ''' Guid.Empty makes a new, unsaved contract whose default assignment comes from the
    ''' cont_defassign right. Any other GUID loads the matching row. If no row matches, LoadInfo is
    ''' not called, so the defaults remain, Ex stays Nothing and c_Loading stays True.
    ''' </summary>
    Public Sub New(ByVal id As Guid, Optional ByVal connection As SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_contGUID = Guid.NewGuid
        c_contInNumber = ""
        c_contDate = Today
        c_contEndDate = Nothing
        c_contOutputed = Nothing
        c_contSigned = Nothing
        c_contCreated = Now
        c_contOwner = ""
        c_contOwnerStatus = ""
        c_contBase = ""
        c_contScanLink = ""
        c_contSumm = 0
        c_contTotalSumm = 0
        c_contPaymentOffset = 0
        c_contTitle = ""
        c_contAssign = 0
        c_contClosed = Nothing
        c_contCloser = Nothing
        c_contPayMode = 0
        c_contPayCollect = 0
        c_contPayDays = 0
        c_contPayDolgLimit = 0
        c_contFiles = 0
        c_contManager = 0
        Me.Group = ""
        ' For a new contract LoadInfo never runs, so c_Loading stays True and property changes are
        ' not flagged or announced until the object is reloaded.
        If id = Nothing Then
            c_IsNew = True
            ' "dev" assigns the current division's ID and "wh" assigns its warehouse. Any other
            ' right value leaves the assignment at 0.
            Select Case Rights.GetRight("cont_defassign")
                Case "dev"
                    c_contAssign = DevisionServices.CurrentDevision.ID
                Case "wh"
                    c_contAssign = DevisionServices.CurrentDevision.Warehouse
            End Select
            c_contEx = New XmlDocument()
            c_contEx.LoadXml("<data><discounts /></data>")
        Else
            Dim reader As SessionReader = Session.ExecuteReader("Select * FROM [Contract] WHERE contGUID = '" & id.ToString & "'", False, connection)
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Same as the GUID constructor, keyed by contID, where 0 means a new contract. A new contract
    ''' also gets docmode 1 through SetEx, which makes Changed True from the start, unlike the GUID
    ''' constructor.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_contGUID = Guid.NewGuid
        c_contInNumber = ""
        c_contDate = Today
        c_contEndDate = Nothing
        c_contOutputed = Nothing
        c_contSigned = Nothing
        c_contCreated = Now
        c_contOwner = ""
        c_contOwnerStatus = ""
        c_contBase = ""
        c_contScanLink = ""
        c_contSumm = 0
        c_contTotalSumm = 0
        c_contPaymentOffset = 0
        c_contTitle = ""
        c_contAssign = 0
        c_contClosed = Nothing
        c_contCloser = Nothing
        c_contPayMode = 0
        c_contPayCollect = 0
        c_contPayDays = 0
        c_contPayDolgLimit = 0
        c_contFiles = 0
        c_contManager = 0
        Me.Group = ""
        If id = Nothing Then
            c_IsNew = True
            Select Case Rights.GetRight("cont_defassign")
                Case "dev"
                    c_contAssign = DevisionServices.CurrentDevision.ID
                Case "wh"
                    c_contAssign = DevisionServices.CurrentDevision.Warehouse
            End Select
            c_contEx = New XmlDocument()
            c_contEx.LoadXml("<data><discounts /></data>")
            Me.SetEx("docmode", "1")
        Else
            Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [Contract] WHERE contID = " & id, False, connection)
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns False when a handler cancels or when the SQL reports an exception. In both cases
    ''' IsNew and Changed stay as they were. Author, CreateDate, Signed, Closed and Closer are not
    ''' written here.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim cancel As Boolean = False
        RaiseEvent PreSave(Me, cancel)
        If cancel Then Return False
        RaiseEvent AfterPreSave(Me, cancel)
        If cancel Then Return False
        Dim updateCollection As New SQL.classSQLCollection

        Dim fl = updateCollection
        fl.Add("contGUID", c_contGUID.ToString, False)
        fl.Add("contType", c_contType, False)
        fl.Add("contInNumber", c_contInNumber, False)
        fl.Add("contDate", c_contDate, False)
        fl.Add("contEndDate", c_contEndDate, False)
        fl.Add("contOutputed", c_contOutputed, False)
        fl.Add("contRS", c_contRS, False)
        fl.Add("contClient", c_contClient, False)
        fl.Add("contGetter", c_contGetter, False)
        fl.Add("contOwner", c_contOwner, False)
        fl.Add("contOwnerStatus", c_contOwnerStatus, False)
        fl.Add("contBase", c_contBase, False)
        If c_contDocumentLink = 0 Then
            ' A DocumentLink of 0 is stored as an SQL NULL rather than 0.
            fl.Add("contDocumentLink", "NULL", True)
        Else
            fl.Add("contDocumentLink", c_contDocumentLink, False)
        End If
        fl.Add("contScanLink", c_contScanLink, False)
        fl.Add("contSumm", c_contSumm, False)
        ' A zero total, like a zero Assign or Manager below, is passed as Nothing instead of the
        ' number.
        If c_contTotalSumm = 0 Then
            fl.Add("[contTotalSumm]", Nothing, False)
        Else
            fl.Add("[contTotalSumm]", c_contTotalSumm, False)
        End If
        fl.Add("contEx", c_contEx.InnerXml, False)
        fl.Add("contPaymentOffset", c_contPaymentOffset, False)
        fl.Add("contTitle", c_contTitle, False)
        If c_contAssign > 0 Then
            fl.Add("contAssign", c_contAssign, False)
        Else
            fl.Add("contAssign", Nothing, False)
        End If
        fl.Add("contPayMode", c_contPayMode, False)
        fl.Add("contPayCollect", c_contPayCollect, False)
        fl.Add("contPayDays", c_contPayDays, False)
        fl.Add("contPayDolgLimit", c_contPayDolgLimit, False)
        If c_contManager > 0 Then
            fl.Add("contManager", c_contManager, False)
        Else
            fl.Add("contManager", Nothing, False)
        End If
        fl.Add("contGroup", Me.Group, False)
        ' The file count is only included in the insert and only when positive; for saved
        ' contracts SetFilesCount writes it directly.
        If Me.IsNew And c_contFiles > 0 Then fl.Add("contFiles", c_contFiles, False)
        fl = Nothing
        Dim sql As String = ""
        If c_IsNew Then
            ' The new identity value is read back in the same batch and becomes the contract's ID.
            sql = "INSERT INTO [Contract]" & updateCollection.InsertData & " SELECT @@IDENTITY"
            c_contID = Session.ExecuteScalar(sql, False, connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                c_IsNew = False
                ' Created is raised only for inserts and Saved only for updates, so listeners need
                ' both to see every successful save.
                RaiseEvent Created(Me)
                Return True
            Else
                Return False
            End If
        Else
            sql = "UPDATE [Contract]" & updateCollection.UpdateData & " WHERE contID = "
            sql &= c_contID
            Session.Execute(sql, False, connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent Saved(Me)
                Return True
            Else
                Return False
            End If
        End If

    End Function

    ''' <summary>
    ''' Returns mail receivers for a contract's contacts from contract_GetContactsEmail, keeping
    ''' only those whose cctType is in ctypes, or all contacts when ctypes is Nothing. A name of
    ''' exactly three space-separated words is shortened to the first word plus initials, so
    ''' "Surname Given Middle" becomes "Surname G.M.". A name with a double space splits into more
    ''' parts and is kept whole. Extension is the lower-cased dscName, followed by ", " and cctDolgn
    ''' when that is not empty.
    ''' </summary>
    Public Shared Function GetContacts(ByVal contid As Integer, ByVal ctypes As Integer())
        Dim ls As New List(Of MailReceiver)
        Dim dr = Session.ExecuteReader("exec dbo.contract_GetContactsEmail " & contid, False, Nothing)
        While dr.Read
            If ctypes Is Nothing OrElse ctypes.Contains(dr!cctType) Then
                Dim fio As String = dr!cctFIO
                Dim a = Split(fio)
                If a.Length = 3 Then
                    fio = String.Format("{0} {1}.{2}.", a(0), Mid(a(1), 1, 1), Mid(a(2), 1, 1))
                End If
                Dim addr As New MailReceiver(CStr(dr!cctEmail), fio)
                With addr
                    .Extension = CStr(dr!dscName).ToLower
                    If dr!cctDolgn <> "" Then
                        .Extension &= ", " & dr!cctDolgn
                    End If
                End With
                ls.Add(addr)
            End If
        End While
        dr.Close()
        Return ls
    End Function
    ''' <summary>
    ''' Uses the current ID, which is 0 for a contract that has not been inserted yet.
    ''' </summary>
    Public Function GetContacts(Optional ByVal ctypes As Integer() = Nothing) As List(Of MailReceiver)
        Return GetContacts(Me.ID, ctypes)
    End Function


End Class
