' Defines document type 12, a corrective invoice for returns to suppliers, and hooks three global
' events in its constructor. Each handler acts only when e.doc.Type equals ID. Before completion
' it checks the number, contract, linked return, source invoice and date order, setting e.cancel
' and adding an exception for every failed check. On accept it queues SQL in e.sqls that clears
' money rows linked by the document GUID, writes two new ones and recomputes the linked return's
' status. Undo deletes the MoneyIO rows and repeats the same status recompute.
Imports soldaro.shop
Imports soldaro.services.SQL

Public Class ExternalDocumentKFSReturn
    Inherits ExternalDocumentType
    Public Sub New()
        AddHandler GlobalEvents.ExternalBeforeComplete, AddressOf BeforeComplete
        AddHandler GlobalEvents.ExternalCompleteAccept, AddressOf CompleteAccept
        AddHandler GlobalEvents.ExternalUnCompleteAccept, AddressOf UnCompleteAccept
    End Sub
    Public Overrides ReadOnly Property ID() As Integer
        Get
            ' This value is compared with e.doc.Type in every handler below to pick out documents
            ' of this type.
            Return 12
        End Get
    End Property
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Корректировочный счет-фактура по возвратам"
        End Get
    End Property
    Public Overrides ReadOnly Property CheckNumberDublicates() As CheckDublicatesMode
        Get
            Return CheckDublicatesMode.cdPerYear
        End Get
    End Property
    Public Overrides ReadOnly Property Hint() As String
        Get
            Return "Корректировочный счет-фактура по возвратам поставщикам"
        End Get
    End Property
    Public Overrides ReadOnly Property QuickAccess() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides Function EditInternal(ByVal ed As ExternalDocuments) As Boolean
        Return New frmExternalKSFReturn().Edit(ed)
    End Function
    ''' <summary>
    ''' Checks do not stop at the first failure, so the user sees every problem at once.
    ''' </summary>
    Private Sub BeforeComplete(ByRef e As GlobalEvents.ExternalBeforeArgs)
        If e.doc.Type = Me.ID Then
            If e.doc.Number = "" Then
                e.cancel = True
                e.exceptions.Add(New Exception("Не корректный номер документа"))
            End If
            If e.doc.Contract = 0 Then
                e.cancel = True
                e.exceptions.Add(New Exception("Не указан договор, по которому получен корректировочный с/ф"))
            End If
            ' The return is missing if either its ID extension is 0 or LinkEx is empty; both cases
            ' give the same message.
            Dim WithoutReturn As Boolean = CInt(e.doc.GetEx("return", 0)) = 0
            Dim WithoutReturnComfirm As Boolean = e.doc.LinkEx = Guid.Empty
            If WithoutReturn Or WithoutReturnComfirm Then
                e.cancel = True
                e.exceptions.Add(New Exception("Не указан связанный возврат поставщику по которому подтвержден возврат"))
            End If
            If CInt(e.doc.GetEx("sourceid", 0)) = 0 Then
                e.cancel = True
                e.exceptions.Add(New Exception("Не указан исходный счет-фактура, который подлежит корректировке"))
            Else
                Dim sourceCorrectionDocument As New ExternalDocuments(e.doc.GetEx("sourceid", 0), Nothing)
                ' If the source invoice is dated the 10th and this document the 5th, completion is
                ' cancelled.
                If sourceCorrectionDocument.Date > e.doc.Date Then
                    e.cancel = True
                    e.exceptions.Add(New Exception("Дата корректировочного счета-фактуры не может быть старше корректируемого."))
                End If

                ' When Link differs from the stored source GUID, Link points to another
                ' correction. That correction blocks completion only if it is already saved and
                ' dated later than this one, which keeps corrections in date order.
                If e.doc.GetEx("sourceguid", "") <> e.doc.Link.ToString Then
                    Dim afterCorrectionDocument As New ExternalDocuments(e.doc.Link, Nothing)
                    If afterCorrectionDocument.Date > e.doc.Date And afterCorrectionDocument.IsNew = False Then
                        e.cancel = True
                        e.exceptions.Add(New Exception(String.Format("Имеется более новая корректировка №{1} (рег. №{0}) от {2:d}. КСФ необходимо проводить строго в хронологическом порядке.", afterCorrectionDocument.ID, afterCorrectionDocument.Number, afterCorrectionDocument.Date)))
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub CompleteAccept(ByRef e As GlobalEvents.ExternalAcceptArgs)
        If e.doc.Type = Me.ID Then
            ' Deleting rows linked by this GUID first means accepting the same document again does
            ' not duplicate money records.
            e.sqls.Add("delete from MoneyIO where pioLink = '" & e.doc.GUID.ToString & "'")
            e.sqls.Add("delete from [dbo].[MoneyIOInternal] where [iioLink] = '" & e.doc.GUID.ToString & "'")
            Dim m As New MoneyIO(0, Nothing)
            ' The return's sourcecheck leads to a check, and the check's Source gives the original
            ' waybill; all three are used only in the description text.
            Dim wdoc As New WareDocument(e.doc.GetEx("return", 0), Nothing)
            Dim check As New WareCheck(wdoc.GetEx("sourcecheck", 0), Nothing)
            Dim doc As New WareDocument(check.Source, Nothing)

            With m
                .Contract = e.doc.Contract
                ' ApplyDate is used for both dates when it is set; otherwise the document date is
                ' used.
                If e.doc.ApplyDate <> Nothing Then
                    .PayDate = e.doc.ApplyDate
                    .Date = e.doc.ApplyDate
                Else
                    .PayDate = e.doc.Date
                    .Date = e.doc.Date
                End If
                .Description = "Корректировка долга (КСФ №" & e.doc.Number & _
                       " (рег. №" & e.doc.id & ") от " & e.doc.Date.ToShortDateString & _
                       ") по возврату №В" & wdoc.ID & " от " & wdoc.Date.ToShortDateString & " по накладной №" & doc.ExternalNumber & " от " & doc.Date.ToShortDateString & " (рег. №" & doc.ID & ")"
                .Devision = DevisionServices.CurrentDevision.ID
                .IsInput = True
                .IsManual = False
                .State = MoneyIO.States.Executed
                ' The sign is flipped, so Summ 1500 gives a row of -1500 here and a row of +1500
                ' from the insert below, both linked by the GUID.
                .Sum = -e.doc.Summ
                .Type = MoneyIO.Types.Payment
                .Link = e.doc.GUID
                e.sqls.Add(.SaveSQL)
            End With

            Dim desc As String = ("Корректировочный счет-фактура №" & e.doc.Number & " от " & e.doc.Date.ToShortDateString & " (рег. №" & e.doc.id & ") для счет-фактуры №" & e.doc.GetEx("sourcenumber", "") & " от " & e.doc.GetEx("sourcedate", "") & " по возврату №В" & wdoc.ID & " от " & wdoc.Date.ToShortDateString)
            Dim sql As New classSQLCollection
            With sql
                .Add("pioLink", e.doc.GUID, False)
                If e.doc.ApplyDate <> Nothing Then
                    .Add("pioDate", e.doc.ApplyDate, False)
                    .Add("pioPayDate", e.doc.ApplyDate, False)
                Else
                    .Add("pioDate", e.doc.Date, False)
                    .Add("pioPayDate", e.doc.Date, False)
                End If
                .Add("pioContract", e.doc.Contract, False)
                .Add("pioSum", e.doc.Summ, False)
                .Add("pioDevision", DevisionServices.CurrentDevision.ID, False)
                .Add("pioType", 1, False)
                .Add("pioDescription", desc, False)
                .Add("pioIsInput", True, False)
                .Add("pioState", 1, False)
            End With
            e.sqls.Add("insert into MoneyIO" & sql.InsertData)
            ' Status becomes 1 when the journal's indSum minus Summ equals wdcSum, for example
            ' 5000 - 1500 = 3500. The second statement sets status 0 otherwise, so exactly one of
            ' the pair changes the return.
            Dim SQLLikeValue As String = classSQLCollection.GetSQLLikeValue(-e.doc.Summ)
            Dim ComeDocId As String = CInt(e.doc.GetEx("return", 0)).ToString
            e.sqls.Add("update [dbo].[WareDocuments] set [wdcStatus] = 1 where wdcID = " & ComeDocId & " and exists (select 1 from WareIOJournal_VendorReturnsKFS where wdcID = " & ComeDocId & " and indSum + " & SQLLikeValue & " = wdcSum)")
            e.sqls.Add("update [dbo].[WareDocuments] set [wdcStatus] = 0 where wdcID = " & ComeDocId & " and not exists (select 1 from WareIOJournal_VendorReturnsKFS where wdcID = " & ComeDocId & " and indSum + " & SQLLikeValue & " = wdcSum)")
        End If
    End Sub
    Private Sub UnCompleteAccept(ByRef e As GlobalEvents.ExternalAcceptArgs)
        If e.doc.Type = Me.ID Then
            e.sqls.Add("delete from MoneyIO where pioLink = '" & e.doc.GUID.ToString & "'")

            Dim ComeDocNumber As Integer
            ' A non-numeric value leaves ComeDocNumber at 0, and both updates then target wdcID 0.
            Integer.TryParse(e.doc.GetEx("return", 0), ComeDocNumber)
            Dim ComeDocId As String = ComeDocNumber.ToString
            Dim SQLLikeValue As String = classSQLCollection.GetSQLLikeValue(-e.doc.Summ)
            e.sqls.Add("update [dbo].[WareDocuments] set [wdcStatus] = 1 where wdcID = " & ComeDocId & " and exists (select 1 from WareIOJournal_VendorReturnsKFS where wdcID = " & ComeDocId & " and indSum + " & SQLLikeValue & " = wdcSum)")
            e.sqls.Add("update [dbo].[WareDocuments] set [wdcStatus] = 0 where wdcID = " & ComeDocId & " and not exists (select 1 from WareIOJournal_VendorReturnsKFS where wdcID = " & ComeDocId & " and indSum + " & SQLLikeValue & " = wdcSum)")
        End If
    End Sub
End Class
