''' <summary>
''' Two external document types are defined here. ExternalDocumentSDWorks reuses
''' ExternalDocumentSFfree and changes only its ID, name, icon and hint. ExternalDocumentInvoice,
''' type 8, edits through frmExternalSchet. Its constructor subscribes it to shared GlobalEvents: it
''' checks a document before completion, and when completion or uncompletion is accepted it appends
''' SQL to e.sqls. That SQL writes or removes money rows linked to the document's GUID. Every
''' handler ignores documents whose Type differs from this ID.
''' </summary>
Public Class ExternalDocumentSDWorks
    Inherits ExternalDocumentSFfree
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 7
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Счет-фактура по услугам"
        End Get
    End Property
    Public Overrides ReadOnly Property Icon As Image
        Get
            Return My.Resources.page_sf_works
        End Get
    End Property
    Public Overrides ReadOnly Property Hint As String
        Get
            Return "Счет-фактура по оказанным услугам"
        End Get
    End Property
End Class
Public Class ExternalDocumentInvoice
    Inherits ExternalDocumentType
    ''' <summary>
    ''' Opens a new frmExternalSchet and returns whatever its Edit reports for the given documents.
    ''' </summary>
    Public Overrides Function EditInternal(ed As ExternalDocuments) As Boolean
        Return New frmExternalSchet().Edit(ed)
    End Function
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 8
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Счет"
        End Get
    End Property
    ''' <summary>
    ''' Each instance adds its handlers to the global events, so the checks and SQL below run for
    ''' any document raised through those events, filtered by type.
    ''' </summary>
    Public Sub New()
        AddHandler GlobalEvents.ExternalBeforeComplete, AddressOf ExternalBeforeComplete
        AddHandler GlobalEvents.ExternalCompleteAccept, AddressOf ExternalCompleteAccept
        AddHandler GlobalEvents.ExternalUnCompleteAccept, AddressOf ExternalUnCompleteAccept
    End Sub
    ''' <summary>
    ''' Both checks run independently, so a document with an empty number and a zero contract is
    ''' cancelled with two collected exceptions, not just the first.
    ''' </summary>
    Private Sub ExternalBeforeComplete(ByRef e As GlobalEvents.ExternalBeforeArgs)
        If e.doc.Type = ID Then
            If e.doc.Number = "" Then
                e.cancel = True
                e.exceptions.Add(New Exception("Не корректный номер документа"))
            End If
            If e.doc.Contract = 0 Then
                e.cancel = True
                e.exceptions.Add(New Exception("Не указан договор, по которому получен счет"))
            End If
        End If
    End Sub
    Private Sub ExternalCompleteAccept(ByRef e As GlobalEvents.ExternalAcceptArgs)
        If e.doc.Type = ID Then
            ' The right is stored as text and only the exact string "True" enables it. When it is
            ' on, triggers on both money tables are disabled before the statements and re-enabled
            ' after them, so the enable lines must stay last.
            Dim fin_lock As Boolean = soldaro.pos.Rights.GetRight("fin_lock") = "True"
            If fin_lock Then
                e.sqls.Add("alter table [dbo].[MoneyIO] disable trigger all")
                e.sqls.Add("alter table [dbo].[MoneyIOInternal] disable trigger all")
            End If
            ' Rows from an earlier completion of the same document are deleted first, so
            ' completing again replaces the rows instead of duplicating them.
            e.sqls.Add("delete from MoneyIO where pioLink = '" + e.doc.GUID.ToString() + "'")
            e.sqls.Add("delete from [dbo].[MoneyIOInternal] where [iioLink] = '" + e.doc.GUID.ToString + "'")
            Dim descr As String = "Счет на оплату (входящий) №" + e.doc.Number + " от " + e.doc.Date.ToShortDateString + " (рег. №" & e.doc.ID & ")"
            Dim contr As New soldaro.shop.Contract(e.doc.Contract, Nothing)
            Dim sqls As New soldaro.services.SQL.classSQLCollection
            With sqls
                .Add("pioLink", e.doc.GUID, False)
                ' The date literal is the default Date value, so an unset ApplyDate falls back to
                ' the document date. The pay date is that base date plus the contract's
                ' PayProsrochka days: a base of day 10 with PayProsrochka 5 gives day 15.
                If e.doc.ApplyDate <> #12:00:00 AM# Then
                    .Add("pioDate", e.doc.ApplyDate, False)
                    .Add("pioPayDate", DateAdd(DateInterval.Day, contr.PayProsrochka, e.doc.ApplyDate), False)
                Else
                    .Add("pioDate", e.doc.Date, False)
                    .Add("pioPayDate", DateAdd(DateInterval.Day, contr.PayProsrochka, e.doc.Date), False)
                End If
                .Add("pioContract", e.doc.Contract, False)
                .Add("pioSum", e.doc.Summ, False)
                .Add("pioDevision", soldaro.shop.DevisionServices.CurrentDevision.ID, False)
                .Add("pioType", 1, False)
                .Add("pioDescription", descr, False)
                .Add("pioIsInput", True, False)
                .Add("pioState", 1, False)
            End With
            ' The name/value pairs collected above become the rest of the insert statement through
            ' InsertData.
            e.sqls.Add("insert into MoneyIO" & sqls.InsertData)
            ' The internal balance row is added only when the contract's definition allows it. It
            ' always takes the document Date, even when ApplyDate was used for MoneyIO.
            If contr.GetDefinition.CanInternalBalance Then
                Dim ins As New soldaro.shop.MoneyIOInternal(0, Nothing)
                With ins
                    .Contract = e.doc.Contract
                    .Date = e.doc.Date
                    .Description = descr
                    .Devision = soldaro.shop.DevisionServices.CurrentDevision.ID
                    .Link = e.doc.GUID
                    .Manual = False
                    .Summ = e.doc.Summ
                    e.sqls.Add(.SaveSQL)
                End With
            End If
            If fin_lock Then
                e.sqls.Add("alter table [dbo].[MoneyIO] enable trigger all")
                e.sqls.Add("alter table [dbo].[MoneyIOInternal] enable trigger all")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Undoes completion by deleting both kinds of linked rows by GUID, with the same trigger
    ''' bracketing when fin_lock is set.
    ''' </summary>
    Private Sub ExternalUnCompleteAccept(ByRef e As GlobalEvents.ExternalAcceptArgs)
        If e.doc.Type = ID Then
            Dim fin_lock As Boolean = soldaro.pos.Rights.GetRight("fin_lock") = "True"
            If fin_lock Then
                e.sqls.Add("alter table [dbo].[MoneyIO] disable trigger all")
                e.sqls.Add("alter table [dbo].[MoneyIOInternal] disable trigger all")
            End If
            e.sqls.Add("delete from MoneyIO where pioLink = '" + e.doc.GUID.ToString() + "'")
            e.sqls.Add("delete from [dbo].[MoneyIOInternal] where [iioLink] = '" + e.doc.GUID.ToString + "'")
            If fin_lock Then
                e.sqls.Add("alter table [dbo].[MoneyIO] enable trigger all")
                e.sqls.Add("alter table [dbo].[MoneyIOInternal] enable trigger all")
            End If
        End If
    End Sub
End Class
