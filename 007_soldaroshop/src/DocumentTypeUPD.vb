' Defines an official order document type with no wizard, built on DocumentTypeSF: it decides when
' the document may be created, picks a print template by document date, and checks client details
' before printing. LoadReport passes the document id to the report and fills the receivers from
' the contract's contacts. PrePrint validates the contract's client and consignee, sets the output
' mark if it is missing, then hands the final decision to frmDocumentTypeUPD.
Imports GemBox.Spreadsheet
Imports Excel = GemBox.Spreadsheet
Imports lordetra.ui
Public Class DocumentTypeUPD
    Inherits DocumentTypeSF

    ''' <summary>
    ''' This contract-only variant checks just the "docmode" setting, without the order and client
    ''' checks of the overload below.
    ''' </summary>
    Public Overrides Function CanCreate(cont As Contract) As Boolean
        If cont.GetEx("docmode", "") <> "1" Then Return False
        Return True
    End Function


    Public Overrides ReadOnly Property IsOfficial() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function CanCreate(ByRef ord As Order, cont As Contract) As Boolean
        If ord.Client = 0 Then Return False
        If ord.IsNew Then Return False
        If ord.Items Is Nothing Then Return False
        If ord.Items.Count = 0 Then Return False
        ' Uses And, not AndAlso, so HaveMarkedItems runs even for completed orders; only
        ' incomplete orders that have marked items are refused.
        If Not ord.Completed And Order.HaveMarkedItems(ord) Then Return False
        If cont.GetEx("docmode", "") <> "1" Then Return False  'эо старый вариант СФ
        If New Integer() {402, 0}.Contains(cont.Type) Then Return False  'для ПОРА контрактов не выписываем
        ' The client is loaded only after the cheaper order and contract checks have passed.
        Dim cc As New Client(ord.Client, Nothing)
        If c_lockedclienttype.Contains(cc.Type) Then Return False  'нельзя для таких клиентов выписать СФ
        If c_lockedcontracttype.Contains(cont.Type) Then Return False  ' нельзя выписывать СФ для определенных контрактов
        Return True
    End Function

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 6
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Универсальный передаточный документ"
        End Get
    End Property

    Protected Overrides Function LoadReport(doc As OrderDocument) As soldaro.services.Reporting.frmReport
        Dim f As New soldaro.services.Reporting.frmReport
        Dim p As Collection = New Collection
        p.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("docid", doc.ID))
        Dim c As soldaro.shop.Contract = New soldaro.shop.Contract(doc.Contract, Nothing)
        f.Receivers.AddRange(c.GetContacts(Nothing))
        ' For these contract types the receiver list loaded from the contacts is fixed.
        If New Integer() {31, 200, 1, 400, 3, 4, 24}.Contains(c.Type) Then
            f.ReceiversFixed = True
        End If
        c = Nothing
        Dim tReport As String
        ' The template follows the document date against two cutoffs: a date before the first uses
        ' the base template, one between them uses the middle template, and any later date uses
        ' the newest.
        If doc.Date < #7/1/2021# Then
            tReport = ".\reports\repDocumentUPD.rpt"
        ElseIf doc.Date < #1/1/2022# Then
            tReport = ".\reports\repDocumentUPD20210701.rpt"
        Else
            tReport = ".\reports\repDocumentUPD20220101.rpt"
        End If
        f.LoadReport(tReport, Program.Session, p)
        f.Text = String.Format("УПД №{0}", doc.Number)
        Return f
    End Function

    Public Overrides Sub AddCommands()

    End Sub

    Public Overrides ReadOnly Property HaveWizard() As Boolean
        Get
            Return False
        End Get
    End Property

    Protected Overrides Function PrePrint(doc As OrderDocument) As Boolean
        'проверяем на заполнение всех необходимых полей
        Dim c As Contract = New Contract(doc.Contract, Nothing)
        Dim r As Client = New Client(c.Client, Nothing)
        Dim g As Client = New Client(c.Getter, Nothing)
        ' Only type 2 parties are checked, in order: client bank account, client address, then
        ' consignee address; the first gap warns and stops printing.
        If r.Type = 2 And r.GetEx("account", "") = "" Then
            lordetra.ui.UI.Warning("Не заполнены банковские реквизиты контрагента.", Nothing)
            Return False
        ElseIf r.Type = 2 And r.Address = "" Then
            lordetra.ui.UI.Warning("Не заполнен адрес клиента.", Nothing)
            Return False
        ElseIf g.Type = 2 And g.Address = "" Then
            lordetra.ui.UI.Warning("Не заполнен адрес грузополучателя.", Nothing)
            Return False
        End If
        ' The output mark is set only when it is still unset, and failing to set it cancels
        ' printing.
        If doc.Outputed = Nothing Then
            If Not doc.MakeOutput Then
                UI.Error("Не удалось установить пометку о выдаче", Nothing)
                Return False
            End If
        End If
        Dim f As New soldaro.shop.frmDocumentTypeUPD
        Return f.PrePrint(doc)
    End Function

End Class
