' Defines the trade-in car good type and ties it into the document and order lifecycle through
' global event handlers. Posting a trade-in ware document links the car record to that document's
' ID, and unposting unlinks it. An order that holds trade-in cars is blocked unless each car is
' posted, unsold and free of open work orders, and the order uses one of two trade-in contract
' types. Completing such an order queues SQL that records the sale and its final price, then
' notifies managers; uncompleting queues SQL that reverses both. The car is identified throughout
' by the "autoid" extra value on documents and order entries.
Imports soldaro
Imports soldaro.services
Imports soldaro.pos
Imports soldaro.shop

''' <summary>
''' Good with ID 31; order entries of this type are the ones every handler below filters on.
''' </summary>
Public Class GoodTradeIn
    Inherits Good

    ''' <summary>
    ''' Each call registers a fresh set of handlers on the shared GlobalEvents, so every constructed
    ''' instance adds its own handlers and each event then runs them once per instance.
    ''' </summary>
    Public Sub New()
        AddHandler GlobalEvents.WareDocumentCompleteAccept, Sub(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
                                                            If e.document.Type = Document.DocumentTypes.wdtTradeIn Then
                                                                ' The "tiaInvoice = 0" guard links the car only if
                                                                ' no other posting has already claimed it; a missing
                                                                ' autoid becomes 0 and targets tiaID 0. The
                                                                ' statement is appended to e.sql rather than
                                                                ' executed, so it runs or fails together with the
                                                                ' rest of the accept batch.
                                                                e.sql.Add($"update [dbo].[TradeinAutomobile] set [tiaInvoice] = {e.document.ID} where [tiaID] = {CInt(e.document.GetEx("autoid", "0"))} and [tiaInvoice] = 0")
                                                            End If
                                                        End Sub
        AddHandler GlobalEvents.WareDocumentCompleteUnAccept, Sub(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
                                                              If e.document.Type = Document.DocumentTypes.wdtTradeIn Then
                                                                  ' Clears the link only while it still points to this
                                                                  ' document, so unposting one document cannot detach
                                                                  ' a car claimed by another.
                                                                  e.sql.Add($"update [dbo].[TradeinAutomobile] set [tiaInvoice] = 0 where [tiaID] = {CInt(e.document.GetEx("autoid", "0"))} and tiaInvoice = {e.document.ID}")
                                                              End If
                                                          End Sub
        ' Validation before completion: setting e.cancel stops the order from completing, and the
        ' collected exceptions give the reasons.
        AddHandler GlobalEvents.OrderBeforeCompleted, Sub(ByRef e As GlobalEvents.OrderEventArgs)
                                                          Dim n As Boolean = False
                                                          Dim oe As OrderEntry
                                                          ' n records whether the order holds at least one
                                                          ' trade-in car, for the contract check after the
                                                          ' loop.
                                                          For Each oe In (From oei1 As OrderEntry In e.ord.Items Where oei1.GoodData.Type = 31)
                                                              Dim errors As List(Of Exception)
                                                              n = True
                                                              Dim tia As New TradeinAutomobile(CInt(oe.GetEx("autoid", "0")))
                                                              ' Invoice 0 means no trade-in document posting has
                                                              ' linked the car (see the accept handler above); a
                                                              ' positive Sale means an earlier order already sold
                                                              ' it.
                                                              If tia.Invoice = 0 Then
                                                                  e.cancel = True
                                                                  e.exceptions.Add(New Exception($"{oe.Name} не оприходован"))
                                                              End If
                                                              If tia.Sale > 0 Then
                                                                  e.cancel = True
                                                                  e.exceptions.Add(New Exception($"{oe.Name} уже продан в реализации №{tia.Sale}"))
                                                              End If
                                                              ' VB lambdas cannot use a ByRef parameter, so the
                                                              ' callback gets a local reference to the same
                                                              ' exception list; anything it adds lands in
                                                              ' e.exceptions.
                                                              errors = e.exceptions
                                                              ' The procedure yields one row per open work order
                                                              ' for the car's VIN; single quotes are doubled to
                                                              ' keep the SQL literal intact.
                                                              program.Session.ExecuteReader($"exec dbo.naryad_checkvin '{Replace(tia.VIN, "'", "''")}'",
                                                                                             Sub(e1 As Session.ReaderArgs)
                                                                                                 While e1.Read
                                                                                                     errors.Add(New Exception($"Имеется незакрытый наряд №{e1.Values("wknID")} (мастер {e1.Values("mngName")}) необходимо провести или аннулировать наряд перед проведением автомобиля"))
                                                                                                 End While
                                                                                             End Sub, 60)
                                                              ' The callback cannot set e.cancel, so cancellation
                                                              ' is decided afterwards from the list count; any
                                                              ' exception already in the list, including one added
                                                              ' by another handler, also cancels here.
                                                              If errors.Count > 0 Then e.cancel = True
                                                          Next
                                                          If n Then
                                                              ' Checked once, after the loop, and only when a
                                                              ' trade-in car is present; orders without one pass
                                                              ' with any contract type.
                                                              If {Contract.Types.SaleCreditCarWithTradeIn, Contract.Types.SaleCarWithTradeIn}.Contains(e.contract.Type) = False Then
                                                                  e.cancel = True
                                                                  e.exceptions.Add(New Exception("Недопустимый вид договора. Б/у автомобили можно реализовывать только через договор с типом ""Реализация б/у автомобиля"""))
                                                              End If
                                                          End If
                                                      End Sub
        ' On completion, database writes are queued in e.sqls, while reads and manager
        ' notifications happen immediately inside the handler.
        AddHandler GlobalEvents.OrderCompleteAccept, Sub(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
                                                         ' For an order tied to a car, each trade-in car row
                                                         ' the procedure returns gets an expense record of
                                                         ' this order's total, linked by the order GUID so
                                                         ' the uncomplete handler can delete it.
                                                         If e.order.Car > 0 Then
                                                             ' Local copies of the order and statement list,
                                                             ' because the ByRef e cannot be captured by the
                                                             ' callback.
                                                             Dim ord As Order = e.order
                                                             Dim sqls As System.Collections.Specialized.StringCollection = e.sqls
                                                             program.Session.ExecuteReader($"exec dbo.tradein_GetLinkedCar {e.order.Car}",
                                                                                                            Sub(n As Session.ReaderArgs)
                                                                                                                If n.IsOk Then
                                                                                                                    While n.Reader.Read
                                                                                                                        Dim td As New TradeinDrops(0)
                                                                                                                        With td
                                                                                                                            .AutoID = n.Reader("tiaID")
                                                                                                                            .Description = $"Реализация №{ord.ID} от {ord.Date.ToShortDateString}"
                                                                                                                            .Sum = ord.GetSumm
                                                                                                                            .Link = ord.GUID
                                                                                                                            sqls.Add(.SaveSQL())
                                                                                                                        End With
                                                                                                                    End While
                                                                                                                Else
                                                                                                                    ' A failed read is surfaced from the callback by
                                                                                                                    ' rethrowing the session's last exception.
                                                                                                                    Throw program.Session.LastException
                                                                                                                End If
                                                                                                            End Sub, 60)

                                                         End If
                                                         Dim oe As OrderEntry
                                                         For Each oe In (From oei1 As OrderEntry In e.order.Items Where oei1.GoodData.Type = 31)
                                                             ' Sale price is the car's pay price plus the pay
                                                             ' prices of all type-32 entries with the same
                                                             ' autoid; e.g. 500000 with matching entries of 20000
                                                             ' and 5000 gives 525000, which is stored as
                                                             ' tiaPayPrice.
                                                             Dim price As Double = oe.PayPrice
                                                             Dim drops As Double = 0
                                                             For Each oeSrv In (From oei2 As OrderEntry In e.order.Items Where oei2.GoodData.Type = 32)
                                                                 If oeSrv.GetEx("autoid", "0") = oe.GetEx("autoid", "0") Then
                                                                     price += oeSrv.PayPrice
                                                                 End If
                                                             Next
                                                             Dim sql As New SQL.classSQLCollection
                                                             With sql
                                                                 .Add("[tiaSale]", e.order.ID, False)
                                                                 .Add("[tiaPayPrice]", price, False)
                                                             End With
                                                             ' This update is not guarded on tiaSale; an already
                                                             ' sold car is rejected only by the check in the
                                                             ' before-completed handler.
                                                             e.sqls.Add($"update [dbo].[TradeinAutomobile] {sql.UpdateData()} where [tiaID] = {CInt(oe.GetEx("autoid", "0"))}")

                                                             ' Expenses are read directly from the database
                                                             ' rather than queued; isnull makes the sum 0 for a
                                                             ' car with no expense rows.
                                                             drops = program.Session.ExecuteScalar($"select isnull(sum([tidSum]), 0) [res] from [dbo].[TradeinDrops] where [tidAutoID] = {CInt(oe.GetEx("autoid", "0"))}", False, Nothing)
                                                             ' Margin is price minus expenses minus the purchase
                                                             ' price oe.Price; e.g. 525000 - 30000 - 450000 =
                                                             ' 45000.
                                                             program.NotifyManagersAsync($"{ManagersService.CurrentManager.Name}: продан б/у автомобиль (рег. №{oe.GetEx("autoid", "0")}) {oe.Name}, закуп: {FormatNumber(oe.Price, 2)}, расходы: {FormatNumber(drops, 2)} розница: {FormatNumber(price, 2)}, маржа: {FormatNumber(price - drops - oe.Price)}, реализация №{e.order.ID}")
                                                         Next
                                                     End Sub
        ' Reverses completion: expense rows linked through the order GUID are deleted, and every
        ' trade-in car in the order has tiaSale and tiaPayPrice reset to 0.
        AddHandler GlobalEvents.OrderUnCompleteAccept, Sub(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
                                                           e.sqls.Add($"delete from [dbo].[TradeinDrops] where [tidLink] = '{e.order.GUID.ToString}'")
                                                           ' Items is enumerated untyped here, hence the
                                                           ' repeated casts to OrderEntry.
                                                           For Each oe In e.order.Items
                                                               If CType(oe, OrderEntry).GoodData.Type = 31 Then
                                                                   Dim sql As New SQL.classSQLCollection
                                                                   With sql
                                                                       .Add("[tiaSale]", 0, False)
                                                                       .Add("[tiaPayPrice]", 0, False)
                                                                   End With
                                                                   e.sqls.Add($"update [dbo].[TradeinAutomobile] {sql.UpdateData()} where [tiaID] = {CInt(CType(oe, OrderEntry).GetEx("autoid", "0"))}")
                                                                   program.NotifyManagersAsync($"{ManagersService.CurrentManager.Name}: отмена продажи б/у автомобиль {CType(oe, OrderEntry).Name}, реализация №{e.order.ID}")
                                                               End If
                                                           Next
                                                       End Sub
    End Sub
    ''' <summary>
    ''' Removes from the same parent every entry with code 500030 that shares this entry's autoid,
    ''' flagging each with "canremove" = "1" first. Matches are collected before removal so Items is
    ''' not modified while it is enumerated, and the removals sit between BeginBatch and EndBatch.
    ''' An entry without autoid matches code-500030 entries that also lack one. Always returns True.
    ''' </summary>
    Public Overrides Function RemoveOrderEntry(oe As OrderEntry) As Boolean
        Dim autoid As String = oe.GetEx("autoid", "")
        Dim oeToRemove As New List(Of OrderEntry)
        For Each oeToR As OrderEntry In oe.Parent.Items
            If oeToR.Code = 500030 And oeToR.GetEx("autoid", "") = autoid Then
                oeToR.SetEx("canremove", "1")
                oeToRemove.Add(oeToR)
            End If
        Next
        oe.Parent.BeginBatch()
        For Each oeToR In oeToRemove
            oe.Parent.RemoveItem(oeToR)
        Next
        oe.Parent.EndBatch()
        Return True
    End Function

    ''' <summary>
    ''' The good type value the event handlers above compare order entries against.
    ''' </summary>
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 31
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Автомобиль Trade-In"
        End Get
    End Property

    ''' <summary>
    ''' Name editing is disabled twice over: no edit mode here, and AllowEditName refuses it for
    ''' every entry.
    ''' </summary>
    Public Overrides ReadOnly Property NameEditMode As NameEditModes
        Get
            Return NameEditModes.nemNone
        End Get
    End Property

    Public Overrides Function AllowEditName(ore As OrderEntry) As Boolean
        Return False
    End Function

    Public Overrides ReadOnly Property CanBrowse As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property EntryType As EntryTypes
        Get
            Return EntryTypes.etAuto
        End Get
    End Property

    ''' <summary>
    ''' Article and code are not shown for these entries, and their count cannot be edited.
    ''' </summary>
    Public Overrides ReadOnly Property ShowArticul As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property ShowCode As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property CanEditCount As Boolean
        Get
            Return False
        End Get
    End Property

End Class
