' Holds one client record backed by a row of the [Clients] table. The class loads its fields from
' a SessionReader, tracks edits through property setters, keeps extra values as child elements of
' a "data" XML document, and saves by building an INSERT or an UPDATE statement. ClientType is the
' base for client kinds that are looked up by numeric id in ClientTypes. Each kind decides
' visibility, creation and edit rights, and opens the matching edit form. ClientTypeFL (id 1) and
' ClientTypeUL (id 2) are the two concrete kinds. ClientTypeUL also listens for accepted bank
' documents and fills in missing bank details for its clients.
Imports lordetra.kladrapi
Imports System.Xml
Imports soldaro.services
Imports soldaro.pos
Imports lordetra.ui

''' <summary>
''' Each string field and most other fields map one-to-one to a [Clients] column of the same name.
''' LoadInfo fills them and SaveSQL writes them back, so a new column needs an entry in both places.
''' </summary>
Public Class Client
    ''' <summary>
    ''' Starts True so that setters called during construction do not mark the record changed.
    ''' LoadInfo or the new-record constructor clears it, and only then do setters raise IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False
    Private c_clID As Integer = 0
    ''' <summary>
    ''' New records get a fresh Guid here. LoadInfo overwrites it for stored rows.
    ''' </summary>
    Private c_clGlobalID As Guid = Guid.NewGuid
    Private c_clType As Integer = 0
    Private c_clName As String
    Private c_clFullName As String
    Private c_clAddress As String = ""
    Private c_clComment As String = ""
    Private c_clActive As Boolean = True
    Private c_clINN As String = ""
    Private c_clKPP As String = ""
    Private c_clOKPO As String = ""
    Private c_clOGRN As String = ""
    Private c_clRegDate As Date = Today
    Private c_clPhone As String = ""
    Private c_clCheckExclude As Boolean = False
    ''' <summary>
    ''' Nothing for a Date is its minimum value. SaveSQL compares against Nothing to write NULL, and
    ''' LoadInfo maps a database NULL back to Nothing.
    ''' </summary>
    Private c_clBirth As Date = Nothing
    Private c_clFirm As Integer
    ''' <summary>
    ''' Expected to have a root element "data". SetEx, GetEx and GetAddress all index c_clEx("data")
    ''' directly.
    ''' </summary>
    Private c_clEx As XmlDocument
    Private c_clPhoneChecked As Date = Nothing
    Private c_clSex As Integer = 0
    Private c_clWebPrices As Integer = 0
    Private c_clWebCredit As Double = 0

#Region "Events"
    ''' <summary>
    ''' Raised with the column name (for example "clName"), not the property name.
    ''' </summary>
    Public Event IsChanged(sender As Object, prop As String)
#End Region

#Region "Properties"
#Region "clID"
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
    ''' Every tracked setter follows the same order: compare, then flag and raise IsChanged, then
    ''' assign. Handlers that read the property inside IsChanged therefore still see the old value.
    ''' Assigning an equal value does nothing.
    ''' </summary>
    Public Property ID As Integer
        Get
            Return c_clID
        End Get
        Set(value As Integer)
            If c_clID <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "clID")
                End If
                c_clID = value
            End If
        End Set
    End Property
#End Region 'clID

#Region "clGlobalID"
    Public Property GlobalID As Guid
        Get
            Return c_clGlobalID
        End Get
        Set(value As Guid)
            If c_clGlobalID <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "clGlobalID")
                End If
                c_clGlobalID = value
            End If
        End Set
    End Property
#End Region 'clGlobalID

#Region "clType"
    ''' <summary>
    ''' Returns Nothing when the current type id is not registered in ClientTypes, including type 0.
    ''' </summary>
    Public Function TypeDefinition() As ClientType
        ' ClientTypes is keyed by the id as a string, so type 2 is looked up under "2".
        If ClientTypes.Contains(CStr(c_clType)) Then Return DirectCast(ClientTypes.Item(CStr(c_clType)), ClientType) Else Return Nothing
    End Function

    Public Property Type As Integer
        Get
            Return c_clType
        End Get
        Set(value As Integer)
            If c_clType <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "clType")
                End If
                c_clType = value
            End If
        End Set
    End Property
#End Region 'clType

#Region "clName"
    Public Property Name As String
        Get
            Return c_clName
        End Get
        Set(value As String)
            If c_clName <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "clName")
                End If
                c_clName = value
            End If
        End Set
    End Property
#End Region 'clName

#Region "clFullName"
    Public Property FullName As String
        Get
            Return c_clFullName
        End Get
        Set(value As String)
            If c_clFullName <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "clFullName")
                End If
                c_clFullName = value
            End If
        End Set
    End Property
#End Region 'clFullName

#Region "clAddress"

    ''' <summary>
    ''' Stored in the extra XML under element "mail" rather than in a column. It goes through SetEx,
    ''' which flags the record changed but raises no IsChanged event.
    ''' </summary>
    Public Property Email As String
        Get
            Return Me.GetEx("mail", "")
        End Get
        Set(value As String)
            Me.SetEx("mail", value)
        End Set
    End Property

    ''' <summary>
    ''' Declared without a return type, so callers receive Object. The result is a FiasAddress, an
    ''' AddressData, or Nothing when there is no "address" element.
    ''' </summary>
    Public Function GetAddress()
        If Me.c_clEx("data")("address") Is Nothing = False Then
            ' Only the exact attribute text "2" selects the FiasAddress parser. A missing version
            ' attribute reads as an empty string and falls to AddressData.
            If Me.c_clEx("data")("address").GetAttribute("version") = "2" Then
                Return FiasAddress.CreateFromNode(Me.c_clEx("data")("address"))
            Else
                Return New AddressData(Me.c_clEx("data")("address"))
            End If
        End If
        Return Nothing
    End Function

    Public Property Address As String
        Get
            Return c_clAddress
        End Get
        Set(value As String)
            If c_clAddress <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "clAddress")
                End If
                c_clAddress = value
            End If
        End Set
    End Property
#End Region 'clAddress

#Region "clComment"
    Public Property Comment As String
        Get
            Return c_clComment
        End Get
        Set(value As String)
            If c_clComment <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "clComment")
                End If
                c_clComment = value
            End If
        End Set
    End Property
#End Region 'clComment

#Region "clActive"
    Public Property Active As Boolean
        Get
            Return c_clActive
        End Get
        Set(value As Boolean)
            If c_clActive <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "clActive")
                End If
                c_clActive = value
            End If
        End Set
    End Property
#End Region 'clActive

#Region "clINN"
    Public Property INN As String
        Get
            Return c_clINN
        End Get
        Set(value As String)
            If c_clINN <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "clINN")
                End If
                c_clINN = value
            End If
        End Set
    End Property
#End Region 'clINN

#Region "clKPP"
    Public Property KPP As String
        Get
            Return c_clKPP
        End Get
        Set(value As String)
            If c_clKPP <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "clKPP")
                End If
                c_clKPP = value
            End If
        End Set
    End Property
#End Region 'clKPP

#Region "clOKPO"
    Public Property OKPO As String
        Get
            Return c_clOKPO
        End Get
        Set(value As String)
            If c_clOKPO <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "clOKPO")
                End If
                c_clOKPO = value
            End If
        End Set
    End Property
#End Region 'clOKPO

#Region "clFirm"
    Public Property Firm As Integer
        Get
            Return c_clFirm
        End Get
        Set(value As Integer)
            If c_clFirm <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "clFirm")
                End If
                c_clFirm = value
            End If
        End Set
    End Property
#End Region 'clFirm

#Region "clOGRN"
    Public Property OGRN As String
        Get
            Return c_clOGRN
        End Get
        Set(value As String)
            If c_clOGRN <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "clOGRN")
                End If
                c_clOGRN = value
            End If
        End Set
    End Property
#End Region 'clOGRN

#Region "clRegDate"
    Public Property RegDate As Date
        Get
            Return c_clRegDate
        End Get
        Set(value As Date)
            If c_clRegDate <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "clRegDate")
                End If
                c_clRegDate = value
            End If
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Unlike most properties, this setter and the Birth, PhoneChecked, Sex, WebPrice and WebCredit
    ''' setters neither flag the record changed nor raise IsChanged.
    ''' </summary>
    Public Property CheckExclude As Boolean
        Get
            Return c_clCheckExclude
        End Get
        Set(value As Boolean)
            c_clCheckExclude = value
        End Set
    End Property

#Region "clPhone"
    Public Property Phone As String
        Get
            Return c_clPhone
        End Get
        Set(value As String)
            If c_clPhone <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "clPhone")
                End If
                c_clPhone = value
            End If
        End Set
    End Property
#End Region

#Region "clEx"
    ''' <summary>
    ''' Replaces the whole extra-data document, while SetEx edits one element inside it.
    ''' </summary>
    Public Property Ex() As XmlDocument
        Get
            Return c_clEx
        End Get
        Set(value As XmlDocument)
            ' Compares the serialized XML text, so a different document object with identical
            ' content counts as unchanged and is not stored.
            If c_clEx.InnerXml <> value.InnerXml Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "clEx")
                End If
                c_clEx = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creates the element under "data" on first use, then writes it only if the text differs. An
    ''' existing element with the same text leaves c_Changed untouched.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_clEx("data")(name) Is Nothing Then
            Dim el As XmlElement = c_clEx.CreateElement(name)
            c_clEx("data").AppendChild(el)
        End If
        If c_clEx("data")(name).InnerText <> value Then
            ' Sets c_Changed even while c_Loading is True, unlike the property setters.
            c_Changed = True
            c_clEx("data")(name).InnerText = value
        End If
    End Sub

    ''' <summary>
    ''' A missing element returns defvalue, but an element that exists with empty text returns ""
    ''' regardless of defvalue.
    ''' </summary>
    Public Function GetEx(name As String, Optional defvalue As String = "") As String
        If c_clEx("data")(name) Is Nothing Then Return defvalue

        Return c_clEx("data")(name).InnerText
    End Function
#End Region 'clEx

#Region "clBirth"
    Public Property Birth As Date
        Get
            Return c_clBirth
        End Get
        Set(value As Date)
            c_clBirth = value
        End Set
    End Property
#End Region 'clBirth

    ''' <summary>
    ''' Left as Nothing when the column is NULL. SaveSQL writes it back as NULL.
    ''' </summary>
    Public Property PhoneChecked As Date
        Get
            Return c_clPhoneChecked
        End Get
        Set(value As Date)
            If c_clPhoneChecked <> value Then
                c_clPhoneChecked = value
            End If
        End Set
    End Property

#Region "Пол"
    Public Property Sex As Integer
        Get
            Return c_clSex
        End Get
        Set(value As Integer)
            c_clSex = value
        End Set
    End Property
#End Region

    Public Property WebPrice As Integer
        Get
            Return c_clWebPrices
        End Get
        Set(value As Integer)
            c_clWebPrices = value
        End Set
    End Property

    Public Property WebCredit As Double
        Get
            Return c_clWebCredit
        End Get
        Set(value As Double)
            c_clWebCredit = value
        End Set
    End Property
#End Region 'Properties

#Region "Функции"
    ''' <summary>
    ''' Type 0 is rejected before any lookup. Otherwise the registered ClientType both approves the
    ''' edit through CanEdit and opens its own form through EditClient, whose result is returned.
    ''' </summary>
    Public Function Edit() As Boolean
        If c_clType = 0 Then Throw New System.Exception("Не указан тип контрагента, для вызова формы редактирования")
        If Me.TypeDefinition.CanEdit(Me) Then
            Return ClientTypes.Item(CStr(c_clType)).EditClient(Me)
        Else
            UI.Alert("Редактирование данного клиента не допустимо")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Re-reads the row for the current ID and overwrites every field through LoadInfo, discarding
    ''' unsaved edits. If no row matches, nothing changes, including IsNew.
    ''' </summary>
    Public Sub Reload()
        Dim clientReader As SessionReader = Session.ExecuteReader("SELECT * FROM [Clients] WHERE clID = " & ID)
        Try
            If clientReader.Read Then
                LoadInfo(clientReader)
                ' The row exists in the database, so the record is no longer new.
                c_IsNew = False
            End If
        Finally
            clientReader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Assigns fields directly instead of through the setters, so loading raises no IsChanged
    ''' events and does not set c_Changed.
    ''' </summary>
    Private Sub LoadInfo(reader As SessionReader)
        With Me
            .c_clID = reader("clID")
            .c_clGlobalID = reader("clGlobalID")
            .c_clType = reader("clType")
            .c_clName = reader("clName")
            .c_clFullName = reader("clFullName")
            .c_clAddress = reader("clAddress")
            .c_clComment = reader("clComment")
            .c_clActive = reader("clActive")
            .c_clINN = reader("clINN")
            .c_clKPP = reader("clKPP")
            .c_clOKPO = reader("clOKPO")
            .c_clFirm = reader("clFirm")
            .c_clOGRN = reader("clOGRN")
            .c_clRegDate = reader("clRegDate")
            .c_clPhone = reader("clPhone")
            .c_clCheckExclude = reader("clCheckExclude")
            ' The two nullable date columns are checked with IsDBNull; every other column is
            ' assigned as read.
            If IsDBNull(reader("clPhoneChecked")) = False Then
                .c_clPhoneChecked = reader("clPhoneChecked")
            Else
                .c_clPhoneChecked = Nothing
            End If
            .c_clSex = reader("clSex")
            If IsDBNull(reader("clBirth")) = False Then
                .c_clBirth = reader("clBirth")
            Else
                .c_clBirth = Nothing
            End If
            ' A new document is built on each load, so a reference previously returned by Ex no
            ' longer reflects the record after a reload.
            .c_clEx = New XmlDocument()
            .c_clEx.LoadXml(reader("clEx"))
            .c_clWebCredit = reader("clWebCredit")
            .c_clWebPrices = reader("clWebPrices")
            ' Cleared last, so change tracking starts only once all fields hold stored values.
            .c_Loading = False
        End With
    End Sub
#End Region 'Функции

#Region "Constructors"
    ''' <summary>
    ''' The reader must already be positioned on a row; this constructor does not call Read.
    ''' </summary>
    Sub New(reader As SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' An id of 0 builds an unsaved record that is marked changed, with an empty "&lt;data /&gt;"
    ''' extra document. Any other id loads that row, using the given connection when one is passed.
    ''' </summary>
    Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            c_Changed = True
            c_Loading = False

            Me.c_clEx = New XmlDocument()
            Me.c_clEx.LoadXml("<data />")
        Else
            Dim clientReader As SessionReader = Session.ExecuteReader("SELECT * FROM [Clients] WHERE clID = " & id, , connection)
            Try
                ' If no row matches, the fields keep their defaults, c_clEx stays Nothing and
                ' c_Loading stays True.
                If clientReader.Read Then
                    LoadInfo(clientReader)
                End If
            Finally
                clientReader.Close()
            End Try
        End If
    End Sub

#End Region 'Constructors

    Public Function SaveSQL() As String
        Dim col As New SQL.classSQLCollection()
        With col
            .Add("clGlobalID", c_clGlobalID)
            .Add("clType", c_clType)
            .Add("clName", c_clName)
            .Add("clFullName", c_clFullName)
            .Add("clAddress", c_clAddress)
            .Add("clComment", c_clComment)
            .Add("clActive", c_clActive)
            .Add("clINN", c_clINN)
            .Add("clKPP", c_clKPP)
            .Add("clOKPO", c_clOKPO)
            .Add("clFirm", c_clFirm)
            .Add("clOGRN", c_clOGRN)
            .Add("clRegDate", c_clRegDate)
            .Add("clPhone", c_clPhone)
            ' Nothing marks an unset date, so it becomes a NULL value instead of the minimum date.
            If c_clPhoneChecked = Nothing Then
                .Add("clPhoneChecked", Nothing)
            Else
                .Add("clPhoneChecked", c_clPhoneChecked)
            End If
            .Add("clSex", c_clSex)
            .Add("clCheckExclude", c_clCheckExclude)
            ' These two entries pass the SQL Server expressions getdate() and suser_sname() with a
            ' third argument of True, unlike the literal values above.
            .Add("clRegistred", "getdate()", True)
            .Add("clAuthor", "suser_sname()", True)
            .Add("clEx", c_clEx.InnerXml)
            If c_clBirth = Nothing Then
                .Add("clBirth", Nothing)
            Else
                .Add("clBirth", c_clBirth)
            End If
            .Add("clWebPrices", c_clWebPrices)
            .Add("clWebCredit", c_clWebCredit)
        End With

        Dim s As String = ""
        If Me.c_IsNew Then
            s = "INSERT INTO [Clients]" & col.InsertData() & " SELECT @@IDENTITY"
        Else
            s = "UPDATE [Clients]" & col.UpdateData() & " WHERE clID = " & c_clID
        End If
        Return s
    End Function

    ''' <summary>
    ''' Success is judged only by Session.LastException being Nothing after the call. On failure it
    ''' returns False and leaves IsNew and Changed as they were.
    ''' </summary>
    Public Function Save() As Boolean
        Dim sqlString As String = ""
        If c_IsNew Then
            sqlString = SaveSQL() & " SELECT @@IDENTITY"
            ' The scalar returned by the insert batch becomes the record's new ID.
            c_clID = Session.ExecuteScalar(sqlString)
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False

                ' Created is raised only for the first successful insert; later successful saves
                ' raise Saved.
                RaiseEvent Created(Me)

                Return True
            Else
                Return False
            End If
        Else
            sqlString = SaveSQL()
            Session.Execute(sqlString)
            If Session.LastException Is Nothing Then
                c_Changed = False

                RaiseEvent Saved(Me)

                Return True
            Else
                Return False
            End If
        End If
    End Function

    Public Event Created(sender As Object)
    Public Event Saved(sender As Object)
End Class

''' <summary>
''' Concrete kinds supply the id, display name, contract mode and edit form. Rights checks build
''' keys from the id; for example, id 2 checks "client_2_select" and "client_2_create".
''' </summary>
Public MustInherit Class ClientType
    MustOverride ReadOnly Property ID As Integer
    MustOverride ReadOnly Property Name As String
    MustOverride Function EditClient(ByRef c As Client) As Boolean

    ''' <summary>
    ''' Builds a comma-separated list of visible type ids in ClientTypes order. If types 1 and 2 are
    ''' both allowed, it returns "1,2". If none are allowed, it returns the text "NULL".
    ''' </summary>
    Public Shared Function GetVisibleTypes() As String
        Dim res As String = ""

        For Each ct As ClientType In ClientTypes
            ' Rights are compared as the string "True", so any other value, including a missing
            ' one, counts as not allowed.
            If Pos.Rights.GetRight("client_" & ct.ID & "_select") = "True" Then
                res = res & If(res = "", "", ",") & ct.ID
            End If
        Next

        If res = "" Then res = "NULL"

        Return res
    End Function

    ''' <summary>
    ''' Text shown for a client in lists. The base returns the plain name.
    ''' </summary>
    Overridable Function GetVisibleName(c As Client) As String
        Return c.Name
    End Function

    Public Overrides Function ToString() As String
        Return Name
    End Function

    Public Enum ContractModes
        auto
        need
        perdocument
    End Enum

    Public MustOverride ReadOnly Property ContractMode As ClientType.ContractModes

    ''' <summary>
    ''' Uses the same "_select" right key that GetVisibleTypes checks.
    ''' </summary>
    Public Overridable ReadOnly Property CanVisible As Boolean
        Get
            If Rights.GetRight("client_" & ID & "_select") = "True" Then Return True
            Return False
        End Get
    End Property

    Public Overridable ReadOnly Property CanCreate As Boolean
        Get
            If Rights.GetRight("client_" & ID & "_create") = "True" Then Return True
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The base allows every client. Edit alerts the user and returns False when an override
    ''' refuses.
    ''' </summary>
    Public Overridable Function CanEdit(c As Client) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Returns extra contract filter text. The base returns an empty string.
    ''' </summary>
    Public Overridable Function ExtendContractList() As String
        Return ""
    End Function
End Class

Public Class ClientTypeFL
    Inherits ClientType

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 1
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Физическое лицо"
        End Get
    End Property
    Public Overrides ReadOnly Property ContractMode As ContractModes
        Get
            Return ContractModes.need
        End Get
    End Property

    ''' <summary>
    ''' A new client goes through the creation form. Once created, the stored id is copied in and
    ''' Reload pulls the saved row, which also clears IsNew. An existing client opens the edit form
    ''' directly.
    ''' </summary>
    Public Overrides Function EditClient(ByRef c As Client) As Boolean
        If c.IsNew Then
            Dim frm As New frmClientCreateFL()
            If frm.CreateClient(c) = True Then
                ' Setting ID here flags the record changed and raises IsChanged, because c_Loading
                ' is already False for a client built with id 0.
                c.ID = frm.Result.ID
                c.Reload()
                Return True
            Else
                Return False
            End If
        Else
            Dim frm As New frmClientFL()
            Return frm.Edit(c)
        End If
    End Function

    ''' <summary>
    ''' Limits contracts to the sale contract of the current division, as a "contID = n" condition.
    ''' </summary>
    Public Overrides Function ExtendContractList() As String
        Return "contID = " & DevisionServices.CurrentDevision.SaleContract
    End Function
End Class

Public Class ClientTypeUL
    Inherits ClientType

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 2
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Юридическое лицо"
        End Get
    End Property
    Public Overrides ReadOnly Property ContractMode As ContractModes
        Get
            Return ContractModes.need
        End Get
    End Property

    ''' <summary>
    ''' Appends a warning marker when the INN is empty. For example, a client named "Alpha" with no
    ''' INN is shown as "Alpha [не все реквизиты!]".
    ''' </summary>
    Public Overrides Function GetVisibleName(c As Client) As String
        Dim vN As String = ""


        vN = c.Name

        If c.INN = "" Then
            vN = vN & " [не все реквизиты!]"
        End If


        Return vN
    End Function

    Public Overrides Function EditClient(ByRef c As Client) As Boolean
        Dim frm As New frmClientUL()
        Return frm.EditClient(c)
    End Function

    ''' <summary>
    ''' Every ClientTypeUL instance adds its own BankIOAccept handler, so each constructed instance
    ''' handles each accepted document once.
    ''' </summary>
    Sub New()
        AddHandler FinanceDocumentsModule.BankIOAccept, Sub(e As FinanceDocumentsModule.BankIOAcceptArgs)
                                                            ' Only incoming bank documents are considered. The
                                                            ' contract and its client are loaded fresh from the
                                                            ' database for each event.
                                                            If e.doc.Type = IODT.Incoming Then
                                                                Dim cont As New Contract(e.doc.Contract, Nothing)
                                                                Dim c As New Client(cont.Client)
                                                                If c.Type = Me.ID Then
                                                                    ' Bank details are filled only when the client has
                                                                    ' no "account" value and the document carries a
                                                                    ' non-empty "cb_rs". Existing details are never
                                                                    ' overwritten.
                                                                    If c.GetEx("account", "") = "" Then
                                                                        If e.doc.GetEx("cb_rs", "") <> "" Then
                                                                            With c
                                                                                .SetEx("bik", e.doc.GetEx("cb_bik"))
                                                                                .SetEx("bank", e.doc.GetEx("cb_bank"))
                                                                                .SetEx("korr", e.doc.GetEx("cb_bankkorr"))
                                                                                .SetEx("account", e.doc.GetEx("cb_rs"))
                                                                                ' The four values are copied from the document's
                                                                                ' "cb_" fields into the client's extra data. Save
                                                                                ' then writes the whole client row back.
                                                                                .Save()
                                                                            End With
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End Sub
    End Sub
End Class
