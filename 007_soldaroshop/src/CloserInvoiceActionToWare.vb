''' <summary>
''' Posts surpluses through one type-12 document per packet. The document is found again by the action's
''' ID as actionid and by sourcecheck in its extra data, so closing again reuses it.
''' </summary>
Public Class CloserInvoiceActionToWare
    Inherits CloserInvoiceAction

    Private c_allowtoaccept() As Integer = {}

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "toware"
        End Get
    End Property

    ''' <summary>
    ''' Shares the 90 rate with the notify option, but the two conditions exclude each other: this
    ''' one needs MaterialReturn to be zero and the other needs it to be positive.
    ''' </summary>
    Public Overrides Function IsMustBeMe(ByVal source As WareDocument, ByVal cont As Contract, ByVal we As WareCheckCloser.ApplyData) As Integer
        If we.CheckCount > we.Count And we.MaterialReturn = 0 Then
            Return 90
        Else
            Return 0
        End If
    End Function

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Оприходовать, с корректировочным счетом-фактурой"
        End Get
    End Property

    Public Overrides Function DoAction(ByVal source As WareDocument, ByVal cont As Contract, ByVal check As WareCheck, ByVal items As System.Collections.Generic.List(Of WareCheckCloser.ApplyData)) As Boolean
        ' The lookup matches on the ID property, so a subclass with its own ID, such as
        ' towaremoney, keeps a separate document for the same packet.
        Dim invid As Integer = DatabaseServices.IsNull(Program.Session.ExecuteScalar("select wdcID from [dbo].[WareDocuments] where [wdcType] = 12 and wdEx.value('(data/actionid)[1]','varchar(20)') = '" & ID & "' and isnull(wdEx.value('(data/sourcecheck)[1]','int'),0) = " & check.ID), 0)
        Dim wi As New WareDocument(invid)
        If wi.IsNew Then
            With wi
                .Type = 12
                .Contract = source.Contract
                .Warehouse = source.Warehouse
                .Devision = source.Devision
                .Comment = "Результаты по пакету проверки №" & check.ID & ", " & source.GetDefinition.Name & " №" & source.ID & " (" & source.ExternalNumber & ")"
                .SetEx("actionid", ID)
                .SetEx("sourcecheck", check.ID)
                .SetEx("sourcedocument", source.ID)
            End With
        Else
            ' An earlier completed document is uncompleted up to twice, with a reload after each
            ' attempt, before giving up with an exception. It must be open before it can be
            ' cleared and refilled.
            If wi.IsCompleted Then
                wi.UnCompleteDocument()
                wi.Reload()
                If wi.IsCompleted Then
                    wi.UnCompleteDocument()
                    wi.Reload()
                    If wi.IsCompleted Then Throw New Exception("Созданный ранее документ снабжения для данного пакета проверки с №" & invid & " уже проведен. Снимите его с проведения и повторите попытку.")
                End If
            End If
            ' Clear drops the old lines, so the loop below replaces them rather than adding to
            ' them.
            wi.Clear()
        End If

        For Each ad As WareCheckCloser.ApplyData In items
            Dim npi As WareDocumentsEntry = wi.CreateItem(ad.Code)
            If wi.CanAdd(npi) Then
                npi.ExSet("checkid", check.ID)
                npi.ExSet("link", ad.Link)
                npi.ExSet("originalname", ad.OriginalName)
                npi.Devision = ad.Devision
                ' Posts the surplus: CheckCount 12 against Count 10 gives 2. Every passed item is
                ' added without checking its rating, so the caller decides which lines arrive
                ' here.
                npi.Count = ad.CheckCount - ad.Count
                wi.AddItem(npi)
            Else
                Throw New Exception("Невозможно добавить позицию [" & ad.Code & "] в документ снабжения №" & wi.ID)
            End If
        Next

        ' Success is judged by re-reading the completion state after completing.
        wi.CompleteDocument()
        wi.Reload()
        Return wi.IsCompleted
    End Function

    Public Overrides Function UnAction(check As WareCheck) As Boolean
        Dim invid As Integer = DatabaseServices.IsNull(Program.Session.ExecuteScalar("select wdcID from [dbo].[WareDocuments] where [wdcType] = 12 and wdEx.value('(data/actionid)[1]','varchar(20)') = '" & ID & "' and isnull(wdEx.value('(data/sourcecheck)[1]','int'),0) = " & check.ID), 0)
        ' With no earlier document there is nothing to reverse, so success is reported. Otherwise
        ' success means the document is no longer completed.
        If invid > 0 Then
            Dim wi As New WareDocument(invid)
            wi.UnCompleteDocument()
            wi.Reload()
            Return Not wi.IsCompleted
        End If
        Return True
    End Function

    Public Overrides ReadOnly Property Scope() As String
        Get
            Return "Излишки"
        End Get
    End Property
End Class
