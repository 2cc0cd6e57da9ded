''' <summary>
''' Handles incoming invoices for returns as an external document type, with QuickAccess off and
''' editing in frmExternalSFReturn. The constructor subscribes three global handlers, each acting
''' only on documents of this type. BeforeComplete validates the document, CompleteAccept queues SQL
''' that posts the invoice sum and writes off reclamation sale sums per division, and
''' UnCompleteAccept queues SQL reversing both. Every MoneyIO row shares pioLink with the document
''' GUID, so one delete undoes them all.
''' </summary>
Public Class ExternalDocumentSFByReturn
    Inherits ExternalDocumentType

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 9
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Счет-фактура по возврату"
        End Get
    End Property

    Public Overrides ReadOnly Property QuickAccess() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Function EditInternal(ByVal ed As [ExternalDocuments]) As Boolean
        Return New frmExternalSFReturn().Edit(ed)
    End Function

    Public Sub New()
        ' Each instance receives these events for all documents, so every handler first compares
        ' e.doc.Type with ID.
        AddHandler GlobalEvents.ExternalBeforeComplete, AddressOf BeforeComplete
        AddHandler GlobalEvents.ExternalCompleteAccept, AddressOf CompleteAccept
        AddHandler GlobalEvents.ExternalUnCompleteAccept, AddressOf UnCompleteAccept
    End Sub

    ''' <summary>
    ''' The checks run independently, so all failures are collected in e.exceptions together and any
    ''' one of them sets e.cancel.
    ''' </summary>
    Private Sub BeforeComplete(ByRef e As GlobalEvents.ExternalBeforeArgs)
        If (e.doc.Type = ID) Then
            If (e.doc.Number = "") Then
                e.cancel = True
                e.exceptions.Add(New Exception("Не корректный номер документа"))
            End If
            If (e.doc.Contract = 0) Then
                e.cancel = True
                e.exceptions.Add(New Exception("Не указан договор, по которому получена с/ф"))
            End If
            Dim l As New frmExternalSFReturn.Links(e.doc)
            If l.Items.Count = 0 Then
                e.cancel = True
                e.exceptions.Add(New Exception("Список связанных с документом рекламаций пуст"))
            Else
                ' Only a document sum above the linked total is rejected: Summ 100 with links of
                ' 99.85 gives 0.15 and cancels, while links of 100.05 give -0.05 and pass.
                If e.doc.Summ - l.LinksSumm > 0.1 Then
                    e.cancel = True
                    e.exceptions.Add(New Exception("Сумма документа не соответствует сумме прикрепленных рекламаций"))
                Else

                End If
            End If
        Else

        End If
    End Sub

    Private Sub CompleteAccept(ByRef e As GlobalEvents.ExternalAcceptArgs)
        ' Earlier rows for this GUID are deleted first, so completing again replaces the postings
        ' instead of duplicating them.
        If (e.doc.Type = ID) Then
            'удаляем старые списания
            e.sqls.Add("delete from MoneyIO where pioLink = '" & e.doc.GUID.ToString() & "'")

            ' платеж на должника
            Dim sql As New soldaro.services.SQL.classSQLCollection()
            With sql
                .Add("pioLink", e.doc.GUID, False)
                ' An unset ApplyDate (Date.MinValue) falls back to the document date; the
                ' write-offs below always use the document date.
                If e.doc.ApplyDate <> Date.MinValue Then
                    .Add("pioDate", e.doc.ApplyDate, False)
                    .Add("pioPayDate", e.doc.ApplyDate, False)
                Else
                    .Add("pioDate", e.doc.Date, False)
                    .Add("pioPayDate", e.doc.Date, False)
                End If
                .Add("pioContract", e.doc.Contract, False)
                .Add("pioSum", e.doc.Summ, False)
                ' The debtor payment is booked to the current division, while each write-off uses
                ' the division of its reclamations.
                .Add("pioDevision", soldaro.shop.DevisionServices.CurrentDevision.ID, False)
                .Add("pioType", 1, False)
                .Add("pioDescription", "Входящий счет-фактура №" & e.doc.Number & " от " & e.doc.Date.ToShortDateString & " (рег. №" & e.doc.ID & ", по возврату)", False)
                .Add("pioIsInput", True, False)
                .Add("pioState", 1, False)
            End With
            e.sqls.Add("insert into MoneyIO" & sql.InsertData)

            '"списываем" сумму с ревизии
            Dim l As New frmExternalSFReturn.Links(e.doc)
            ' divl collects distinct division IDs, using each ID as its own key so Contains skips
            ' repeats.
            Dim divl As New Collection, divi As Integer
            For Each i As frmExternalSFReturn.Links.Link In l.Items
                If Not divl.Contains(i.DevisionID) Then divl.Add(i.DevisionID, i.DevisionID)
            Next

            'проводим для каждого отдела
            For Each divi In divl
                Dim rclIDs As String = ""
                Dim summ As Double = 0
                For Each i As frmExternalSFReturn.Links.Link In l.Items
                    If i.DevisionID = divi Then
                        rclIDs &= If(rclIDs = "", "", ", ") & i.ID
                        summ += i.SaleSumm
                        ' The discard update is queued for each reclamation before its division's
                        ' sum is checked; Comment and Author have apostrophes doubled for the SQL
                        ' literal.
                        e.sqls.Add("update [dbo].[Reclamations] set recDiscard = getdate(), recDiscardReason = '" & Replace(i.Comment, "'", "''") & "', recDiscarder = '" & Replace(e.doc.Author, "'", "''") & "' where recID = " & i.ID)
                    End If
                Next

                If (summ > 0) Then
                    ' инициализация
                    Dim revision As Integer = Database.Session.ExecuteScalar("select isnull(contID, 0) from [dbo].[Contract] where contType = 501 and contAssign = " & divi, False, Nothing)
                    ' A zero result stops the posting with an exception, leaving the statements
                    ' already in e.sqls queued.
                    If revision = 0 Then
                        Throw New Exception("Для отдела " & divi & " не определен ревизионный договор. Обратитесь к администратору.")
                    End If

                    'проведение
                    sql = New soldaro.services.SQL.classSQLCollection()
                    With sql
                        .Add("pioLink", e.doc.GUID, False)
                        .Add("pioDate", e.doc.Date, False)
                        .Add("pioPayDate", e.doc.Date, False)
                        .Add("pioContract", revision, False)
                        ' The negated sale sum reduces the division's revision contract by what
                        ' its reclamations sold for.
                        .Add("pioSum", -summ, False)
                        .Add("pioDevision", divi, False)
                        .Add("pioType", 1, False)
                        .Add("pioDescription", "Отказ в возврате по рекламации(ям) №" & rclIDs & ", входящий документ №" & e.doc.Number & " от " & e.doc.Date.ToShortDateString & " (рег. №" & e.doc.ID & ", по возврату)", False)
                        .Add("pioIsInput", True, False)
                        .Add("pioState", 1, False)
                    End With
                    e.sqls.Add("insert into MoneyIO" & sql.InsertData)
                Else
                    ' A division whose sale sums total zero or less aborts the whole posting.
                    Throw New Exception("Нулевые списания не допустимы")
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Reverses CompleteAccept: a single delete by pioLink removes the payment and every write-off,
    ''' and the linked reclamations get their discard fields cleared.
    ''' </summary>
    Private Sub UnCompleteAccept(ByRef e As GlobalEvents.ExternalAcceptArgs)
        If (e.doc.Type = ID) Then
            'удаляем старые списания
            e.sqls.Add("delete from MoneyIO where pioLink = '" & e.doc.GUID.ToString & "'")

            'сбрасываем рекламации
            Dim l As New frmExternalSFReturn.Links(e.doc)
            ' Skipped with no links, since an empty list would produce "in ()".
            If l.Items.Count > 0 Then
                Dim rclIDs As String = ""
                For Each i As frmExternalSFReturn.Links.Link In l.Items
                    rclIDs &= If(rclIDs = "", "", ",") & i.ID
                Next
                e.sqls.Add("update [dbo].[Reclamations] set recDiscard = null, recDiscardReason = null, recDiscarder = null where recID in (" & rclIDs & ")")
            End If
        End If
    End Sub

End Class
