' Represents one cash-register operation stored as a row of the KKMOperations table, and drives
' its lifecycle: loading, saving, completion, signing and sending it to a fiscal register. A
' constructor or LoadInfo fills the private fields from a row, Save writes them back through
' SaveSQL, and Reload re-reads the row before each state change so checks see current database
' values. Complete, UnComplete, Sign and UnSign each have an instance method and a shared method.
' The instance method builds an OperationArgs via GetArgs, the shared method validates it, raises
' an event and queues SQL, and the instance method runs the batch through
' Session.ExecuteCollection. Fiscalize reads the receipt lines from KKMOperationEntry, sends a
' cheque to the device and records the result in CashRecords, which IsFiscalized later checks.
Imports soldaro.pos
Imports soldaro.shop
Imports soldaro.services
Imports soldaro.services.SQL
Imports System.Xml
Public Class KKMOperations

#Region "База"

    ''' <summary>
    ''' True only for an instance built from id 0, an empty GUID, or an id with no matching row.
    ''' Save switches it off after a successful insert.
    ''' </summary>
    Private c_IsNew As Boolean = False
    Public ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    Private c_kkmoID As Integer
    Public ReadOnly Property ID As Integer
        Get
            Return c_kkmoID
        End Get
    End Property
    ''' <summary>
    ''' Every instance starts with a fresh GUID. LoadInfo overwrites it for existing rows, so only
    ''' new records keep the generated value.
    ''' </summary>
    Private c_kkmoGUID As System.Guid = Guid.NewGuid
    Public Property GUID As System.Guid
        Get
            Return c_kkmoGUID
        End Get
        Set(value As System.Guid)
            c_kkmoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing here is Guid.Empty, and SaveSQL writes it as is.
    ''' </summary>
    Private c_kkmoLink As System.Guid = Nothing
    Public Property Link As System.Guid
        Get
            Return c_kkmoLink
        End Get
        Set(value As System.Guid)
            c_kkmoLink = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as an Integer but exposed through the KKMModes enum. Fiscalize branches on it.
    ''' </summary>
    Private c_kkmoMode As Integer = 0
    Public Property KKMMode As KKMOperationType.KKMModes
        Get
            Return c_kkmoMode
        End Get
        Set(value As KKMOperationType.KKMModes)
            c_kkmoMode = value
        End Set
    End Property
    Private c_kkmoType As Integer = 0
    Public Property Type As Integer
        Get
            Return c_kkmoType
        End Get
        Set(value As Integer)
            c_kkmoType = value
        End Set
    End Property
    ''' <summary>
    ''' Date and Created default to the moment the instance is constructed. SaveSQL never writes
    ''' Created, so its in-memory value is not persisted by Save.
    ''' </summary>
    Private c_kkmoDate As Date = Now
    Public Property [Date] As Date
        Get
            Return c_kkmoDate
        End Get
        Set(value As Date)
            c_kkmoDate = value
        End Set
    End Property
    Private c_kkmoCreated As Date = Now
    Public Property Created As Date
        Get
            Return c_kkmoCreated
        End Get
        Set(value As Date)
            c_kkmoCreated = value
        End Set
    End Property
    ''' <summary>
    ''' Taken from the current session login when the object is created. Like Created, it is not
    ''' part of SaveSQL.
    ''' </summary>
    Private c_kkmoAuthor As String = Session.CurrentLogin.Login
    Public Property Author As String
        Get
            Return c_kkmoAuthor
        End Get
        Set(value As String)
            c_kkmoAuthor = value
        End Set
    End Property
    Private c_kkmoDescription As String = ""
    Public Property Description As String
        Get
            Return c_kkmoDescription
        End Get
        Set(value As String)
            c_kkmoDescription = value
        End Set
    End Property
    Private c_kkmoKKM As Integer = 0
    Public Property KKM As Integer
        Get
            Return c_kkmoKKM
        End Get
        Set(value As Integer)
            c_kkmoKKM = value
        End Set
    End Property
    ''' <summary>
    ''' New operations default to the sale contract of the current division. Complete rejects a
    ''' value of 0.
    ''' </summary>
    Private c_kkmoKKMContract As Integer = DevisionServices.CurrentDevision.SaleContract
    Public Property KKMContract As Integer
        Get
            Return c_kkmoKKMContract
        End Get
        Set(value As Integer)
            c_kkmoKKMContract = value
        End Set
    End Property
    Private c_kkmoContract As Integer = 0
    Public Property Contract As Integer
        Get
            Return c_kkmoContract
        End Get
        Set(value As Integer)
            c_kkmoContract = value
        End Set
    End Property
    Public Function IsFiscalized() As Boolean
        ' Counts CashRecords rows linked to this operation's GUID. Fiscalize inserts exactly such
        ' a row on success, so a positive count means a receipt was already printed. The code
        ' treats a non-null Session.LastException after the query as failure and rethrows it.
        Dim count = CInt(Session.ExecuteScalar("select count(*) from [dbo].[CashRecords] where [cshLink] = '" & GUID.ToString & "'"))
        If Session.LastException Is Nothing Then Return count > 0
        Throw Session.LastException
    End Function
    Private c_kkmoSum As Double = 0
    Public Property Sum As Double
        Get
            Return c_kkmoSum
        End Get
        Set(value As Double)
            c_kkmoSum = value
        End Set
    End Property

    Public Sub Print()
        ' Opens the KKM list report as an MDI child of the main window, passing this operation's
        ' ID as the "ids" report parameter.
        Dim rs As New soldaro.services.Reporting.ReportForm
        Dim params As New Collection
        params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("ids", ID))
        With rs
            .MdiParent = pos.Program.PrimaryWindow
            .LoadReport(".\reports\repKKMList.rpt", Session, params)
            .Show()
        End With
    End Sub

    Private c_kkmoDevision As Integer = 0
    Public Property Devision As Integer
        Get
            Return c_kkmoDevision
        End Get
        Set(value As Integer)
            c_kkmoDevision = value
        End Set
    End Property
    ''' <summary>
    ''' XML holder for extra named values, rooted at a &lt;data&gt; element. It is created by
    ''' LoadInfo or by the constructors for new records.
    ''' </summary>
    Private c_kkmoEx As XmlDocument
    Public Property Ex As XmlDocument
        Get
            Return c_kkmoEx
        End Get
        Set(value As XmlDocument)
            ' Copies the markup into the existing document instead of replacing the reference, so
            ' anyone holding the old document object sees the new content. This relies on a
            ' constructor having created the document first.
            c_kkmoEx.InnerXml = value.InnerXml
        End Set
    End Property
    ''' <summary>
    ''' Creates the child element under &lt;data&gt; on first use, then overwrites its text. For
    ''' example, SetEx("x", "5") on &lt;data /&gt; yields
    ''' &lt;data&gt;&lt;x&gt;5&lt;/x&gt;&lt;/data&gt;, and a second call with "7" replaces 5 with 7.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_kkmoEx("data")(name) Is Nothing Then
            c_kkmoEx("data").AppendChild(c_kkmoEx.CreateElement(name))
        End If
        c_kkmoEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' Returns def when the element is absent. A present but empty element returns an empty string,
    ''' not def.
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "") As String
        If c_kkmoEx("data")(name) Is Nothing Then
            Return def
        End If
        Return c_kkmoEx("data")(name).InnerText
    End Function
    Private c_kkmoGoodTitle As String = ""
    Public Property GoodTitle As String
        Get
            Return c_kkmoGoodTitle
        End Get
        Set(value As String)
            c_kkmoGoodTitle = value
        End Set
    End Property
    Private c_kkmoGoodMode As Integer = 0
    Public Property KKMGoodMode As Integer
        Get
            Return c_kkmoGoodMode
        End Get
        Set(value As Integer)
            c_kkmoGoodMode = value
        End Set
    End Property
    Private c_kkmoGoodPaymode As Integer = 0
    Public Property KKMGoodPaymode As Integer
        Get
            Return c_kkmoGoodPaymode
        End Get
        Set(value As Integer)
            c_kkmoGoodPaymode = value
        End Set
    End Property
    Private c_kkmoPaymentMode As Integer = 0
    Public Property PaymentMode As Integer
        Get
            Return c_kkmoPaymentMode
        End Get
        Set(value As Integer)
            c_kkmoPaymentMode = value
        End Set
    End Property
    ''' <summary>
    ''' An unset Date is Nothing, the default date value, and IsAccepted relies on that. The
    ''' database fills it during Complete via getdate().
    ''' </summary>
    Private c_kkmoAccepted As Date = Nothing
    Public ReadOnly Property Accepted As Date
        Get
            Return c_kkmoAccepted
        End Get
    End Property
    Private c_kkmoAcceptor As String = Nothing
    Public ReadOnly Property Acceptor As String
        Get
            Return c_kkmoAcceptor
        End Get
    End Property
    Public ReadOnly Property IsAccepted As Boolean
        Get
            ' Compares against the default Date. A row loaded with a null kkmoAccepted therefore
            ' reads as not accepted.
            Return Accepted <> Nothing
        End Get
    End Property
    Private c_kkmoSection As Integer = 0
    Public Property KKMSection As Integer
        Get
            Return c_kkmoSection
        End Get
        Set(value As Integer)
            c_kkmoSection = value
        End Set
    End Property
    Private c_kkmoKKMNalog As Integer = 6
    Public Property KKMNalog As Integer
        Get
            Return c_kkmoKKMNalog
        End Get
        Set(value As Integer)
            c_kkmoKKMNalog = value
        End Set
    End Property
    Private c_kkmoKKMPayMode As Integer = 0
    Public Property KKMPaymentType As Integer
        Get
            Return c_kkmoKKMPayMode
        End Get
        Set(value As Integer)
            c_kkmoKKMPayMode = value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to True. Complete and Fiscalize both check it before requiring a register and
    ''' receipt lines.
    ''' </summary>
    Private c_kkmoNeedFiscal As Boolean = True
    Public Property NeedFiscal As Boolean
        Get
            Return c_kkmoNeedFiscal
        End Get
        Set(value As Boolean)
            c_kkmoNeedFiscal = value
        End Set
    End Property
    Private c_kkmoNeedSign As Boolean = False
    Public Property NeedSign As Boolean
        Get
            Return c_kkmoNeedSign
        End Get
        Set(value As Boolean)
            c_kkmoNeedSign = value
        End Set
    End Property
    ''' <summary>
    ''' Set by the database through Sign and cleared by UnSign, so this class only reads it back
    ''' through LoadInfo.
    ''' </summary>
    Private c_kkmoSigned As Date = Nothing
    Public ReadOnly Property Signed As Date
        Get
            Return c_kkmoSigned
        End Get
    End Property
    Public ReadOnly Property IsSigned As Boolean
        Get
            Return Signed <> Nothing
        End Get
    End Property
    Private c_kkmoSigner As String = ""
    Public ReadOnly Property Signer As String
        Get
            Return c_kkmoSigner
        End Get
    End Property
    ''' <summary>
    ''' Starts at 1 for new records. UnComplete increments it in the database, and it reaches this
    ''' object only through LoadInfo.
    ''' </summary>
    Private c_kkmoVersion As Integer = 1
    Public ReadOnly Property Version As Integer
        Get
            Return c_kkmoVersion
        End Get
    End Property
    Private c_kkmoManager As Integer = 0
    Public Property Manager As Integer
        Get
            Return c_kkmoManager
        End Get
        Set(value As Integer)
            c_kkmoManager = value
        End Set
    End Property
    Private c_kkmoDDS As Integer = 0
    Public Property DDS As Integer
        Get
            Return c_kkmoDDS
        End Get
        Set(value As Integer)
            c_kkmoDDS = value
        End Set
    End Property
    Private c_kkmoAttach As Integer = 0
    Public Property Attaches As Integer
        Get
            Return c_kkmoAttach
        End Get
        Set(value As Integer)
            c_kkmoAttach = value
        End Set
    End Property
    ''' <summary>
    ''' Written only by the Sign and UnSign SQL. It records whether the operation was marked as
    ''' discarded when it was signed.
    ''' </summary>
    Private c_kkmoDiscard As Boolean = False
    Public ReadOnly Property Discarded As Boolean
        Get
            Return c_kkmoDiscard
        End Get
    End Property

    ''' <summary>
    ''' Maps one result row onto every field. Link, Accepted, Acceptor, Signed and Signer are the
    ''' only columns checked for DBNull and turned into Nothing. The remaining columns are assigned
    ''' directly and must hold non-null values of a convertible type.
    ''' </summary>
    Private Sub LoadInfo(reader As SessionReader)
        c_kkmoID = reader("kkmoID")
        c_kkmoGUID = reader("kkmoGUID")
        If Not IsDBNull(reader("kkmoLink")) Then
            c_kkmoLink = reader("kkmoLink")
        Else
            c_kkmoLink = Nothing
        End If
        c_kkmoMode = reader("kkmoMode")
        c_kkmoType = reader("kkmoType")
        c_kkmoDate = reader("kkmoDate")
        c_kkmoCreated = reader("kkmoCreated")
        c_kkmoAuthor = reader("kkmoAuthor")
        c_kkmoDescription = reader("kkmoDescription")
        c_kkmoKKM = reader("kkmoKKM")
        c_kkmoKKMContract = reader("kkmoKKMContract")
        c_kkmoContract = reader("kkmoContract")
        c_kkmoSum = reader("kkmoSum")
        c_kkmoDevision = reader("kkmoDevision")
        ' A new document is built for each load, so Reload discards any unsaved Ex changes.
        c_kkmoEx = New XmlDocument
        c_kkmoEx.LoadXml(reader("kkmoEx"))
        c_kkmoGoodTitle = reader("kkmoGoodTitle")
        c_kkmoGoodMode = reader("kkmoGoodMode")
        c_kkmoGoodPaymode = reader("kkmoGoodPaymode")
        c_kkmoPaymentMode = reader("kkmoPaymentMode")
        If Not IsDBNull(reader("kkmoAccepted")) Then
            c_kkmoAccepted = reader("kkmoAccepted")
        Else
            c_kkmoAccepted = Nothing
        End If
        If Not IsDBNull(reader("kkmoAcceptor")) Then
            c_kkmoAcceptor = reader("kkmoAcceptor")
        Else
            c_kkmoAcceptor = Nothing
        End If
        c_kkmoSection = reader("kkmoSection")
        c_kkmoKKMNalog = reader("kkmoKKMNalog")
        c_kkmoKKMPayMode = reader("kkmoKKMPayMode")
        c_kkmoNeedFiscal = reader("kkmoNeedFiscal")
        c_kkmoNeedSign = reader("kkmoNeedSign")
        c_kkmoVersion = reader("kkmoVersion")
        If Not IsDBNull(reader("kkmoSigned")) Then
            c_kkmoSigned = reader("kkmoSigned")
        Else
            c_kkmoSigned = Nothing
        End If
        If Not IsDBNull(reader("kkmoSigner")) Then
            c_kkmoSigner = reader("kkmoSigner")
        Else
            c_kkmoSigner = Nothing
        End If
        c_kkmoManager = reader("kkmoManager")
        c_kkmoDDS = reader("kkmoDDS")
        c_kkmoAttach = reader("kkmoAttach")
        c_kkmoDiscard = reader("kkmoDiscard")
    End Sub

    ''' <summary>
    ''' For callers that already have a reader positioned on a KKMOperations row. It does not call
    ''' Read itself.
    ''' </summary>
    Public Sub New(reader As SessionReader)
        LoadInfo(reader)
    End Sub

    Public Sub New(id As Integer)
        ' Id 0 means a new record. It gets an empty <data/> document so SetEx and GetEx work
        ' before the first Save.
        If id = 0 Then
            c_IsNew = True
            c_kkmoEx = New XmlDocument
            c_kkmoEx.LoadXml("<data />")
        Else
            ' The lambda runs as the reader callback with a 60 passed as the last argument. If no
            ' row matches, the object becomes a new record, so a later Save inserts instead of
            ' updating.
            Session.ExecuteReader("SELECT * FROM [KKMOperations] WHERE kkmoID = " & id,
            Sub(e)
                If e.IsOk Then
                    If e.Reader.Read() Then
                        LoadInfo(e.Reader)
                    Else
                        c_IsNew = True
                        c_kkmoEx = New XmlDocument
                        c_kkmoEx.LoadXml("<data />")
                    End If
                End If
            End Sub, 60)
            ' Errors raised inside ExecuteReader surface only through Session.LastException, so
            ' they are rethrown here to the caller.
            If Session.LastException IsNot Nothing Then Throw Session.LastException
        End If
    End Sub
    Public Sub Reload()
        ' A new record has no row yet, so there is nothing to re-read. If the row has since
        ' vanished, the current field values are kept.
        If Not IsNew Then
            Session.ExecuteReader("SELECT * FROM [KKMOperations] WHERE kkmoID = " & c_kkmoID,
            Sub(e)
                If e.IsOk Then
                    If e.Reader.Read() Then
                        LoadInfo(e.Reader)
                    End If
                End If
            End Sub, 60)
        End If
    End Sub

    ''' <summary>
    ''' An empty GUID starts a new record with an empty &lt;data/&gt; document. A GUID with no
    ''' matching row is also treated as new, so Save inserts a row.
    ''' </summary>
    Public Sub New(id As Guid)
        If id = Nothing Then
            c_IsNew = True
            c_kkmoEx = New XmlDocument
            c_kkmoEx.LoadXml("<data />")
        Else
            ' Looks the row up by GUID instead of by ID. A row found here sets ID through
            ' LoadInfo, so later Reload calls work by ID.
            Session.ExecuteReader("SELECT * FROM [KKMOperations] WHERE kkmoGUID = '" & id.ToString & "'",
            Sub(e)
                If e.IsOk Then
                    If e.Reader.Read() Then
                        LoadInfo(e.Reader)
                    Else
                        c_IsNew = True
                        c_kkmoEx = New XmlDocument
                        c_kkmoEx.LoadXml("<data />")
                    End If
                End If
            End Sub, 60)
        End If
    End Sub


#End Region

#Region "Запись"
    ''' <summary>
    ''' Raised before every Save. Handlers can set cancel and add exceptions to block the write.
    ''' </summary>
    Public Event PreSave(e As PreSaveArgs)
    Public Class PreSaveArgs
        Public operation As KKMOperations
        Public cancel As Boolean = False
        Public exceptions As New List(Of Exception)
    End Class

    Public Event Saved()
    ''' <summary>
    ''' With gui False a cancelled save just returns False, for callers that report errors
    ''' themselves. With gui True the handlers' exceptions are listed, or a generic message is shown
    ''' if they gave none.
    ''' </summary>
    Public Function Save(Optional gui As Boolean = True) As Boolean
        Dim args As New PreSaveArgs With {.operation = Me}
        RaiseEvent PreSave(args)
        If args.cancel Then
            If gui Then
                If args.exceptions.Count > 0 Then
                    frmCompleteErrors.ShowErrors(args.exceptions)
                Else
                    taa.ui.UI.Error("Сохранение операции отклонено, проверьте параметры и повторите попытку")
                End If
            End If
            Return False
        End If
        Dim sql = SaveSQL()
        If c_IsNew Then
            ' Appending SELECT @@IDENTITY to the INSERT batch returns the identity just generated,
            ' which becomes the object's ID. If the insert fails, c_IsNew stays True, so a retry
            ' inserts again rather than updating.
            c_kkmoID = CInt(Session.ExecuteScalar(sql & " SELECT @@IDENTITY"))
            If Session.LastException Is Nothing Then
                c_IsNew = False
                RaiseEvent Saved()
                Return True
            Else : Return False : End If
        Else
            ' Update path: the row already exists, so only success or failure matters.
            Session.Execute(sql)
            If Session.LastException Is Nothing Then
                RaiseEvent Saved()
                Return True
            Else : Return False : End If
        End If
    End Function
    ''' <summary>
    ''' Builds either an INSERT or an UPDATE from the same column list. It leaves out ID, Created,
    ''' Author, the accept and sign stamps, and Version, because those are set by the database or by
    ''' the Complete, Sign and UnComplete SQL. Saving therefore never undoes an acceptance or a
    ''' signature.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sqls As New classSQLCollection
        With sqls
            .Add("kkmoGUID", c_kkmoGUID)
            .Add("kkmoLink", c_kkmoLink)
            .Add("kkmoMode", c_kkmoMode)
            .Add("kkmoType", c_kkmoType)
            .Add("kkmoDate", c_kkmoDate)
            .Add("kkmoDescription", c_kkmoDescription)
            .Add("kkmoKKM", c_kkmoKKM)
            .Add("kkmoKKMContract", c_kkmoKKMContract)
            .Add("kkmoContract", c_kkmoContract)
            .Add("kkmoSum", c_kkmoSum)
            .Add("kkmoDevision", c_kkmoDevision)
            ' Ex is stored as its serialized markup.
            .Add("kkmoEx", c_kkmoEx.InnerXml)
            .Add("kkmoGoodTitle", c_kkmoGoodTitle)
            .Add("kkmoGoodMode", c_kkmoGoodMode)
            .Add("kkmoGoodPaymode", c_kkmoGoodPaymode)
            .Add("kkmoPaymentMode", c_kkmoPaymentMode)
            .Add("kkmoSection", c_kkmoSection)
            .Add("kkmoKKMNalog", c_kkmoKKMNalog)
            .Add("kkmoKKMPayMode", c_kkmoKKMPayMode)
            .Add("kkmoNeedFiscal", c_kkmoNeedFiscal)
            .Add("kkmoNeedSign", c_kkmoNeedSign)
            .Add("kkmoManager", c_kkmoManager)
            .Add("kkmoDDS", c_kkmoDDS)
            .Add("kkmoAttach", c_kkmoAttach)
            .Add("kkmoDiscard", c_kkmoDiscard)
        End With
        Dim sql As String = ""
        If c_IsNew Then
            sql = "INSERT INTO [KKMOperations]" & sqls.InsertData
        Else
            ' The update targets the row by its numeric ID, which must already be loaded or
            ' assigned by a previous insert.
            sql = "UPDATE [KKMOperations]" & sqls.UpdateData & " WHERE kkmoID = " & c_kkmoID
        End If
        Return sql
    End Function

    Public Function GetDefinition() As KKMOperationType
        ' Looks up the type definition by the Type code. Edit, UnComplete and Fiscalize take the
        ' type's name and editor from it.
        Return KKMOperationType.Types(Type)
    End Function

    Public Function Edit() As Boolean
        ' The right key is "kotvis" followed by the Type number, for example "kotvis3" for Type 3.
        ' Only the exact string "True" grants access.
        If Rights.GetRight("kotvis" & Type) <> "True" Then
            taa.ui.UI.Error("Нет доступа к данному виду документов")
            Return False
        End If
        Return GetDefinition.Edit(Me)
    End Function


#End Region

#Region "Проведение"
    Public Event OnCompletedChanged()
    ''' <summary>
    ''' These shared events fire for every operation instance. Handlers receive OperationArgs and
    ''' can add SQL to sqls, add exceptions or set cancel.
    ''' </summary>
    Public Shared Event OnComplete(e As OperationArgs)
    Public Shared Event OnUnComplete(e As OperationArgs)
    Public Shared Event OnSign(e As OperationArgs)
    Public Shared Event OnUnSign(e As OperationArgs)

    ''' <summary>
    ''' Carries one lifecycle action through validation, event handlers and execution. sqls collects
    ''' every statement that the instance method later runs in one ExecuteCollection call.
    ''' </summary>
    Public Class OperationArgs
        Public operation As KKMOperations = Nothing
        Public kkm As Cash = Nothing
        Public kkmcontract As Contract = Nothing
        Public contract As Contract = Nothing
        Public firm As Organisation = Nothing
        Public manager As Manager
        Public dds As DDSTypes = Nothing
        Public discarded As Boolean = False
        Public sqls As New Specialized.StringCollection
        Public cancel As Boolean = False
        Public exceptions As New List(Of Exception)
    End Class

    ''' <summary>
    ''' Collects every validation problem before deciding, so the user sees all of them at once. Any
    ''' problem cancels the action before OnComplete is raised.
    ''' </summary>
    Public Shared Sub Complete(e As OperationArgs)
        If e.kkmcontract Is Nothing Then
            e.exceptions.Add(New Exception("Не указан кассовый договор по которому проводится операция"))
        End If
        If e.operation.NeedFiscal And e.kkm Is Nothing Then
            e.exceptions.Add(New Exception("Операция требует фискализации, но в операции не указана фискальный регистратор"))
        End If
        If e.operation.Sum = 0 Then
            e.exceptions.Add(New Exception("Не указана сумма операции"))
        End If
        ' Re-reads the receipt lines from the database, so lines are checked as saved, not as held
        ' in memory.
        e.operation.FillEntrys()
        If e.operation.NeedFiscal Then
            If e.operation.Entrys.Count = 0 Then
                e.exceptions.Add(New Exception("Фискализируемая кассовая операция не может быть пустой. Заполните в конструкторе сведения о товарах и услугах"))
            Else
                ' Each line is checked separately, so two bad lines produce two sets of messages.
                For Each item In e.operation.Entrys
                    If item.Name = "" Then e.exceptions.Add(New Exception("Не указано наименование позиции чека"))
                    If item.Count <= 0 Then e.exceptions.Add(New Exception("Не верное количество позиции чека"))
                    If item.Price <= 0 Then e.exceptions.Add(New Exception("Не верная цена позиции чека"))
                    If item.Type = 0 Then e.exceptions.Add(New Exception("Не указан предмет расчета позиции чека"))
                    If item.Mode = 0 Then e.exceptions.Add(New Exception("Не указан способ расчета позиции чека"))
                    If item.Nalog = 0 Then e.exceptions.Add(New Exception("Не указана ставка налога позиции чека"))
                    If item.Devision = 0 Then e.exceptions.Add(New Exception("Не указана секция позиции чека"))
                Next
            End If
        End If
        If e.operation.KKMContract = 0 Then e.exceptions.Add(New Exception("Не указан кассовый договор"))
        If e.exceptions.Count > 0 Then
            e.cancel = True
            Return
        End If
        ' Handlers run only after built-in validation passes. They may still cancel, in which case
        ' no acceptance SQL is queued.
        RaiseEvent OnComplete(e)
        If Not e.cancel Then
            ' The acceptance time and user come from the database server (getdate, suser_sname),
            ' not from the client.
            e.sqls.Add("update [dbo].[KKMOperations] set [kkmoAccepted] = getdate(), [kkmoAcceptor] = suser_sname() where [kkmoID] = " & e.operation.ID)
            ' History text for the operation. Contract and manager are appended only when their
            ' ids are positive.
            Dim comment As String = "Проведение (" & e.operation.Description & ") сумма: " & e.operation.Sum & ", касса - " & e.operation.KKMContract
            If e.operation.Contract > 0 Then
                comment &= ", договор №" & e.operation.Contract
            End If
            If e.operation.Manager > 0 Then
                comment &= ", ответсвенный " & ManagersService.ManagerByID(e.operation.Manager).Name
            End If
            e.sqls.Add(HistoryActions.HistoryEventSQL(e.operation.GUID, 146, HistoryActions.HistoryMarks.Normal, DevisionServices.CurrentDevision.ID, comment))
        End If
    End Sub
    ''' <summary>
    ''' No built-in validation here. Only OnUnComplete handlers can block it.
    ''' </summary>
    Public Shared Sub UnComplete(e As OperationArgs)
        RaiseEvent OnUnComplete(e)
        If Not e.cancel Then
            ' Clears acceptance and bumps kkmoVersion, so each cancel-and-redo cycle gets a new
            ' version number.
            e.sqls.Add(String.Format("update [dbo].[KKMOperations] set [kkmoAccepted] = null, [kkmoAcceptor] = null, kkmoVersion += 1 where [kkmoID] = {0}", e.operation.ID))
            e.sqls.Add(HistoryActions.HistoryEventSQL(e.operation.GUID, 147, HistoryActions.HistoryMarks.Info, DevisionServices.CurrentDevision.ID, "Снят с проведения"))
        End If
    End Sub
    Public Sub Complete()
        ' The record is saved first so it has an ID and the database matches memory. The shared
        ' Complete reads the entries by that ID.
        If Not Save Then Return
        ' Re-reads acceptance state from the database so an operation completed elsewhere in the
        ' meantime is caught.
        Reload()
        If IsAccepted Then
            taa.ui.UI.Error("Операция уже проведена")
            ' Still raised, so listeners refresh and show the real state.
            RaiseEvent OnCompletedChanged()
            Return
        End If
        Dim ca = GetArgs()
        Complete(ca)
        ' A handler may add exceptions without setting cancel. Either condition stops execution.
        If ca.cancel Or ca.exceptions.Count > 0 Then
            If ca.exceptions.Count = 0 Then
                taa.ui.UI.Error("Операция не выполнена")
            Else
                frmCompleteErrors.ShowErrors(ca.exceptions)
            End If
        Else
            ' All queued statements, the built-in ones plus any added by handlers, run through one
            ' ExecuteCollection call. On success the row is reloaded so IsAccepted and Accepted
            ' reflect the server values.
            If Session.ExecuteCollection(ca.sqls) Then
                Reload()
                RaiseEvent OnCompletedChanged()
            Else
                taa.ui.UI.Error(Session.LastException)
            End If
        End If


    End Sub
    ''' <summary>
    ''' Resolves the ids held by this operation into objects for validation and handlers. The
    ''' register, contract, cash-flow item and manager stay Nothing when their id is 0 or less. The
    ''' cash contract and firm are always constructed, even when KKMContract is 0.
    ''' </summary>
    Public Function GetArgs() As OperationArgs
        Dim ca As New OperationArgs
        With ca
            .operation = Me
            If KKM > 0 Then .kkm = New Cash(KKM)
            .kkmcontract = New Contract(KKMContract)
            ' The firm is found through the cash contract's RS value rather than stored on the
            ' operation.
            Dim orgRS As New OrganisationRS(.kkmcontract.RS)
            .firm = New Organisation(orgRS.Firm)
            If Contract > 0 Then .contract = New Contract(Contract)
            If DDS > 0 Then .dds = New DDSTypes(DDS)
            If Manager > 0 Then .manager = New Manager(Manager)
        End With
        Return ca
    End Function
    ''' <summary>
    ''' Unlike Complete, it does not save first. It only reloads and works on the stored state.
    ''' </summary>
    Public Sub UnComplete()
        Reload()
        If Not IsAccepted Then
            taa.ui.UI.Error("Операция еще не проведена")
            RaiseEvent OnCompletedChanged()
            Return
        End If
        ' Human-readable summary, for example "... №12 (касса №3) на сумму 1 500,00". It is passed
        ' to the rights check along with the required value.
        Dim description As String = "Снятие с проведения " & GetDefinition().Name & " №" & ID & " (касса №" & KKMContract & ") на сумму " & FormatNumber(Sum, 2)
        If Contract > 0 Then
            Dim ct As New Contract(Contract)
            Dim cl As New Client(ct.Getter)
            description &= " по " & ct.GetDefinition().Name & " №" & ct.ID & " (" & cl.Name & ")"
        End If
        ' The right key is "kotunac" followed by the Type number. Only "True" lets the reversal go
        ' ahead.
        If Rights.GetRight("kotunac" & Type, {"True"}, description) = "True" Then
            Dim ca = GetArgs()
            UnComplete(ca)

            If ca.cancel Then
                If ca.exceptions.Count = 0 Then
                    taa.ui.UI.Error("Операция не выполнена")
                Else
                    frmCompleteErrors.ShowErrors(ca.exceptions)
                End If
            Else
                If Session.ExecuteCollection(ca.sqls) Then
                    Reload()
                    RaiseEvent OnCompletedChanged()
                Else
                    taa.ui.UI.Error(Session.LastException)
                End If
            End If
        Else
            taa.ui.UI.Error("Нет доступа для снятия с проведения выбранной операции")
        End If
    End Sub

    Public Sub OpenChecueWeb()
        ' The receipt is found by this operation's GUID. Without a fiscal record there is nothing
        ' to show.
        Dim rcd As New CashRecords(GUID)
        If (rcd.IsNew) Then Return
        ' CStr uses the current culture, so a comma decimal separator is replaced with a dot for
        ' the query string. For example, a sum of -1234,5 becomes "1234.5" because the absolute
        ' value is taken first.
        Dim surl As String = String.Format("http://receipt.taxcom.ru/v01/show?fp={0}&s={1}&sf=False&sfn=False", rcd.Sign, CStr(Math.Abs(rcd.Summ)).Replace(",", "."))
        Process.Start(surl)
    End Sub

    Public Sub Fiscalize()
        ' Reloads the header and the lines so checks and the cheque use stored values.
        Reload()
        FillEntrys()
        ' The checks run in a fixed order. The mode must support fiscalization, the type must need
        ' it, a register must be set and the receipt must have lines.
        If KKMMode = KKMOperationType.KKMModes.Undefined Then
            taa.ui.UI.Error("Операция не поддерживает фискализацию")
            Return
        End If
        If Not NeedFiscal Then
            taa.ui.UI.Warning("Данный вид операций не требует фискализации")
            Return
        End If
        If KKM = 0 Then
            taa.ui.UI.Warning("Не указан фискальный регистратор, который необходимо использоваться для фискализации операции")
            Return
        End If
        If Entrys.Count = 0 Then
            taa.ui.UI.Error("Нельзя фискализовать пустой чек")
            Return
        End If
        ' A fiscalized operation is never sent again. Instead its existing receipt is opened.
        If IsFiscalized() Then
            OpenChecueWeb()
            Return
        End If
        ' Sum of the line amounts shown in the confirmation. For example, 2 × 150.00 and 1 × 50.00
        ' give 350.00. The payment sent below uses Sum, not this total.
        Dim total As Double = 0
        For Each entry In Entrys
            total += entry.Count * entry.Price
        Next
        If Not taa.ui.UI.QuestionImportant(String.Format("Вы действительно хотите фискализировать операцию на сумму <b>{0:n}</b>? Данная операция необратима.", total)) Then Return
        Dim oCash As New Cash(KKM)
        ' The device client is reached through the register's EntryPoint.
        Dim okkm As New device.client.OnlineKKM(oCash.EntryPoint)
        Dim oCheque As New device.client.OnlineKKM.Cheque
        With oCheque
            .EnableCheckSumm = False
            .NalogMode = device.client.OnlineKKM.Cheque.NalogModes.Osno
            ' The cashier details printed on the cheque come from the manager assigned to the
            ' register, not from the operation's Manager.
            Dim mgr As soldaro.pos.Manager = pos.ManagersService.Managers(oCash.Manager)
            .UserINN = mgr.INN
            .UserName = mgr.Name
            If Contract > 0 Then
                Dim ct As New Contract(Me.Contract)
                Dim cl As New Client(ct.Client)
                ' Client details go on the cheque only for client types 2 and 5, and only when an
                ' INN is filled in.
                If {2, 5}.Contains(cl.Type) Then
                    If cl.INN <> "" Then
                        .ClientINN = cl.INN
                        .ClientName = cl.Name
                    End If
                End If
            End If
            FillEntrys()
            For Each entry In Entrys
                Dim item As New device.client.OnlineKKM.Cheque.Item
                With item
                    .Count = entry.Count
                    ' Cash sections are translated to the device's own section number. A line with
                    ' no section is sent as 0.
                    If entry.Devision > 0 Then
                        .Devision = CashSections.GetSection(entry.Devision).KKMID
                    Else
                        .Devision = 0
                    End If
                    .ItemType = entry.Type
                    .PaymentMode = entry.Mode
                    .Name = entry.Name
                    .Price = entry.Price
                    .NalogTax = entry.Nalog
                End With
                .Items.Add(item)
            Next
            ' One payment of the whole Sum, using the operation's PaymentMode as the payment type.
            .Payments.Add(New device.client.OnlineKKM.Cheque.Payment With {.Type = PaymentMode, .Sum = Sum})
        End With
        Dim result As device.client.OnlineKKM.OperationResult
        ' Only Prihod and PrihodReturn map to device calls. Any other mode stops here before
        ' anything is sent.
        Select Case KKMMode
            Case KKMOperationType.KKMModes.Prihod
                result = okkm.Sale(oCheque)
            Case KKMOperationType.KKMModes.PrihodReturn
                result = okkm.Returns(oCheque)
            Case Else
                taa.ui.UI.Error("Неизвестный тип кассовой операции для фискализации")
                Return
        End Select
        ' The device may leave result fields empty. Each optional CashRecords column is added only
        ' when its value is non-empty, and numeric ones are parsed with CInt.
        If result.IsOk Then
            Dim sqls As New Specialized.StringCollection
            Dim rcds As New classSQLCollection
            With rcds
                .Add("cshLink", GUID)
                ' CDate parses the device's date string using the current culture.
                If result.Results("CheckDate") <> "" Then .Add("[cshDate]", CDate(result.Results("CheckDate")))
                .Add("[cshType]", KKMPaymentType)
                .Add("[cshCash]", oCash.ID)
                .Add("[cshSumm]", Sum)
                .Add("[cshComment]", GetDefinition.Name & " №" & ID & " от " & Me.Date.ToShortDateString)
                If result.Results("Session") <> "" Then .Add("[cshSession]", CInt(result.Results("Session")))
                If result.Results("DocNumber") <> "" Then .Add("[cshDocNumberAll]", CInt(result.Results("DocNumber")))
                If result.Results("CheckInSession") <> "" Then .Add("[cshDocNumber]", CInt(result.Results("CheckInSession")))
                If result.Results("RNKKT") <> "" Then .Add("[cshKKT]", result.Results("RNKKT"))
                If result.Results("FN") <> "" Then .Add("[cshFP]", result.Results("FN"))
                If result.Results("FiscalSign") <> "" Then .Add("[cshSign]", result.Results("FiscalSign"))
            End With
            ' The CashRecords row links back through cshLink = GUID, which is what IsFiscalized
            ' counts.
            sqls.Add("insert into [dbo].[CashRecords] " & rcds.InsertData)
            sqls.Add("update [dbo].[KKMOperations] set [kkmoFiscalized] = 1 where [kkmoID] = " & ID)
            If Session.ExecuteCollection(sqls) Then
                Reload()
                RaiseEvent OnCompletedChanged()
            Else
                taa.ui.UI.Error(Session.LastException)
            End If
        Else
            ' The device's error messages are listed one per line.
            taa.ui.UI.Error("Фискализация не выполнена" & vbNewLine & String.Join(vbNewLine, result.Exceptions))
        End If
    End Sub

    ''' <summary>
    ''' Stamps the signature time and user on the server and stores the discarded flag taken from
    ''' the args. Only OnSign handlers can cancel it.
    ''' </summary>
    Public Shared Sub Sign(e As OperationArgs)
        RaiseEvent OnSign(e)
        If Not e.cancel Then
            e.sqls.Add("update [dbo].[KKMOperations] " &
                       " set [kkmoSigned] = getdate(), [kkmoSigner] = suser_sname(), " &
                       "kkmoDiscard = " & If(e.discarded, 1, 0) &
                       " where [kkmoID] = " & e.operation.ID)
            e.sqls.Add(HistoryActions.HistoryEventSQL(e.operation.GUID, 148, HistoryActions.HistoryMarks.Normal, DevisionServices.CurrentDevision.ID, "Принято"))
        End If
    End Sub
    ''' <summary>
    ''' discard is copied into the args so handlers and the SQL see the same value.
    ''' </summary>
    Public Function Sign(discard As Boolean) As Boolean
        Reload()
        ' Re-read first so a signature added elsewhere is not applied twice.
        If IsSigned Then
            taa.ui.UI.Error("Операция уже имеет пометку о получении")
            Return False
        End If
        Dim ca = GetArgs()
        ca.discarded = discard
        Sign(ca)
        If ca.cancel Then
            If ca.exceptions.Count > 0 Then
                frmCompleteErrors.ShowErrors(ca.exceptions)
            Else
                taa.ui.UI.Error("Невозможно установить пометку о получении")
            End If
            Return False
        End If
        If Session.ExecuteCollection(ca.sqls) Then
            Reload()
            RaiseEvent OnCompletedChanged()
            Return True
        Else
            taa.ui.UI.Error(Session.LastException)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Clears both stamps and always resets kkmoDiscard to 0.
    ''' </summary>
    Public Shared Sub UnSign(e As OperationArgs)
        RaiseEvent OnUnSign(e)
        If Not e.cancel Then
            e.sqls.Add("update [dbo].[KKMOperations] " &
                       " set [kkmoSigned] = null, [kkmoSigner] = null, kkmoDiscard = 0" &
                       " where [kkmoID] = " & e.operation.ID)
            e.sqls.Add(HistoryActions.HistoryEventSQL(e.operation.GUID, 149, HistoryActions.HistoryMarks.Normal, DevisionServices.CurrentDevision.ID, "Снята пометка о принятии"))
        End If
    End Sub
    ''' <summary>
    ''' Mirrors Sign, but requires an existing signature. It returns False on any refusal or SQL
    ''' failure.
    ''' </summary>
    Public Function UnSign() As Boolean
        Reload()
        If Not IsSigned Then
            taa.ui.UI.Error("Операция не имеет пометку о получении")
            Return False
        End If
        Dim ca = GetArgs()
        UnSign(ca)
        If ca.cancel Then
            If ca.exceptions.Count > 0 Then
                frmCompleteErrors.ShowErrors(ca.exceptions)
            Else
                taa.ui.UI.Error("Невозможно убрать пометку о получении")
            End If
            Return False
        End If
        If Session.ExecuteCollection(ca.sqls) Then
            Reload()
            RaiseEvent OnCompletedChanged()
            Return True
        Else
            taa.ui.UI.Error(Session.LastException)
            Return False
        End If
    End Function
#End Region

#Region "Товар кассовой операции"
    ''' <summary>
    ''' Holds the receipt lines as of the last FillEntrys call. It starts empty, so Entrys is empty
    ''' until that call.
    ''' </summary>
    Private c_entrys As New List(Of KKMOperationEntry)
    Public ReadOnly Property Entrys As List(Of KKMOperationEntry)
        Get
            Return c_entrys
        End Get
    End Property
    ''' <summary>
    ''' Replaces the list with a fresh read on every call, so references to the old list go stale.
    ''' Lines are ordered by kkmeID, which keeps the cheque items in insertion order. It returns
    ''' True even when the query fails, leaving the list empty.
    ''' </summary>
    Public Function FillEntrys() As Boolean
        c_entrys = New List(Of KKMOperationEntry)
        Session.ExecuteReader("select * from [dbo].[KKMOperationEntry] where [kkmeParent] = " & ID & " order by [kkmeID]",
        Sub(e)
            If e.IsOk Then
                While e.Read
                    c_entrys.Add(New KKMOperationEntry(e.Reader))
                End While
            End If
        End Sub, 60)
        Return True
    End Function
#End Region
End Class
