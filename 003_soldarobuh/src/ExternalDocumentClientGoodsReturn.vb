' Defines the client goods-return external document type (type 4) and hooks it into the global
' external-document events. The constructor subscribes three handlers, and each ignores documents
' of other types. BeforeComplete blocks completion when the number, contract or linked return
' waybill is missing. CompleteAccept queues SQL that replaces this document's MoneyIO row, keyed
' by the document GUID, and UnCompleteAccept queues only the matching delete.
Imports System.Data.SqlClient

Imports soldaro.shop
Imports soldaro.services
Imports soldaro.services.SQL
Imports taa.ui.FormsEx

Public Class ExternalDocumentClientGoodsReturn
    Inherits ExternalDocumentType

    Public Sub New()
        MyBase.New()

        ' These events are raised for every external document, which is why each handler first
        ' compares the document type with ID.
        AddHandler GlobalEvents.ExternalBeforeComplete, AddressOf BeforeComplete
        AddHandler GlobalEvents.ExternalCompleteAccept, AddressOf CompleteAccept
        AddHandler GlobalEvents.ExternalUnCompleteAccept, AddressOf UnCompleteAccept
    End Sub

    Public Overrides Function EditInternal(ByVal ed As ExternalDocuments) As Boolean
        Return New frmExternalClientReturn().Edit(ed)
    End Function

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 4
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Возврат покупателя (обратная реализация)"
        End Get
    End Property

    Public Overrides ReadOnly Property CheckNumberDublicates As ExternalDocumentType.CheckDublicatesMode
        Get
            Return CheckDublicatesMode.cdPerYear
        End Get
    End Property

    Private Sub BeforeComplete(ByRef e As GlobalEvents.ExternalBeforeArgs)
        If Not (e.doc.Type = ID) Then Return
        ' None of the checks returns early, so every failure is added to e.exceptions in a single
        ' pass.
        If e.doc.Number = "" Then
            e.cancel = True
            e.exceptions.Add(New Exception("Не корректный номер документа"))
        End If

        If e.doc.Contract = 0 Then
            e.cancel = True
            e.exceptions.Add(New Exception("Не указан договор, по которому получена с/ф"))
        End If

        If e.doc.Link = Nothing Then
            e.cancel = True
            e.exceptions.Add(New Exception("Не указана возвратная накладная, по которой выдана с/ф"))
        End If
    End Sub

    Private Sub CompleteAccept(ByRef e As GlobalEvents.ExternalAcceptArgs)
        If Not (e.doc.Type = ID) Then Return

        Dim invoice As New WareDocument(e.doc.Link, Nothing)
        Dim contract As New Contract(e.doc.Contract, Nothing)
        ' Deleting rows linked to this GUID ahead of the insert keeps a repeated completion from
        ' leaving a second MoneyIO row.
        e.sqls.Add("delete from MoneyIO where pioLink = '" & e.doc.GUID.ToString & "'")
        Dim comment As String = "Счет-фактура (обратная реализация, возврат) №" & e.doc.Number & " от " & e.doc.Date.ToShortDateString & " (рег. №" & CStr(e.doc.ID) & ")"
        ' The waybill part of the description is added only when the linked document has an
        ' external number.
        If Not invoice.ExternalNumber = "" Then
            comment &= ", накладная " & invoice.ExternalNumber & " от " & invoice.Date.ToShortDateString()
        End If

        Dim sql As New classSQLCollection
        With sql
            .Add("pioLink", e.doc.GUID, False)
            ' A Date equals Nothing when it holds the default value, so the document date is used
            ' when there is no apply date. The pay date adds the contract's PayProsrochka days to
            ' the chosen date, so a value of 30 puts it 30 days later.
            If e.doc.ApplyDate <> Nothing Then
                .Add("pioDate", e.doc.ApplyDate, False)
                .Add("pioPayDate", DateAdd(DateInterval.Day, contract.PayProsrochka, e.doc.ApplyDate), False)
            Else
                .Add("pioDate", e.doc.Date, False)
                .Add("pioPayDate", DateAdd(DateInterval.Day, contract.PayProsrochka, e.doc.Date), False)
            End If
            .Add("pioContract", e.doc.Contract, False)
            .Add("pioSum", e.doc.Summ, False)
            .Add("pioDevision", DevisionServices.CurrentDevision.ID, False)
            .Add("pioType", 1, False)
            .Add("pioDescription", comment, False)
            .Add("pioIsInput", True, False)
            .Add("pioState", 1, False)
        End With

        ' The statements are only added to e.sqls and are not run here.
        e.sqls.Add("insert into MoneyIO " & sql.InsertData())
    End Sub

    Private Sub UnCompleteAccept(ByRef e As GlobalEvents.ExternalAcceptArgs)
        If Not (e.doc.Type = ID) Then Return

        ' Removes the same GUID-linked rows that CompleteAccept inserts.
        e.sqls.Add("delete from MoneyIO where pioLink = '" & e.doc.GUID.ToString & "'")
    End Sub

End Class
