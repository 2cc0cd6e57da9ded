' Represents one card-acquiring transaction row of the AcquiringRecords table, with change
' tracking and receipt printing. Every constructor first fills the backing fields with defaults,
' then fills them from a reader row, a lookup by link GUID, or a lookup by numeric ID, through
' LoadInfo. Property setters store differing values and, while the loading flag is clear, set
' Changed and raise IsChanged. Save asks SaveSQL for an INSERT or UPDATE chosen by the new-record
' flag and runs it through Program.Session. The Ex XML document holds extra named values under a
' <data> root, including the "Cheque" text that PrintByRealisation prints.
Imports System.Drawing.Printing
Imports System.Xml
Imports soldaro.device.client
Imports soldaro.services
Imports soldaro.services.SQL
Imports soldaro.services.Session

Public Class AcquiringRecords

    ''' <summary>
    ''' Shared by every instance and used only by PrintByRealisation: this large font for the two
    ''' status lines, _def for every other receipt line.
    ''' </summary>
    Private Shared ReadOnly _largebolded As New Font("DIN Pro Cond Black", 28, FontStyle.Regular)
    Private Shared ReadOnly _def As New Font("Consolas", 20)

    ''' <summary>
    ''' IsChanged passes the column name (for example "acqGUID"), not the property name.
    ''' ObjectCreated follows a successful insert and ObjectSaved a successful update.
    ''' </summary>
    Public Event IsChanged(sender As Object, prop As String)
    Public Event ObjectCreated(sender As Object)
    Public Event ObjectSaved(sender As Object)

#Region "Properties"

    ''' <summary>
    ''' While c_Loading is True, setters still store values but neither set c_Changed nor raise
    ''' IsChanged. Each constructor sets it True, and it is cleared only at the end of LoadInfo.
    ''' </summary>
    Private c_Loading As Boolean
    ''' <summary>
    ''' Set by any tracked setter, cleared only by a successful Save; LoadInfo and Reload leave it
    ''' as it was.
    ''' </summary>
    Private c_Changed As Boolean
    ''' <summary>
    ''' Decides whether SaveSQL builds an INSERT or an UPDATE, and makes Reload do nothing.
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
    ''' Database identity value: set by LoadInfo or by the scalar returned from an insert in Save,
    ''' and 0 for a record that has never been saved.
    ''' </summary>
    Private c_acqID As Integer
    Public ReadOnly Property ID As Integer
        Get
            Return c_acqID
        End Get
    End Property

    Private c_acqGUID As Guid
    Public Property GUID As Guid
        Get
            Return c_acqGUID
        End Get
        Set(value As Guid)
            ' Assigning the value already held does nothing at all, so no event fires for a no-op
            ' assignment. The same pattern repeats in every setter below.
            If c_acqGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqGUID")
                End If

                c_acqGUID = value
            End If
        End Set
    End Property

    Private c_acqLink As Guid
    Public Property Link As Guid
        Get
            Return c_acqLink
        End Get
        Set(value As Guid)
            If c_acqLink <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqLink")
                End If

                c_acqLink = value
            End If
        End Set
    End Property

    Private c_acqProcessed As DateTime
    ''' <summary>
    ''' The constructor default is Nothing, which for DateTime is DateTime.MinValue, and that value
    ''' is written by Save unless it is replaced.
    ''' </summary>
    Public Property Processed As DateTime
        Get
            Return c_acqProcessed
        End Get
        Set(value As DateTime)
            If c_acqProcessed <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqProcessed")
                End If

                c_acqProcessed = value
            End If
        End Set
    End Property

    Private c_acqType As String

    Public Property [Type] As String
        Get
            Return c_acqType
        End Get
        Set(value As String)
            ' VB string <> treats Nothing and "" as equal, so changing Type from "" to Nothing is
            ' not seen as a change and the field keeps "".
            If c_acqType <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqType")
                End If

                c_acqType = value
            End If
        End Set
    End Property

    Private c_acqDevision As Integer

    Public Property Devision As Integer
        Get
            Return c_acqDevision
        End Get
        Set(value As Integer)
            If c_acqDevision <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqDevision")
                End If

                c_acqDevision = value
            End If
        End Set
    End Property

    Private c_acqOwn As Boolean
    Public Property Own As Boolean
        Get
            Return c_acqOwn
        End Get
        Set(value As Boolean)
            If c_acqOwn <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqOwn")
                End If

                c_acqOwn = value
            End If
        End Set
    End Property

    Private c_acqCard As String
    Public Property Card As String
        Get
            Return c_acqCard
        End Get
        Set(value As String)
            If c_acqCard <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqCard")
                End If

                c_acqCard = value
            End If
        End Set
    End Property
    Private c_acqOwner As String
    Public Property Owner As String
        Get
            Return c_acqOwner
        End Get
        Set(value As String)
            If c_acqOwner <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqOwner")
                End If

                c_acqOwner = value
            End If
        End Set
    End Property
    Private c_acqAmount As Double
    Public Property Amount As Double
        Get
            Return c_acqAmount
        End Get
        Set(value As Double)
            If c_acqAmount <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqAmount")
                End If

                c_acqAmount = value
            End If
        End Set
    End Property

    Private c_acqEx As XmlDocument
    Public Property Ex As XmlDocument
        Get
            Return c_acqEx
        End Get
        Set(value As XmlDocument)
            ' Both the current and the new document must be non-null, because InnerXml is read on
            ' each. A different document object with identical markup is not stored.
            If c_acqEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqEx")
                End If

                c_acqEx = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Adds a child element of the &lt;data&gt; root when none with this name exists, then sets its
    ''' text; a second call with the same name overwrites the text. It changes the document in place
    ''' without touching Changed or raising IsChanged, and it needs Ex to have been created with a
    ''' &lt;data&gt; root.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_acqEx("data")(name) Is Nothing Then c_acqEx("data").AppendChild(c_acqEx.CreateElement(name))

        c_acqEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' Returns the element's text as an Object, or def when the root has no child with that name,
    ''' so a missing key and an empty value can be told apart only through def.
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "") As Object
        If c_acqEx("data")(name) Is Nothing Then
            Return def
        Else
            Return c_acqEx("data")(name).InnerText
        End If
    End Function
    Private c_acqAuthor As String
    Public Property Author As String
        Get
            Return c_acqAuthor
        End Get
        Set(value As String)
            If c_acqAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqAuthor")
                End If

                c_acqAuthor = value
            End If
        End Set
    End Property
    Private c_acqDate As Date
    Public Property [Date] As Date
        Get
            Return c_acqDate
        End Get
        Set(value As Date)
            If c_acqDate <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqDate")
                End If

                c_acqDate = value
            End If
        End Set
    End Property
    Private c_acqComission As Double
    Public Property Comission As Double
        Get
            Return c_acqComission
        End Get
        Set(value As Double)
            If c_acqComission <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqComission")
                End If

                c_acqComission = value
            End If
        End Set
    End Property
    Private c_acqAccepted As Boolean
    Public Property Accepted As Boolean
        Get
            Return c_acqAccepted
        End Get
        Set(value As Boolean)
            If c_acqAccepted <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqAccepted")
                End If

                c_acqAccepted = value
            End If
        End Set
    End Property
    Private c_acqPIN As Boolean
    Public Property PIN As Boolean
        Get
            Return c_acqPIN
        End Get
        Set(value As Boolean)
            If c_acqPIN <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqPIN")
                End If

                c_acqPIN = value
            End If
        End Set
    End Property
    Private c_acqMerchant As String
    Public Property Merchant As String
        Get
            Return c_acqMerchant
        End Get
        Set(value As String)
            If c_acqMerchant <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqMerchant")
                End If

                c_acqMerchant = value
            End If
        End Set
    End Property
    Private c_acqTerminal As String
    Public Property Terminal As String
        Get
            Return c_acqTerminal
        End Get
        Set(value As String)
            If c_acqTerminal <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqTerminal")
                End If

                c_acqTerminal = value
            End If
        End Set
    End Property
    Private c_acqAuthCode As String
    Public Property AuthCode As String
        Get
            Return c_acqAuthCode
        End Get
        Set(value As String)
            If c_acqAuthCode <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqAuthCode")
                End If

                c_acqAuthCode = value
            End If
        End Set
    End Property

    Private c_acqCardExpired As String
    Public Property CardExpired As String
        Get
            Return c_acqCardExpired
        End Get
        Set(value As String)
            If c_acqCardExpired <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqCardExpired")
                End If

                c_acqCardExpired = value
            End If
        End Set
    End Property


    Private c_acqRRN As String
    Public Property RRN As String
        Get
            Return c_acqRRN
        End Get
        Set(value As String)
            If c_acqRRN <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqRRN")
                End If

                c_acqRRN = value
            End If
        End Set
    End Property

    Private c_acqHash As String
    Public Property Hash As String
        Get
            Return c_acqHash
        End Get
        Set(value As String)
            If c_acqHash <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "acqHash")
                End If

                c_acqHash = value
            End If
        End Set
    End Property
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Copies the current reader row into the backing fields directly, so no setter runs and no
    ''' event fires. acqID, acqGUID, acqProcessed, acqType, acqOwn, acqCard, acqOwner, acqAmount,
    ''' acqEx, acqAuthor, acqDate, acqComission and acqAccepted are read without a DBNull check, so
    ''' a NULL in any of them makes the assignment fail.
    ''' </summary>
    Private Sub LoadInfo(reader As ReaderArgs)
        c_acqID = reader.Values("acqID")
        c_acqGUID = reader.Values("acqGUID")

        ' A NULL link keeps whatever value the field already held, which after a constructor is
        ' Guid.Empty.
        If Not IsDBNull(reader.Values("acqLink")) Then c_acqLink = reader.Values("acqLink")
        c_acqProcessed = reader.Values("acqProcessed")

        c_acqType = reader.Values("acqType")

        c_acqOwn = reader.Values("acqOwn")
        c_acqCard = reader.Values("acqCard")
        c_acqOwner = reader.Values("acqOwner")
        c_acqAmount = reader.Values("acqAmount")

        c_acqEx = New XmlDocument
        ' Ex is always rebuilt from the stored markup, which must be well-formed. SetEx, GetEx and
        ' printing further need its root element to be named data.
        c_acqEx.LoadXml(reader.Values("acqEx"))

        c_acqAuthor = reader.Values("acqAuthor")
        c_acqDate = reader.Values("acqDate")
        c_acqComission = reader.Values("acqComission")
        c_acqAccepted = reader.Values("acqAccepted")
        If Not IsDBNull(reader.Values("acqDevision")) Then
            c_acqDevision = reader.Values("acqDevision")
        Else
            c_acqDevision = 0
        End If
        If Not IsDBNull(reader.Values("acqMerchant")) Then
            c_acqMerchant = reader.Values("acqMerchant")
        Else
            c_acqMerchant = ""
        End If
        If Not IsDBNull(reader.Values("acqTerminal")) Then
            c_acqTerminal = reader.Values("acqTerminal")
        Else
            c_acqTerminal = ""
        End If
        If Not IsDBNull(reader.Values("acqAuthCode")) Then
            c_acqAuthCode = reader.Values("acqAuthCode")
        Else
            c_acqAuthCode = ""
        End If
        If Not IsDBNull(reader.Values("acqCardExpired")) Then
            c_acqCardExpired = reader.Values("acqCardExpired")
        Else
            c_acqCardExpired = ""
        End If
        If Not IsDBNull(reader.Values("acqRRN")) Then
            c_acqRRN = reader.Values("acqRRN")
        Else
            c_acqRRN = ""
        End If
        If Not IsDBNull(reader.Values("acqHash")) Then
            c_acqHash = reader.Values("acqHash")
        Else
            c_acqHash = ""
        End If
        ' A NULL acqPIN loads as False, whereas a record built without a row keeps the constructor
        ' default True.
        If Not IsDBNull(reader.Values("acqPIN")) Then
            c_acqPIN = reader.Values("acqPIN")
        Else
            c_acqPIN = False
        End If

        ' Tracking starts only here, so later setter calls on a loaded record mark it changed.
        c_Loading = False
    End Sub

    ''' <summary>
    ''' Reads the row the reader currently points at; the caller must have advanced the reader
    ''' first. The defaults below are overwritten by LoadInfo.
    ''' </summary>
    Public Sub New(reader As ReaderArgs)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        ' A fresh GUID serves only records that never load a row; LoadInfo replaces it with the
        ' stored one.
        c_acqGUID = Guid.NewGuid
        c_acqLink = Nothing
        c_acqProcessed = Nothing
        c_acqType = ""
        c_acqOwn = False
        c_acqCard = ""
        c_acqOwner = ""
        c_acqAmount = 0
        c_acqAuthor = ""
        c_acqDate = Now
        c_acqComission = 0
        c_acqAccepted = True
        ' Every constructor reads the current division here, so DevisionServices.CurrentDevision
        ' must be available before any record is created.
        c_acqDevision = DevisionServices.CurrentDevision.ID
        c_acqMerchant = ""
        c_acqTerminal = ""
        c_acqAuthCode = ""
        c_acqCardExpired = ""
        c_acqRRN = ""
        c_acqPIN = True
        c_acqHash = ""
        LoadInfo(reader)
    End Sub

    Public Sub New(linkid As Guid, Optional connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_acqGUID = Guid.NewGuid
        c_acqLink = Nothing
        c_acqProcessed = Nothing
        c_acqType = ""
        c_acqOwn = False
        c_acqCard = ""
        c_acqOwner = ""
        c_acqAmount = 0
        c_acqAuthor = ""
        c_acqDate = Now
        c_acqComission = 0
        c_acqAccepted = True
        c_acqDevision = DevisionServices.CurrentDevision.ID
        c_acqMerchant = ""
        c_acqTerminal = ""
        c_acqAuthCode = ""
        c_acqCardExpired = ""
        c_acqRRN = ""
        c_acqPIN = True
        c_acqHash = ""

        ' Only the first matching row is loaded. When none matches, the record becomes new with an
        ' empty <data /> document, and Link stays Guid.Empty rather than linkid until it is
        ' assigned.
        Program.Session.ExecuteReader($"SELECT * FROM [AcquiringRecords] WHERE acqLink = '{linkid}'",
            Sub(reader As ReaderArgs)
                If reader.Read Then
                    LoadInfo(reader)
                Else
                    c_acqEx = New XmlDocument
                    c_acqEx.LoadXml("<data />")
                    c_IsNew = True
                End If
            End Sub, 60)

    End Sub

    Public Sub New(Optional id As Integer = 0)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_acqGUID = Guid.NewGuid
        c_acqLink = Nothing
        c_acqProcessed = Nothing
        c_acqType = ""
        c_acqOwn = False
        c_acqCard = ""
        c_acqOwner = ""
        c_acqAmount = 0
        c_acqAuthor = ""
        c_acqDate = Now
        c_acqComission = 0
        c_acqAccepted = True
        c_acqDevision = DevisionServices.CurrentDevision.ID
        c_acqMerchant = ""
        c_acqTerminal = ""
        c_acqAuthCode = ""
        c_acqCardExpired = ""
        c_acqRRN = ""
        c_acqPIN = True
        c_acqHash = ""

        ' An ID of 0 builds a new, unsaved record without querying the database.
        If id = 0 Then
            c_IsNew = True
            c_acqEx = New XmlDocument
            c_acqEx.LoadXml("<data />")
        Else
            Program.Session.ExecuteReader($"SELECT * FROM [AcquiringRecords] WHERE acqID = {id}",
                                  Sub(reader As ReaderArgs)
                                      If reader.Read() Then
                                          LoadInfo(reader)
                                      Else
                                          ' An ID with no matching row also yields a new record,
                                          ' and ID stays 0, so a later Save inserts a new row
                                          ' instead of updating.
                                          c_acqEx = New XmlDocument
                                          c_acqEx.LoadXml("<data />")
                                          c_IsNew = True
                                      End If
                                  End Sub, 60)
        End If
    End Sub

    ''' <summary>
    ''' Re-reads the row by ID and overwrites every loaded field, discarding unsaved edits. Changed
    ''' keeps its previous value, and if the row no longer exists nothing is altered.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Return

        Program.Session.ExecuteReader($"SELECT * FROM [AcquiringRecords] WHERE acqID = {c_acqID}",
                              Sub(reader As ReaderArgs)
                                  If reader.Read() Then LoadInfo(reader)
                              End Sub, 60)
    End Sub
#End Region

#Region "Save"

    ''' <summary>
    ''' Success is judged only by Program.Session.LastException after the call. On failure IsNew and
    ''' Changed are left unchanged, so the same record can be saved again.
    ''' </summary>
    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        ' The SQL is built before execution, so the INSERT or UPDATE choice follows the flag as it
        ' stands at this moment.
        Dim sqlData As String = SaveSQL()

        If c_IsNew Then
            ' The insert batch ends with SELECT @@IDENTITY, so the scalar result is the new row's
            ' identity and becomes ID. It is assigned before the success check.
            c_acqID = Program.Session.ExecuteScalar(sqlData, False, connection)

            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False

                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(sqlData, False, connection)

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
    ''' Builds the statement text without running it, so it can also be batched by the caller. acqID
    ''' is never written, and Author and Date are not among the written columns. Ex is stored as its
    ''' markup string.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sqlResult As New classSQLCollection
        With sqlResult
            .Add("acqGUID", c_acqGUID, False)
            .Add("acqLink", c_acqLink, False)
            .Add("acqProcessed", c_acqProcessed, False)
            .Add("acqType", c_acqType, False)
            .Add("acqOwn", c_acqOwn, False)
            .Add("acqCard", c_acqCard, False)
            .Add("acqOwner", c_acqOwner, False)
            .Add("acqAmount", c_acqAmount, False)
            .Add("acqEx", c_acqEx.InnerXml, False)
            .Add("acqComission", c_acqComission, False)
            .Add("acqAccepted", c_acqAccepted, False)
            .Add("acqDevision", c_acqDevision, False)
            .Add("acqMerchant", c_acqMerchant, False)
            .Add("acqTerminal", c_acqTerminal, False)
            .Add("acqAuthCode", c_acqAuthCode, False)
            .Add("acqCardExpired", c_acqCardExpired, False)
            .Add("acqRRN", c_acqRRN, False)
            .Add("acqPIN", c_acqPIN, False)
            .Add("acqHash", c_acqHash, False)
        End With

        Dim sqlData As String
        sqlData = ""

        If c_IsNew Then
            ' @@IDENTITY returns the last identity value produced in the same SQL Server session,
            ' and Save reads it as the scalar result.
            sqlData = $"INSERT INTO [AcquiringRecords]{sqlResult.InsertData} SELECT @@IDENTITY"
        Else
            ' Updates exactly the row whose key was loaded or assigned by an earlier insert.
            sqlData = $"UPDATE [AcquiringRecords]{sqlResult.UpdateData} WHERE acqID = {c_acqID}"
        End If
        Return sqlData
    End Function
#End Region


#Region "Print"

    ''' <summary>
    ''' Prints the stored "Cheque" text line by line, trimmed and centred in the default font. A
    ''' missing "Cheque" value comes back from GetEx as "", which splits into one empty line that is
    ''' skipped, so nothing is added.
    ''' </summary>
    Public Sub PrintByRealisation(pt As PrinterDirect)
        With pt
            ' Splitting is on CR+LF only; a bare LF stays inside a line and only its ends are
            ' trimmed.
            For Each ln As String In Split(GetEx("Cheque"), vbCrLf)
                Dim sln As String = ln.Trim
                If sln = "" Then Continue For
                With .AddString(sln)
                    .Font = _def

                    .Align = StringAlignment.Center
                    ' The negative margin tightens spacing between consecutive receipt lines.
                    .MarginAfter = -5

                    ' Only a line equal to one of these words after trimming gets the large font;
                    ' a line that merely contains one keeps the default font.
                    If {"ОДОБРЕНО", "ОТКАЗ"}.Contains(sln) Then
                        .Font = _largebolded
                    End If

                    ' The separator line has already been added, so it is printed and every line
                    ' after it is dropped.
                    If sln.IndexOf("====") >= 0 Then
                        Exit For
                    End If
                End With
            Next
        End With
    End Sub

    ''' <summary>
    ''' Convenience overload: fills a new PrinterDirect through the overload above, then sends it to
    ''' the named printer.
    ''' </summary>
    Public Sub PrintByRealisation(printer As String)
        Dim pt As New PrinterDirect
        PrintByRealisation(pt)
        pt.Print(printer)
    End Sub

#End Region
End Class
