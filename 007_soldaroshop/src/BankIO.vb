' Represents one row of the BankIO table as an editable object that can be loaded, change-tracked,
' hashed and written back. A constructor fills it from a SessionReader, a CRC lookup or an ID
' lookup, and LoadInfo copies the columns into private fields. After loading, each property setter
' flags Changed and raises IsChanged. Save turns the fields into a classSQLCollection and runs an
' INSERT or an UPDATE through Program.Session, choosing by IsNew. Accept, UnAccept and OpenMe pass
' the object to the FinanceDocumentType that GetDefinition finds for Type.
Imports System.Data.SqlClient
Imports soldaro.services.SQL
Imports soldaro.services

Public Class BankIO
    ''' <summary>
    ''' Raised by each setter with the column name (for example "bioDate"), not the property name,
    ''' and only after loading has finished.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event Created(ByVal sender As Object)
    Public Event Saved(ByVal sender As Object)
    Public Event Accepted(ByVal d As BankIO)
    Public Event UnAccepted(ByVal d As BankIO)
    ''' <summary>
    ''' Starts True so that filling fields during construction is not counted as a change. Only the
    ''' end of LoadInfo and the id = 0 constructor path set it to False, so an object whose lookup
    ''' found no row never reports changes.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False
    ''' <summary>
    ''' Created in every constructor; CRC needs it to hash.
    ''' </summary>
    Private md5 As Security.Cryptography.MD5CryptoServiceProvider
#Region "Properties"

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

    Private c_bioID As Integer
    Public ReadOnly Property ID() As Integer
        Get
            Return c_bioID
        End Get
    End Property

    ''' <summary>
    ''' A new object gets a fresh GUID; LoadInfo overwrites it with the stored one.
    ''' </summary>
    Private c_bioGUID As Guid = Guid.NewGuid
    Public Property GUID() As Guid
        Get
            Return c_bioGUID
        End Get
        Set(ByVal value As Guid)
            ' Every setter here follows the same pattern: nothing happens when the value is equal,
            ' and the field is always assigned, but Changed and IsChanged happen only when not
            ' loading.
            If c_bioGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioGUID")
                End If
                c_bioGUID = value
            End If
        End Set
    End Property

    Private c_bioDate As DateTime = Today
    Public Property [Date]() As Date
        Get
            Return c_bioDate
        End Get
        Set(ByVal value As Date)
            If c_bioDate <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioDate")
                End If
                c_bioDate = value
            End If
        End Set
    End Property

    Private c_bioBankDate As DateTime = Today
    Public Property BankDate() As Date
        Get
            Return c_bioBankDate
        End Get
        Set(ByVal value As Date)
            If c_bioBankDate <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioBankDate")
                End If
                c_bioBankDate = value
            End If
        End Set
    End Property

    Private c_bioCreated As DateTime = Now
    Public Property CreateDate() As Date
        Get
            Return c_bioCreated
        End Get
        Set(ByVal value As Date)
            If c_bioCreated <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioCreated")
                End If
                c_bioCreated = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' VB string &lt;&gt; treats Nothing and "" as equal, so changing Author from Nothing to ""
    ''' neither flags a change nor stores the new value.
    ''' </summary>
    Private c_bioAuthor As String
    Public Property Author() As String
        Get
            Return c_bioAuthor
        End Get
        Set(ByVal value As String)
            If c_bioAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioAuthor")
                End If
                c_bioAuthor = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' New Integer is just 0, the same as an uninitialised Integer.
    ''' </summary>
    Private c_bioRS As New Integer
    Public Property RS() As Integer
        Get
            Return c_bioRS
        End Get
        Set(ByVal value As Integer)
            If c_bioRS <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioRS")
                End If
                c_bioRS = value
            End If
        End Set
    End Property

    Private c_bioContract As New Integer
    Public Property Contract() As Integer
        Get
            Return c_bioContract
        End Get
        Set(ByVal value As Integer)
            If c_bioContract <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioContract")
                End If
                c_bioContract = value
            End If
        End Set
    End Property

    Private c_bioSumm As Double = 0
    Public Property Summ() As Double
        Get
            Return c_bioSumm
        End Get
        Set(ByVal value As Double)
            If c_bioSumm <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioSumm")
                End If
                c_bioSumm = value
            End If
        End Set
    End Property

    Private c_bioDescription As String = ""
    Public Property Description() As String
        Get
            Return c_bioDescription
        End Get
        Set(ByVal value As String)
            If c_bioDescription <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioDescription")
                End If
                c_bioDescription = value
            End If
        End Set
    End Property

    Private c_bioAccepted As DateTime
    ''' <summary>
    ''' A document counts as accepted when AcceptDate differs from the default Date; UnAccept sets
    ''' it back to Nothing, which is that default.
    ''' </summary>
    Public ReadOnly Property IsAccepted() As Boolean
        Get
            Return AcceptDate <> Nothing
        End Get
    End Property
    Public Property AcceptDate() As Date
        Get
            Return c_bioAccepted
        End Get
        Set(ByVal value As Date)
            If c_bioAccepted <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioAccepted")
                End If
                c_bioAccepted = value
            End If
        End Set
    End Property

    Private c_bioAcceptor As String
    Public Property Acceptor() As String
        Get
            Return c_bioAcceptor
        End Get
        Set(ByVal value As String)
            If c_bioAcceptor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioAcceptor")
                End If
                c_bioAcceptor = value
            End If
        End Set
    End Property

    Private c_bioCRC As String
    Private c_bioNumber As String = ""
    Public Property InNumber() As String
        Get
            Return c_bioNumber
        End Get
        Set(ByVal value As String)
            If c_bioNumber <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioNumber")
                End If
                c_bioNumber = value
            End If
        End Set
    End Property

    Private c_bioCBNative As String = ""
    ''' <summary> Поле для ID транзакции внешних сохранений (клиент-банк) </summary>
    Public Property CBNative() As String
        Get
            Return c_bioCBNative
        End Get
        Set(ByVal value As String)
            If c_bioCBNative <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioCBNative")
                End If
                c_bioCBNative = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Returns False when Type has no registered definition, because Nothing converts to False for
    ''' a Boolean result.
    ''' </summary>
    Public Function OpenMe() As Boolean
        If GetDefinition() IsNot Nothing Then
            Return GetDefinition.Edit(Me)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' The collection is checked with the integer Type but indexed with its string form. Save,
    ''' Accept and UnAccept use the result without a Nothing check, so they require Type to be
    ''' registered.
    ''' </summary>
    Public Function GetDefinition() As FinanceDocumentType
        If FinanceDocumentsTypes.Contains(Type) Then
            Return FinanceDocumentsTypes(CStr(Type))
        Else
            Return Nothing
        End If
    End Function

    Private c_bioType As New Integer
    Public Property Type() As Integer
        Get
            Return c_bioType
        End Get
        Set(ByVal value As Integer)
            If c_bioType <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioType")
                End If
                c_bioType = value
            End If
        End Set
    End Property

    Private c_bioReadOnly As New Boolean
    Public Property [ReadOnly]() As Boolean
        Get
            Return c_bioReadOnly
        End Get
        Set(ByVal value As Boolean)
            If c_bioReadOnly <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioReadOnly")
                End If
                c_bioReadOnly = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' SetEx and GetEx expect a root element named data, which the id = 0 constructor or LoadInfo's
    ''' bioEx column supplies.
    ''' </summary>
    Private c_bioEx As New Xml.XmlDocument
    ''' <summary>
    ''' Creates the child element on first use, so repeated calls with one name overwrite a single
    ''' element instead of adding siblings.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        If c_bioEx("data")(name) Is Nothing Then
            c_bioEx("data").AppendChild(c_bioEx.CreateElement(name))
        End If
        c_bioEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' A missing element yields def; an element that exists but is empty yields "".
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "") As String
        If c_bioEx("data")(name) Is Nothing Then
            Return def
        End If
        Return c_bioEx("data")(name).InnerText
    End Function
    Public ReadOnly Property Ex() As Xml.XmlDocument
        Get
            Return c_bioEx
        End Get
    End Property
    ''' <summary>
    ''' Recomputed from the current field values on each read. It joins InNumber, Date, Summ to two
    ''' decimals, Description and RS with "/", encodes the text with the default code page and
    ''' returns the MD5 as 32 hex characters. Because ToShortDateString and FormatNumber follow the
    ''' current culture, the same record can hash differently under another culture.
    ''' </summary>
    Public ReadOnly Property CRC() As String
        Get
            Dim in_str As String = InNumber & "/" & [Date].ToShortDateString & "/" & FormatNumber(Summ, 2) & "/" & Description & "/" & RS()
            Dim b() As Byte = md5.ComputeHash(System.Text.Encoding.Default.GetBytes(in_str))
            Dim sBuilder As String = ""

            ' Hex gives no leading zero, so PadLeft turns a byte of 10 from "A" into "0A" and
            ' keeps every byte at two characters.
            For Each c As Byte In b
                sBuilder &= (Hex(c)).PadLeft(2, "0"c)
            Next

            Return sBuilder
        End Get
    End Property
    ''' <summary>
    ''' Counts the stored rows whose saved bioCRC equals this object's current hash; the hash is
    ''' only hex digits, so concatenating it cannot break the quoted literal.
    ''' </summary>
    Public Function GetCRCCount() As Integer
        Return Program.Session.ExecuteScalar("select count(*) from [dbo].[BankIO] where [bioCRC] = '" & CRC & "'")
    End Function
#End Region
    ''' <summary>
    ''' Writes the private fields directly, so no IsChanged events fire. Only bioContract,
    ''' bioAccepted and bioCBNative are checked for DBNull; the other columns are assigned as read.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        With Me
            c_bioID = reader("bioID")
            .c_bioGUID = reader("bioGUID")
            c_bioDate = reader("bioDate")
            c_bioBankDate = reader("bioBankDate")
            c_bioCreated = reader("bioCreated")
            c_bioAuthor = reader("bioAuthor")
            ' A NULL contract leaves the field at 0, which Save also treats as no contract.
            If Not IsDBNull(reader("bioContract")) Then
                c_bioContract = reader("bioContract")
            End If

            c_bioSumm = reader("bioSumm")
            c_bioDescription = reader("bioDescription")
            ' Acceptance date and acceptor are set or cleared together, so IsAccepted and Acceptor
            ' stay consistent.
            If Not IsDBNull(reader("bioAccepted")) Then
                c_bioAccepted = reader("bioAccepted")
                c_bioAcceptor = reader("bioAcceptor")
            Else
                c_bioAccepted = Nothing
                c_bioAcceptor = Nothing
            End If
            If Not IsDBNull(reader("bioCBNative")) Then
                c_bioCBNative = reader("bioCBNative")
            Else
                c_bioCBNative = ""
            End If
            c_bioCRC = reader("bioCRC")
            c_bioRS = reader("bioRS")
            c_bioNumber = reader("bioNumber")
            c_bioType = reader("bioType")
            c_bioEx.LoadXml(reader("bioEx"))
            c_bioReadOnly = reader("bioReadOnly")
            ' Set last, so any later property assignment is tracked as a change.
            c_Loading = False
        End With
    End Sub
    ''' <summary>
    ''' The reader must already be on a row; this constructor does not call Read.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        md5 = New Security.Cryptography.MD5CryptoServiceProvider
        LoadInfo(reader)
    End Sub
    ''' <summary>
    ''' Loads the first row with the given bioCRC. If no row matches, the object keeps its defaults,
    ''' IsNew stays False and Ex has no data root.
    ''' </summary>
    Public Sub New(ByVal crc As String, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        md5 = New Security.Cryptography.MD5CryptoServiceProvider
        Dim reader As SessionReader
        ' Doubling quotes keeps the value inside the SQL literal; for example, O'Brien becomes
        ' O''Brien.
        reader = Program.Session.ExecuteReader("SELECT * FROM [BankIO] WHERE bioCRC = '" & Replace(crc, "'", "''") & "'", , connection)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub
    ''' <summary>
    ''' An id of 0 creates a new unsaved object. Any other id loads that row, with the same no-row
    ''' outcome as the CRC constructor.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        md5 = New Security.Cryptography.MD5CryptoServiceProvider
        Dim reader As SessionReader
        If id = 0 Then
            c_bioEx.LoadXml("<data />")
            c_IsNew = True
            c_Loading = False
        Else
            reader = Program.Session.ExecuteReader("SELECT * FROM [BankIO] WHERE bioID = " & id, , connection)
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub
    ''' <summary>
    ''' Сохраняет объект
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        ' Author, CreateDate, AcceptDate and Acceptor are not in the parameter set, so Save never
        ' writes those columns. The bioCRC value sent is the hash as computed now.
        Dim cmd As String
        Dim p As New classSQLCollection
        With p
            .Add("bioGUID", c_bioGUID.ToString)
            .Add("bioDate", c_bioDate)
            .Add("bioBankDate", c_bioBankDate)
            ' The contract is stored only when the type's definition requires one and the value is
            ' positive; otherwise Nothing is sent.
            If GetDefinition.NeedContract Then
                If c_bioContract > 0 Then
                    .Add("bioContract", c_bioContract)
                Else
                    .Add("bioContract", Nothing)
                End If
            Else
                .Add("bioContract", Nothing)
            End If
            .Add("bioSumm", c_bioSumm)
            .Add("bioDescription", c_bioDescription)
            ' An empty CBNative is sent as Nothing, matching LoadInfo, which turns a NULL back
            ' into "".
            If c_bioCBNative = "" Then
                .Add("bioCBNative", Nothing)
            Else
                .Add("bioCBNative", c_bioCBNative)
            End If
            .Add("bioRS", c_bioRS)
            .Add("bioNumber", c_bioNumber)
            .Add("bioType", c_bioType)
            .Add("bioCRC", CRC)
            .Add("bioEx", c_bioEx.InnerXml)
            .Add("bioReadOnly", c_bioReadOnly)

        End With
        cmd = ""
        If c_IsNew Then
            ' SELECT @@IDENTITY runs in the same batch, so ExecuteScalar returns the new identity,
            ' and that becomes ID.
            cmd = "INSERT INTO [BankIO]" & p.InsertData & " SELECT @@IDENTITY"
            c_bioID = Program.Session.ExecuteScalar(cmd, , connection)
            ' Success is judged by Session.LastException, not by the returned value. Both the
            ' insert and the update branch clear Changed on success.
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent Created(Me)
                Return True
            Else
                Return False
            End If
        Else
            ' The update targets the row by the ID stored at load or insert time.
            cmd = "UPDATE [BankIO]" & p.UpdateData & " WHERE bioID = "
            cmd &= c_bioID
            Program.Session.Execute(cmd, , connection)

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
    ''' Acceptance is decided by the definition's AcceptDocument. On success the date and login are
    ''' set directly, bypassing the setters, so Changed is not set. Errors are shown only when gui
    ''' is True; the result is returned either way.
    ''' </summary>
    Public Function Accept(Optional ByVal gui As Boolean = False) As FinanceDocumentType.BankIOCompleteResult
        Dim x = GetDefinition.AcceptDocument(Me)
        If x.IsOK Then
            c_bioAccepted = Now
            c_bioAcceptor = Program.Session.CurrentLogin.Login
            RaiseEvent Accepted(Me)
        Else
            If gui Then
                pos.frmCompleteErrors.ShowErrors(x.Exceptions)
            End If
        End If
        Return x
    End Function
    ''' <summary>
    ''' Unlike Accept, this shows the error form whenever the failed result carries exceptions, with
    ''' no gui switch. On success it clears the acceptance fields directly, without a change flag.
    ''' </summary>
    Public Function UnAccept() As FinanceDocumentType.BankIOCompleteResult
        Dim x = GetDefinition.UnAcceptDocument(Me)
        If x.IsOK Then
            c_bioAccepted = Nothing
            c_bioAcceptor = Nothing
            RaiseEvent UnAccepted(Me)
        Else
            If x.Exceptions.Count > 0 Then
                pos.frmCompleteErrors.ShowErrors(x.Exceptions)
            End If
        End If
        Return x
    End Function
End Class
