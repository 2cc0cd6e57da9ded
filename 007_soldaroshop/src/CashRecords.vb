''' <summary>
''' Wraps one row of the CashRecords table as a change-tracked object and prints it as a sale
''' receipt or a return receipt. Each constructor first fills defaults and then either loads a row
''' through LoadInfo or marks the object new with an empty "&lt;data /&gt;" XML extension document.
''' Property setters skip equal values and, once loading is over, set the Changed flag and raise
''' IsChanged with the column name. Save sends the INSERT or UPDATE text built by SaveSQL and raises
''' ObjectCreated or ObjectSaved. The two print methods load the linked order or ware document with
''' its contract, organisation and cash register, queue layout elements on a PrinterDirect, and
''' print to the target v, using the KKM* formatters and the font fields.
''' </summary>
Public Class CashRecords

#Region "Events"
    ''' <summary>
    ''' Raised by the setters of GUID through DocNumberAll and by Ex, with the column name (for
    ''' example "cshSumm") rather than the property name. It fires only when the value differs and
    ''' c_Loading is False. SetEx never raises it.
    ''' </summary>
    Public Event IsChanged(sender As Object, prop As String)
    ''' <summary>
    ''' Raised only by Save, after an INSERT for which Program.Session reported no exception; by
    ''' then ID holds the new identity.
    ''' </summary>
    Public Event ObjectCreated(sender As Object)
    ''' <summary>
    ''' Raised only by Save, after an UPDATE for which Program.Session reported no exception.
    ''' </summary>
    Public Event ObjectSaved(sender As Object)
#End Region

#Region "Private Members"
    ''' <summary>
    ''' True from the start of each constructor until loading ends, so the direct field fills and
    ''' any setter calls made meanwhile do not mark the record changed.
    ''' </summary>
    Private c_Loading As Boolean
    ''' <summary>
    ''' Set by every tracking setter and cleared only by a successful Save; LoadInfo and Reload
    ''' leave it as it is.
    ''' </summary>
    Private c_Changed As Boolean
    ''' <summary>
    ''' Chooses INSERT versus UPDATE in SaveSQL and Save, and makes Reload a no-op.
    ''' </summary>
    Private c_IsNew As Boolean
    ''' <summary>
    ''' Zero for a new record until Save stores the scalar returned by the INSERT's identity select;
    ''' SaveSQL never writes this column.
    ''' </summary>
    Private c_cshID As Integer
    Private c_cshGUID As Guid
    Private c_cshLink As Guid
    Private c_cshCash As Integer
    Private c_cshDate As DateTime
    Private c_cshUser As String
    Private c_cshComment As String
    Private c_cshType As Integer
    Private c_cshSumm As Double
    ''' <summary>
    ''' Its root element must be named "data", because SetEx and GetEx index c_cshEx("data"). It is
    ''' stored in the cshEx column as its InnerXml text.
    ''' </summary>
    Private c_cshEx As Xml.XmlDocument

    ''' <summary>
    ''' These columns may be NULL in the table; LoadInfo maps NULL to 0, False or Nothing.
    ''' </summary>
    Private c_cshOnline As Boolean
    Private c_cshSession As Integer
    Private c_cshClosedSession As Boolean
    Private c_cshDocNumber As Integer
    Private c_cshFP As String
    Private c_cshKKT As String
    Private c_cshSign As String
    Private c_cshDocNumberAll As Integer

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
    Public ReadOnly Property ID As Integer
        Get
            Return c_cshID
        End Get
    End Property
    Public Property GUID As Guid
        Get
            Return c_cshGUID
        End Get
        Set(value As Guid)
            ' The early return means that re-assigning the same value never marks the record
            ' changed. The event is raised before the field is assigned, so a handler that reads
            ' the property still sees the old value.
            If (c_cshGUID = value) Then Return
            If (Not c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cshGUID")
            End If
            c_cshGUID = value
        End Set
    End Property
    Public Property Link As Guid
        Get
            Return c_cshLink
        End Get
        Set(value As Guid)
            If (c_cshLink = value) Then Return
            If (Not c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cshLink")
            End If
            c_cshLink = value
        End Set
    End Property
    Public Property Cash As Integer
        Get
            Return c_cshCash
        End Get
        Set(value As Integer)
            If (c_cshCash = value) Then Return
            If (Not c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cshCash")
            End If
            c_cshCash = value
        End Set
    End Property
    Public Property [Date] As DateTime
        Get
            Return c_cshDate
        End Get
        Set(value As DateTime)
            ' DateTime equality compares ticks, so a value that differs only by milliseconds still
            ' counts as a change.
            If (c_cshDate = value) Then Return
            If (Not c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cshDate")
            End If
            c_cshDate = value
        End Set
    End Property
    Public Property User As String
        Get
            Return c_cshUser
        End Get
        Set(value As String)
            ' VB string "=" treats Nothing and "" as equal, so replacing one with the other is
            ' ignored and not tracked.
            If (c_cshUser = value) Then Return
            If (Not c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cshUser")
            End If
            c_cshUser = value
        End Set
    End Property
    Public Property Comment As String
        Get
            Return c_cshComment
        End Get
        Set(value As String)
            If (c_cshComment = value) Then Return
            If (Not c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cshComment")
            End If
            c_cshComment = value
        End Set
    End Property
    Public Property Type As Integer
        Get
            Return c_cshType
        End Get
        Set(value As Integer)
            If (c_cshType = value) Then Return
            If (Not c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cshType")
            End If
            c_cshType = value
        End Set
    End Property
    Public Property Summ As Double
        Get
            Return c_cshSumm
        End Get
        Set(value As Double)
            ' Exact Double comparison: 0.1 + 0.2 differs from 0.3 in binary, so assigning one over
            ' the other counts as a change.
            If (c_cshSumm = value) Then Return
            If (Not c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cshSumm")
            End If
            c_cshSumm = value
        End Set
    End Property
    Public Property Ex As Xml.XmlDocument
        Get
            Return c_cshEx
        End Get
        Set(value As Xml.XmlDocument)
            ' Compares the serialized markup rather than the references. A different document with
            ' identical markup is ignored, and the old instance is kept. Both c_cshEx and value
            ' must be non-Nothing here.
            If (c_cshEx.InnerXml = value.InnerXml) Then Return
            If (Not c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cshEx")
            End If
            c_cshEx = value
        End Set
    End Property
    ''' <summary>
    ''' Creates the child element under "data" if it is missing, then replaces its text. For
    ''' example, SetEx("x", "5") on "&lt;data /&gt;" gives
    ''' "&lt;data&gt;&lt;x&gt;5&lt;/x&gt;&lt;/data&gt;". The document is edited in place, so Changed
    ''' and IsChanged are untouched, but the next SaveSQL still serializes the edit. The name must
    ''' be a valid XML element name, or CreateElement throws.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If (c_cshEx("data")(name) Is Nothing) Then c_cshEx("data").AppendChild(c_cshEx.CreateElement(name))
        c_cshEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' Declared without a return type, so it returns Object. It returns def only when the element
    ''' is absent; an existing empty element yields "".
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "")
        If (c_cshEx("data")(name) Is Nothing) Then Return def
        Return c_cshEx("data")(name).InnerText
    End Function
    Public Property Online As Boolean
        Get
            Return c_cshOnline
        End Get
        Set(value As Boolean)
            If (c_cshOnline = value) Then Return
            If (Not c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cshOnline")
            End If
            c_cshOnline = value
        End Set
    End Property
    Public Property SessionNumber As Integer
        Get
            Return c_cshSession
        End Get
        Set(value As Integer)
            If (c_cshSession = value) Then Return
            If (Not c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cshSession")
            End If
            c_cshSession = value
        End Set
    End Property
    Public Property ClosedSession As Boolean
        Get
            Return c_cshClosedSession
        End Get
        Set(value As Boolean)
            ' Follows the same guard-flag-event-assign order as the other setters.
            If (c_cshClosedSession = value) Then Return
            If (Not c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cshClosedSession")
            End If
            c_cshClosedSession = value
        End Set
    End Property
    Public Property DocNumber As Integer
        Get
            Return c_cshDocNumber
        End Get
        Set(value As Integer)
            If (c_cshDocNumber = value) Then Return
            If (Not c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cshDocNumber")
            End If
            c_cshDocNumber = value
        End Set
    End Property
    Public Property FP As String
        Get
            Return c_cshFP
        End Get
        Set(value As String)
            If (c_cshFP = value) Then Return
            If (Not c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cshFP")
            End If
            c_cshFP = value
        End Set
    End Property
    Public Property KKT As String
        Get
            Return c_cshKKT
        End Get
        Set(value As String)
            If (c_cshKKT = value) Then Return
            If (Not c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cshKKT")
            End If
            c_cshKKT = value
        End Set
    End Property
    Public Property Sign As String
        Get
            Return c_cshSign
        End Get
        Set(value As String)
            If (c_cshSign = value) Then Return
            If (Not c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cshSign")
            End If
            c_cshSign = value
        End Set
    End Property
    Public Property DocNumberAll As Integer
        Get
            Return c_cshDocNumberAll
        End Get
        Set(value As Integer)
            If (c_cshDocNumberAll = value) Then Return
            If (Not c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cshDocNumberAll")
            End If
            c_cshDocNumberAll = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Copies each column into its field directly, bypassing the setters. cshID, cshGUID, cshCash,
    ''' cshDate, cshUser, cshComment, cshType, cshSumm, cshEx and cshOnline are read without a NULL
    ''' check, using implicit conversion. The reader must already be positioned on a row.
    ''' </summary>
    Private Sub LoadInfo(reader As soldaro.services.SessionReader)
        c_cshID = reader("cshID")
        c_cshGUID = reader("cshGUID")
        ' A NULL link becomes the empty GUID, which is the same value the constructors use as
        ' their default.
        If (Not IsDBNull(reader("cshLink"))) Then
            c_cshLink = reader("cshLink")
        Else
            c_cshLink = (New Guid())
        End If
        c_cshCash = reader("cshCash")
        c_cshDate = reader("cshDate")
        c_cshUser = reader("cshUser")
        c_cshComment = reader("cshComment")
        c_cshType = reader("cshType")
        c_cshSumm = reader("cshSumm")
        ' A new document on every load, so a reference obtained from Ex before Reload still points
        ' to the previous document.
        c_cshEx = New Xml.XmlDocument
        ' The stored text must be well-formed XML; LoadXml throws otherwise.
        c_cshEx.LoadXml(reader("cshEx"))
        c_cshOnline = reader("cshOnline")
        If (Not IsDBNull(reader("cshSession"))) Then
            c_cshSession = reader("cshSession")
        Else
            c_cshSession = 0
        End If
        If (Not IsDBNull(reader("cshClosedSession"))) Then
            c_cshClosedSession = reader("cshClosedSession")
        Else
            c_cshClosedSession = False
        End If
        If (Not IsDBNull(reader("cshDocNumber"))) Then
            c_cshDocNumber = reader("cshDocNumber")
        Else
            c_cshDocNumber = 0
        End If
        If (Not IsDBNull(reader("cshFP"))) Then
            c_cshFP = reader("cshFP")
        Else
            ' NULL text columns become Nothing here, whereas the constructors default the same
            ' fields to "".
            c_cshFP = Nothing
        End If
        If (Not IsDBNull(reader("cshKKT"))) Then
            c_cshKKT = reader("cshKKT")
        Else
            c_cshKKT = Nothing
        End If
        If (Not IsDBNull(reader("cshSign"))) Then
            c_cshSign = reader("cshSign")
        Else
            c_cshSign = Nothing
        End If
        If (Not IsDBNull(reader("cshDocNumberAll"))) Then
            c_cshDocNumberAll = reader("cshDocNumberAll")
        Else
            c_cshDocNumberAll = 0
        End If
        ' Cleared last, so the assignments above raise no events. Constructors that make a new
        ' record without LoadInfo clear it themselves.
        c_Loading = False
    End Sub
    ''' <summary>
    ''' Builds from a reader that the caller has already moved onto a row with Read; the reader is
    ''' not closed here. The record is always treated as existing.
    ''' </summary>
    Public Sub New(reader As soldaro.services.SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        '-> Value init default
        c_cshGUID = Guid.NewGuid
        c_cshLink = New Guid
        c_cshCash = 0
        c_cshDate = Now
        ' Requires Program.Session.CurrentLogin to be set when any constructor runs.
        c_cshUser = Program.Session.CurrentLogin.Login
        c_cshComment = ""
        c_cshType = 0
        c_cshSumm = 0.00
        '->
        c_cshOnline = False
        c_cshSession = 0
        c_cshClosedSession = False
        c_cshDocNumber = 0
        c_cshFP = ""
        c_cshKKT = ""
        c_cshSign = ""
        c_cshDocNumberAll = 0
        '->

        LoadInfo(reader)
    End Sub
    ''' <summary>
    ''' Looks the record up by cshLink, and only the first returned row is read. When no row
    ''' matches, the record becomes new, and Link stays the empty GUID because linkid is not copied
    ''' into it.
    ''' </summary>
    Public Sub New(linkid As Guid, Optional connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        '-> Value init default
        c_cshGUID = Guid.NewGuid
        c_cshLink = New Guid
        c_cshCash = 0
        c_cshDate = Now
        c_cshUser = Program.Session.CurrentLogin.Login
        c_cshComment = ""
        c_cshType = 0
        c_cshSumm = 0.00
        '->
        c_cshOnline = False
        c_cshSession = 0
        c_cshClosedSession = False
        c_cshDocNumber = 0
        c_cshFP = ""
        c_cshKKT = ""
        c_cshSign = ""
        c_cshDocNumberAll = 0
        '->
        Dim reader = Program.Session.ExecuteReader("SELECT * FROM [CashRecords] WHERE [cshLink] = '" & linkid.ToString & "'", , connection)
        If (reader.Read) Then
            LoadInfo(reader)
        Else
            c_IsNew = True
            c_cshEx = New Xml.XmlDocument
            c_cshEx.LoadXml("<data />")
            c_Loading = False
        End If
        ' Reached in both branches; an exception thrown earlier leaves this line unreached.
        reader.Close()
    End Sub
    ''' <summary>
    ''' An id of 0 creates a new record without querying; any other id is looked up by cshID.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        '-> Value init default
        c_cshGUID = Guid.NewGuid
        c_cshLink = New Guid
        c_cshCash = 0
        c_cshDate = Now
        c_cshUser = Program.Session.CurrentLogin.Login
        c_cshComment = ""
        c_cshType = 0
        c_cshSumm = 0.00
        '->
        c_cshOnline = False
        c_cshSession = 0
        c_cshClosedSession = False
        c_cshDocNumber = 0
        c_cshFP = ""
        c_cshKKT = ""
        c_cshSign = ""
        c_cshDocNumberAll = 0
        '->
        If (id = 0) Then
            c_IsNew = True
            c_cshEx = New Xml.XmlDocument
            c_cshEx.LoadXml("<data />")
            c_Loading = False
        Else
            ' Only the first row is read, and the reader is closed afterward.
            Dim reader = Program.Session.ExecuteReader("SELECT * FROM [CashRecords] WHERE cshID = " & id, , connection)
            If (reader.Read) Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub
    ''' <summary>
    ''' Re-reads the row by c_cshID on the default connection and overwrites every field. Changed
    ''' keeps its current value.
    ''' </summary>
    Public Sub Reload()
        If (IsNew) Then Return
        Dim reader = Program.Session.ExecuteReader("SELECT * FROM [CashRecords] WHERE cshID = " & c_cshID, , Nothing)
        If (reader.Read) Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub
    ''' <summary>
    ''' Success is judged by Program.Session.LastException being Nothing after the call, not by a
    ''' caught exception. On failure it returns False, and IsNew and Changed are left unchanged.
    ''' </summary>
    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sqlString = SaveSQL()
        If (c_IsNew) Then
            ' The insert text ends with SELECT @@IDENTITY, so the scalar returned here is the new
            ' row's identity.
            c_cshID = Program.Session.ExecuteScalar(sqlString, , connection)
            If (Program.Session.LastException IsNot Nothing) Then Return False
            c_IsNew = False
            c_Changed = False
            RaiseEvent ObjectCreated(Me)
            Return True
        Else
            Program.Session.Execute(sqlString, , connection)
            If (Program.Session.LastException IsNot Nothing) Then Return False
            c_Changed = False
            RaiseEvent ObjectSaved(Me)
            Return True
        End If
    End Function
    ''' <summary>
    ''' Public, so the same statement text can be obtained without executing it. The column set is
    ''' identical for INSERT and UPDATE, and cshID is excluded because the identity column is never
    ''' written. The UPDATE is limited to the current c_cshID.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim SQLCollection As New soldaro.services.SQL.classSQLCollection
        With SQLCollection
            .Add("cshGUID", c_cshGUID)
            .Add("cshLink", c_cshLink)
            .Add("cshCash", c_cshCash)
            .Add("cshDate", c_cshDate)
            .Add("cshUser", c_cshUser)
            .Add("cshComment", c_cshComment)
            .Add("cshType", c_cshType)
            .Add("cshSumm", c_cshSumm)
            ' Requires c_cshEx to be loaded. The markup is saved as text, including any edits made
            ' through SetEx.
            .Add("cshEx", c_cshEx.InnerXml)
            .Add("cshOnline", c_cshOnline)
            .Add("cshSession", c_cshSession)
            .Add("cshClosedSession", c_cshClosedSession)
            .Add("cshDocNumber", c_cshDocNumber)
            .Add("cshFP", c_cshFP)
            .Add("cshKKT", c_cshKKT)
            .Add("cshSign", c_cshSign)
            .Add("cshDocNumberAll", c_cshDocNumberAll)
        End With
        Dim sql As String = ""
        If (c_IsNew) Then
            sql = "INSERT INTO [CashRecords]" & SQLCollection.InsertData & " SELECT @@IDENTITY"
        Else
            sql = "UPDATE [CashRecords]" & SQLCollection.UpdateData & " WHERE cshID = " & c_cshID
        End If
        Return sql
    End Function

    '<- Для печати
    Private Class NalogData
        ''' <summary>
        ''' One accumulator per tax rate: the rate in percent and the total tax over entries at that
        ''' rate.
        ''' </summary>
        Public Stavka As Integer
        Public Sum As Double
    End Class
    ''' <summary>
    ''' Two decimals with a "≡" prefix; commas become dots so the output does not depend on the
    ''' culture's decimal separator. For example, 1234.5 gives "≡1234.50".
    ''' </summary>
    Private Function KKMS(src As Double) As String
        Return "≡" & Format(src, "0.00").Replace(",", ".")
    End Function
    ''' <summary>
    ''' Four decimals for quantities; for example, 2.5 gives "2.5000".
    ''' </summary>
    Private Function KKMC(src As Double) As String
        Return Format(src, "0.0000").Replace(",", ".")
    End Function
    ''' <summary>
    ''' Two decimals with no prefix, used for unit prices and the QR sum; for example, 99.9 gives
    ''' "99.90".
    ''' </summary>
    Private Function KKMP(src As Double) As String
        Return Format(src, "0.00").Replace(",", ".")
    End Function
    '->

    '<- Печать по реализации
    Public Sub PrintByRealisation(v As String)
        ' Link is used as the order key. FillItems must run before Items is iterated below. The
        ' contract, organisation RS, organisation and cash register are loaded in turn, each from
        ' the previous object's key.
        Dim order = New Order(Me.Link)
        order.FillItems()
        Dim contract As New Contract(order.Contract)
        Dim client As New Client(order.Getter)
        Dim orgRS As New OrganisationRS(contract.RS)
        Dim org As New Organisation(orgRS.Firm)
        Dim cash As New Cash(Me.Cash)

        ' Everything inside the With block only queues layout elements; nothing reaches the device
        ' until Print(v) at the end.
        Dim printer As New Device.Client.PrinterDirect
        With printer
            .DefaultFont = font_default
            With .AddString(org.Name)
                .Align = StringAlignment.Center
                .Font = font_high
                ' A negative MarginAfter pulls the next element up, so the name and greeting sit
                ' tightly together.
                .MarginAfter = -10
            End With
            With .AddString("Добро пожаловать")
                .Align = StringAlignment.Center
                .Font = font_high
            End With
            .AddLine(1).MarginAfter = 10
            ' When an acquiring record with the same link exists, its own block is inserted into
            ' this receipt before the check heading.
            Dim acqRec As New AcquiringRecords(Me.Link)
            If (Not acqRec.IsNew) Then acqRec.PrintByRealisation(printer)
            '->
            With .AddString("КАССОВЫЙ ЧЕК №" & Me.DocNumber)
                .Align = StringAlignment.Center
                .Font = font_high
                .MarginAfter = -5
            End With
            With .AddString("ПРИХОД")
                .Font = font_high
            End With
            With .AddGrid()
                .AddString("Дата:")
                .AddString(Me.Date).Align = StringAlignment.Far
                .MarginAfter = 5
            End With
            With .AddGrid()
                .AddString("Реализация: ")
                .AddString(order.ID).Align = StringAlignment.Far
                .MarginAfter = 5
            End With
            'Штрихкод с номером;
            With .AddCode128("DE:DO:" & order.ID)
                .MarginAfter = 10
                .Width = 350
                .Height = 50
                .Align = StringAlignment.Center
            End With
            'Расчёт НДС
            Dim nsms As New Collection, cnt As Integer = 1
            For Each oe As OrderEntry In order.Items
                ' Hidden entries are left out of both the item lines and the per-rate tax totals,
                ' and they do not advance cnt.
                If (Not oe.PrintVisible) Then Continue For
                With .AddGrid
                    .AddString(cnt & ".") '№
                    ' When the entry has no name of its own, the goods record's name is printed
                    ' instead.
                    If (oe.Name = "") Then
                        .AddString(oe.GoodData.Name, 32).Font = font_default '"Наименование"
                    Else
                        .AddString(oe.Name, 32).Font = font_default '"Наименование"
                    End If
                End With
                cnt += 1
                With .AddGrid
                    Dim text As String = ""
                    If (oe.EntryType = OrderEntry.EntryTypes.etWork) Then
                        text = "работа" & vbCrLf & "полный расчет"
                    Else
                        text = "товар" & vbCrLf & "полный расчет"
                    End If
                    .AddString(text, 32)
                    ' Quantities that differ from 1 by at least 0.01 print as "count × price sum".
                    ' For example, count 2 at 150 with sum 300 gives "2.0000 × 150.00 ≡300.00". A
                    ' count of 1.004 prints the price alone.
                    If (Math.Abs(oe.Count - 1) >= 0.01) Then
                        .AddString($"{KKMC(oe.Count)} × {KKMP(oe.PayPrice)} {KKMS(oe.Sum)}").Align = StringAlignment.Far
                    Else
                        .AddString(KKMS(oe.PayPrice)).Align = StringAlignment.Far
                    End If
                End With
                ' The Integer rate is converted to a String key, for example "20". Two 20% entries
                ' with tax 10 and 5 end up in one NalogData, {20, 15}.
                If (Not nsms.Contains(oe.Nalog)) Then
                    With nsms
                        .Add(New NalogData With {.Stavka = oe.Nalog, .Sum = 0}, oe.Nalog)
                    End With
                End If
                ' CStr gives the same key string that Add used above, so the lookup finds the
                ' accumulator just created or found.
                With CType(nsms(CStr(oe.Nalog)), NalogData)
                    .Sum += oe.NalogSumm
                End With
                With .AddGrid
                    .AddString("НДС " & oe.Nalog & "%", 32)
                    .AddString(KKMS(oe.NalogSumm)).Align = StringAlignment.Far
                    .MarginAfter = 5
                End With
                If (cnt <= order.Items.Count) Then .AddLine(1).MarginAfter = 5
            Next
            ' A thicker rule separates the item list from the totals.
            .AddLine(6)
            With .AddGrid
                With .AddString("ИТОГ", -10)
                    .Font = font_high2
                End With
                ' The total comes from the order, while the payment rows below use this record's
                ' Summ; the two need not be equal.
                With .AddString(KKMS(order.GetSumm()), -10)
                    .Font = font_high2
                    .Align = StringAlignment.Far
                End With
                .MarginAfter = 0
            End With
            With .AddGrid
                ' Type 0 prints the cash label; any other value prints the non-cash label.
                Select Case (Me.Type)
                    Case 0
                        .AddString("НАЛИЧНЫМИ")
                    Case Else
                        .AddString("БЕЗНАЛИЧНЫМИ")
                End Select
                .AddString(KKMS(Me.Summ)).Align = StringAlignment.Far
            End With
            With .AddString("ВСЕГО ОПЛАЧЕНО")
                .Font = font_high
            End With
            ' The paid breakdown puts Summ in the row chosen by Type and zero in the other row.
            Select Case (Me.Type)
                Case 0
                    With .AddGrid
                        .AddString("НАЛИЧНЫМИ")
                        .AddString(KKMS(Me.Summ)).Align = StringAlignment.Far
                    End With
                    With .AddGrid
                        .AddString("БЕЗНАЛИЧНЫМИ")
                        .AddString(KKMS(0)).Align = StringAlignment.Far
                    End With
                Case Else
                    With .AddGrid
                        .AddString("НАЛИЧНЫМИ")
                        .AddString(KKMS(0)).Align = StringAlignment.Far
                    End With
                    With .AddGrid
                        .AddString("БЕЗНАЛИЧНЫМИ")
                        .AddString(KKMS(Me.Summ)).Align = StringAlignment.Far
                    End With
            End Select
            ' The advance, credit and exchange rows are always printed as zero.
            With .AddGrid
                .AddString("АВАНС")
                .AddString(KKMS(0)).Align = StringAlignment.Far
            End With
            With .AddGrid
                .AddString("В КРЕДИТ")
                .AddString(KKMS(0)).Align = StringAlignment.Far
            End With
            With .AddGrid
                .AddString("ОБМЕН")
                .AddString(KKMS(0)).Align = StringAlignment.Far
            End With
            With .AddGrid
                .AddString("СНО:")
                ' Each listed NalogMode value maps to a tax-system abbreviation. Any other value
                ' prints the caption with no value beside it.
                Select Case (org.NalogMode)
                    Case 1
                        .AddString("ОСН").Align = StringAlignment.Far
                    Case 2
                        .AddString("УСН доход").Align = StringAlignment.Far
                    Case 4
                        .AddString("УСН доход-расход").Align = StringAlignment.Far
                    Case 8
                        .AddString("ЕНВД").Align = StringAlignment.Far
                    Case 16
                        .AddString("ЕСН").Align = StringAlignment.Far
                    Case 32
                        .AddString("ПСН").Align = StringAlignment.Far
                End Select

            End With
            ' Prints one line per tax rate, in the order in which the rates first appeared among
            ' the visible entries.
            For Each no As NalogData In nsms
                With .AddGrid
                    .AddString($"Сумма с НДС {no.Stavka}%")
                    .AddString(KKMS(no.Sum)).Align = StringAlignment.Far
                End With
            Next
            With .AddGrid
                .AddString("Кассир:")
                Dim manager As soldaro.pos.Manager
                ' The cashier is the register's Manager when one is set; otherwise the login
                ' stored in User is used.
                If (cash.Manager = "") Then
                    manager = soldaro.pos.ManagersService.Managers(Me.User)
                Else
                    manager = soldaro.pos.ManagersService.Managers(cash.Manager)
                End If
                .AddString(manager.Name).Align = StringAlignment.Far
            End With
            With .AddGrid
                .AddString("Сайт ФНС:")
                .AddString("www.nalog.ru").Align = StringAlignment.Far
            End With
            With .AddGrid
                .AddString("ИНН:")
                .AddString(org.INN).Align = StringAlignment.Far
            End With
            With .AddGrid
                .AddString("ЗН ККТ:")
                .AddString(cash.Serial).Align = StringAlignment.Far
            End With
            With .AddGrid
                .AddString("Смена №")
                .AddString(Me.SessionNumber).Align = StringAlignment.Far
            End With
            With .AddGrid
                .AddString("Чек №")
                .AddString(Me.DocNumber).Align = StringAlignment.Far
                .MarginAfter = 15
            End With
            .AddString("Адрес: " & cash.Address).MarginAfter = 25
            ' ch is 1 for a Summ of zero or more and 2 for a negative Summ; it becomes the n field
            ' of the QR text.
            Dim ch = 1
            If (Me.Summ < 0) Then ch = 2
            ' The fiscal block is framed by corner glyphs in font_border. The negative margin
            ' pulls the first row up into the frame.
            With .AddGrid
                With .AddString("┌", 0)
                    .Align = StringAlignment.Near
                    .Font = font_border
                End With
                With .AddString("┐", 0)
                    .Align = StringAlignment.Far
                    .Font = font_border
                End With
                .MarginAfter = -10
            End With
            With .AddGrid
                ' Prints the current time at printing, not the record's Date.
                .AddString(Now, 15)
            End With
            With .AddGrid
                .AddString("ИТОГ", 15)
                With .AddString(KKMS(order.GetSumm()), 20)
                    .Align = StringAlignment.Far
                End With
            End With
            With .AddGrid
                .AddString("РН ККТ:", 15)
                With .AddString(Me.KKT, 0)
                    .Offset = 20
                    .Align = StringAlignment.Far
                End With
            End With
            With .AddGrid
                .AddString("ФН №", 15)
                With .AddString(Me.FP, 0)
                    .Offset = 20
                    .Align = StringAlignment.Far
                End With
            End With
            With .AddGrid
                .AddString("ФД №", 15)
                With .AddString(Me.DocNumberAll, 20)
                    .Align = StringAlignment.Far
                End With
            End With
            With .AddGrid
                .AddString("№ версии ФФД:", 15)
                With .AddString("1.05", 20)
                    .Align = StringAlignment.Far
                End With
            End With
            With .AddGrid
                .AddString("ФПД:", 15)
                With .AddString(Me.Sign, 20)
                    .Align = StringAlignment.Far
                End With
            End With
            With .AddGrid
                With .AddString("└", 0)
                    .Align = StringAlignment.Near
                    .Font = font_border
                End With
                With .AddString("┘", 0)
                    .Align = StringAlignment.Far
                    .Font = font_border
                End With
            End With
            ' The QR text carries the date as yyyyMMddTHHmm (14:05 ends in "T1405"), the order
            ' total in KKMP form without "≡", FP, DocNumberAll, Sign and ch. The second argument,
            ' 168, is the QR size passed to AddQR.
            With .AddQR($"t={Format(Me.Date, "yyyyMMddTHHmm")}&s={KKMP(order.GetSumm())}&fn={Me.FP}&i={Me.DocNumberAll}&fp={Me.Sign}&n={ch}", 168)
                .Align = StringAlignment.Center
                .MarginAfter = 0
            End With
            .AddString("Адрес сайта для просмотра чека:")
            With .AddString($"https://receipt.taxcom.ru")
                ' Uses an underlined copy of the printer's default font.
                .Font = New Font(printer.DefaultFont, FontStyle.Underline)
                .MarginAfter = 0
            End With
            With .AddString("CПАСИБО ЗА ПОКУПКУ")
                .Align = StringAlignment.Center
                .Font = font_high
                .MarginAfter = 20
            End With
            .AddLine(2).MarginAfter = 20
            'Order.Card
            If (order.Card > 0) Then
                Dim crd As New soldaro.pos.Cards(order.Card)
                Dim clnt As New Client(crd.Client)
                ' Accrued bonuses are summed over all order items, hidden ones included, with each
                ' Bonuses × Count rounded to two places away from zero. For example, 0.125 × 1
                ' becomes 0.13.
                Dim clbn = order.Items.Cast(Of OrderEntry).Select(Function(oe) Math.Round(oe.Bonuses * oe.Count, 2, MidpointRounding.AwayFromZero)).Sum
                ' Used bonuses are the sum of the order's discount rows whose Type is Bonuses.
                Dim cldb = order.Discounts.Where(Function(od) od.Type = OrderDiscounts.Types.Bonuses).Select(Function(od) od.Sum).Sum
                With .AddGrid
                    .AddString("Бонусная карта:")
                    ' A card number of 0 shows the client's phone instead. Mid starting at Length
                    ' − 4 returns the last five characters; for an 11-character phone it starts at
                    ' position 7.
                    If (crd.Number = 0) Then
                        With .AddString("***" & Mid(clnt.Phone, clnt.Phone.Length - 4))
                            .Align = StringAlignment.Far
                        End With
                    Else
                        ' Otherwise the card number is padded with zeros to seven digits; for
                        ' example, 42 gives "0000042".
                        With .AddString(crd.Number.ToString().PadLeft(7, "0"))
                            .Align = StringAlignment.Far
                        End With
                    End If
                End With
                With .AddGrid
                    .AddString("Начислено бонусов:")
                    With .AddString(KKMS(clbn))
                        .Align = StringAlignment.Far
                    End With
                End With
                With .AddGrid
                    .AddString("Использовано бонусов:")
                    With .AddString(KKMS(cldb))
                        .Align = StringAlignment.Far
                    End With
                End With
            End If
        End With
        ' Sends all queued elements to the target named by v.
        printer.Print(v)
    End Sub
    '->

    '<- Печать возврата реализации
    Public Sub PrintByReturnDocument(v As String)
        ' Builds the return receipt from the WareDocument keyed by Link. The fonts here are local
        ' objects with the same faces and sizes as the font fields.
        Dim doc = New WareDocument(Me.Link)
        doc.FillItems()
        Dim contract As New Contract(doc.Contract)
        Dim client As New Client(doc.Client)
        Dim orgRS As New OrganisationRS(contract.RS)
        Dim org As New Organisation(orgRS.Firm)
        Dim cash As New Cash(Me.Cash)

        Dim MainFont As New Font("DIN Pro Cond", 30, FontStyle.Regular)
        Dim bFont As New Font("DIN Pro Cond", 65, FontStyle.Regular)

        Dim printer As New Device.Client.PrinterDirect
        With printer

            .DefaultFont = New Font("DIN Pro Regular", 21, FontStyle.Regular)
            With .AddString(org.Name)
                .Align = StringAlignment.Center
                .Font = MainFont
                .MarginAfter = -10
            End With
            With .AddString("Добро пожаловать")
                .Align = StringAlignment.Center
                .Font = MainFont
            End With
            .AddLine(1).MarginAfter = 10

            With .AddString("КАССОВЫЙ ЧЕК №" & Me.DocNumber)
                .Align = StringAlignment.Center
                .Font = MainFont
                .MarginAfter = -5
            End With
            With .AddString("ВОЗВРАТ ПРИХОДА")
                .Font = MainFont
            End With
            With .AddGrid()
                .AddString("Дата:")
                ' Four cells share one row: the date with a width of 300, and the document caption
                ' with its ID.
                .AddString(Me.Date, 300).Align = StringAlignment.Far
                .AddString("Документ: ", 300)
                .AddString(doc.ID).Align = StringAlignment.Far
                .MarginAfter = 5
            End With
            'Штрихкод с номером;
            With .AddCode128("DE:WD:" & doc.ID)
                .MarginAfter = 10
                .Width = 300
                .Height = 30
            End With
            Dim nsms As New Collection, cnt As Integer = 1
            ' Every document entry is printed, with no visibility filter, and every entry feeds
            ' the per-rate totals.
            For Each wde As WareDocumentsEntry In doc.Items
                With .AddGrid
                    .AddString(cnt & ".")
                    If (wde.Name = "") Then
                        .AddString(wde.GoodData.Name, 32)
                    Else
                        .AddString(wde.Name, 32)
                    End If
                End With
                cnt += 1
                ' This is an exact test against 1, unlike the 0.01 tolerance on the sale receipt,
                ' so a count of 1.001 prints the long form.
                If (wde.Count = 1) Then
                    With .AddString(KKMS(wde.Price))
                        .Align = StringAlignment.Far
                    End With
                Else
                    .AddString($"{KKMC(wde.Count)} × {KKMP(wde.Price)} {KKMS(wde.Summ)}").Align = StringAlignment.Far
                End If
                If (Not nsms.Contains(wde.Nalog)) Then
                    With nsms
                        .Add(New NalogData With {.Stavka = wde.Nalog, .Sum = 0}, wde.Nalog)
                    End With
                End If
                With CType(nsms(CStr(wde.Nalog)), NalogData)
                    .Sum += wde.NalogSumm
                End With
                With .AddGrid
                    .AddString("НДС " & wde.Nalog & "%", 380)
                    .AddString(KKMS(wde.NalogSumm)).Align = StringAlignment.Far
                    .MarginAfter = 5
                End With
                If (cnt <= doc.Items.Count) Then .AddLine(1).MarginAfter = 5
            Next
            .AddLine(6)
            With .AddGrid
                With .AddString("ИТОГ", -10)
                    .Font = bFont
                End With
                With .AddString(KKMS(doc.GetSumm()), -10)
                    .Font = bFont
                    .Align = StringAlignment.Far
                End With
                .MarginAfter = 0
            End With
            With .AddGrid
                ' Type 0 prints the cash label; any other value prints the electronic label.
                Select Case (Me.Type)
                    Case 0
                        .AddString("Наличными")
                    Case Else
                        .AddString("Электронными")
                End Select
                ' Summ is negated, so a stored Summ of −500 prints as "≡500.00".
                .AddString(KKMS(-Me.Summ)).Align = StringAlignment.Far
            End With
            With .AddString("ВСЕГО ОПЛАЧЕГО")
                .Font = MainFont
            End With
            ' Only Types 0 and 3 print the paid breakdown; any other Type prints neither row.
            Select Case (Me.Type)
                Case 0
                    With .AddGrid
                        .AddString("Наличными")
                        .AddString(KKMS(-Me.Summ)).Align = StringAlignment.Far
                    End With
                    With .AddGrid
                        .AddString("Электронными")
                        .AddString(KKMS(0)).Align = StringAlignment.Far
                    End With
                Case 3
                    With .AddGrid
                        .AddString("Наличными")
                        .AddString(KKMS(0)).Align = StringAlignment.Far
                    End With
                    With .AddGrid
                        .AddString("Электронными")
                        .AddString(KKMS(-Me.Summ)).Align = StringAlignment.Far
                    End With
            End Select
            With .AddGrid
                .AddString("СНО:")
                Select Case (org.NalogMode)
                    Case 1
                        .AddString("ОСН").Align = StringAlignment.Far
                    Case 2
                        .AddString("УСН доход").Align = StringAlignment.Far
                    Case 4
                        .AddString("УСН доход-расход").Align = StringAlignment.Far
                    Case 8
                        .AddString("ЕНВД").Align = StringAlignment.Far
                    Case 16
                        .AddString("ЕСН").Align = StringAlignment.Far
                    Case 32
                        .AddString("ПСН").Align = StringAlignment.Far
                End Select

            End With
            For Each no As NalogData In nsms
                With .AddGrid
                    .AddString($"Сумма с НДС {no.Stavka}%")
                    .AddString(KKMS(no.Sum)).Align = StringAlignment.Far
                End With
            Next
            With .AddGrid
                .AddString("Кассир:")
                ' The cashier is always taken from User, without the register-manager check used
                ' on the sale receipt.
                Dim manager As soldaro.pos.Manager = soldaro.pos.ManagersService.Managers(Me.User)
                .AddString(manager.Name, 300).Align = StringAlignment.Far
                .AddString("Сайт ФНС:", 300)
                .AddString("www.nalog.ru").Align = StringAlignment.Far
            End With
            With .AddGrid
                .AddString("ИНН:")
                .AddString(org.INN, 300).Align = StringAlignment.Far
                .AddString("ЗН ККТ:", 300)
                .AddString(cash.Serial).Align = StringAlignment.Far
            End With
            With .AddGrid
                .AddString("Смена №")
                .AddString(Me.SessionNumber, 300).Align = StringAlignment.Far
                .AddString("Чек №", 300)
                .AddString(Me.DocNumber).Align = StringAlignment.Far
                .MarginAfter = 15
            End With
            .AddString("Адрес: " & cash.Address).MarginAfter = 25
            Dim ch = 1
            ' Same sign rule as the sale receipt: 2 when Summ is negative, otherwise 1.
            If (Me.Summ < 0) Then ch = 2
            ' The QR is right-aligned, and a margin of −188 pulls the following frame up beside
            ' it. The QR sum is the document total, not Summ.
            With .AddQR($"t={Format(Me.Date, "yyyyMMddTHHmm")}&s={KKMP(doc.GetSumm())}&fn={Me.FP}&i={Me.DocNumberAll}&fp={Me.Sign}&n={ch}", 168)
                .Align = StringAlignment.Far
                .MarginAfter = -188
            End With
            Dim MainFont2 As New Font("Consolas", 21, FontStyle.Bold)
            With .AddGrid
                With .AddString("┌", 0)
                    .Align = StringAlignment.Near
                    .Font = MainFont2
                End With
                ' The closing corner is given a width of 170, so the frame stays left of the
                ' right-aligned QR.
                With .AddString("┐", 170)
                    .Align = StringAlignment.Far
                    .Font = MainFont2
                End With
                .MarginAfter = -10
            End With
            With .AddGrid
                .AddString(Now, 15)
            End With
            With .AddGrid
                .AddString("ИТОГ", 15)
                With .AddString(KKMS(doc.GetSumm()), 20)
                    .Align = StringAlignment.Far
                End With
            End With
            With .AddGrid
                .AddString("РН ККТ:", 15)
                With .AddString(Me.KKT, 20)
                    .Align = StringAlignment.Far
                End With
            End With
            With .AddGrid
                .AddString("ФН №", 15)
                With .AddString(Me.FP, 20)
                    .Align = StringAlignment.Far
                End With
            End With
            With .AddGrid
                .AddString("ФД №", 15)
                With .AddString(Me.DocNumberAll, 20)
                    .Align = StringAlignment.Far
                End With
            End With
            With .AddGrid
                .AddString("ФПД:", 15)
                With .AddString(Me.Sign, 20)
                    .Align = StringAlignment.Far
                End With
            End With
            With .AddGrid
                With .AddString("└", 0)
                    .Align = StringAlignment.Near
                    .Font = MainFont2
                End With
                With .AddString("┘", 170)
                    .Align = StringAlignment.Far
                    .Font = MainFont2
                End With
            End With
            .AddString("Адрес сайта для просмотра чека:")
            With .AddString($"https://receipt.taxcom.ru")
                .Font = New Font(printer.DefaultFont, FontStyle.Underline)
                ' The negative margin lifts the right-aligned thanks line onto the same band as
                ' the address text.
                .MarginAfter = -35
            End With
            With .AddString("CПАСИБО ЗА ПОКУПКУ")
                .Align = StringAlignment.Far
                .Font = MainFont
            End With
        End With
        ' Sends all queued elements to the target named by v.
        printer.Print(v)
    End Sub
    '->

    Private font_high As Font = New Font("DIN Pro Cond", 30, FontStyle.Regular)
    ''' <summary>
    ''' The font fields are created per instance before any constructor body runs. Only
    ''' PrintByRealisation uses them; PrintByReturnDocument builds its own fonts.
    ''' </summary>
    Private font_high2 As Font = New Font("DIN Pro Cond", 65, FontStyle.Regular)
    Private font_default As Font = New Font("DIN Pro Regular", 21, FontStyle.Regular)
    Private font_border As Font = New Font("Consolas", 21, FontStyle.Bold)

End Class
