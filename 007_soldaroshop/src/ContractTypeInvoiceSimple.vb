' Hooks a supply-invoice contract type into global document and order events and turns completions
' into outgoing payment records in MoneyIO, locking or unlocking the related orders. Handlers
' never run SQL themselves; they append statements to the event argument's sqls list, and document
' output can veto by setting cancel and adding exceptions. The contract's "completemode" setting
' picks the path: "document" uses the output and return handlers, while "order" uses the order
' complete and uncomplete handlers. A missing setting counts as "order", because only the order
' handlers default to it.
Imports soldaro.pos
Imports lordetra.ui

Public Class ContractTypeInvoiceSimple
    Inherits ContractType

    Public Sub New()
        ' Every instance subscribes, so each handler filters on contract.Type = ID to ignore other
        ' contract types.
        AddHandler GlobalEvents.DocumentReturn, AddressOf OnDocumentReturn
        AddHandler GlobalEvents.DocumentOutput, AddressOf OnDocumentOutput
        AddHandler GlobalEvents.OrderCompleteAccept, AddressOf OnOrderCompleteAccept
        AddHandler GlobalEvents.OrderUnCompleteAccept, AddressOf OnOrderUnCompleteAccept
    End Sub

    Public Overrides ReadOnly Property CanCompareAct As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function Config(ord As Order, cont As Contract) As Boolean
        ' The right key is built from ID, so this checks "contract_33" and accepts only the exact
        ' value "Create".
        If (Rights.GetRight("contract_" & ID) <> "Create") Then
            ui.Warning("Нет доступа", Nothing)
            Return False
        End If
        ' New contracts get Outputed set to the current time and Assign cleared before the form
        ' opens.
        If (cont.IsNew) Then
            cont.Outputed = Now
            cont.Assign = 0
        End If
        Dim frm As New frmContractTypeInvoiceSimple
        If (frm.Edit(cont)) Then
            ' After a confirmed edit, an unsigned contract returns the result of SetSigned(False);
            ' a signed one returns True.
            Return If(cont.IsSigned = False, cont.SetSigned(False), True)
        Else
            Return False
        End If
    End Function
    Public Overrides ReadOnly Property CanInternalBalance As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides ReadOnly Property ContractApplication As ContractApplications
        Get
            Return ContractApplications.caInvoices
        End Get
    End Property
    Public Overrides ReadOnly Property ID As Integer
        Get
            ' Used in the rights key and in every event handler's type filter.
            Return 33
        End Get
    End Property
    Public Overrides ReadOnly Property Group As String
        Get
            Return "Поставка"
        End Get
    End Property
    Public Overrides Function LoadReport(ByVal doc As Contract) As services.reporting.frmReport
        Return Nothing
    End Function
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Поставка оборудования и материалов"
        End Get
    End Property
    Public Overrides Function PrePrint(doc As Contract) As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Undoes OnDocumentOutput: removes the MoneyIO row tied to the document GUID and resets lock
    ''' level to 0 on linked orders and on orders included in them.
    ''' </summary>
    Private Sub OnDocumentReturn(ByRef e As GlobalEvents.DocumentEventArgs)
        If (e.cancel) Then
            Return
        End If
        If (e.contract.GetEx("completemode", "") = "document") Then
            ' The one-element array holds the configured completing document type (default 0), so
            ' Contains tests the document type for equality with it.
            If ({CInt(e.contract.GetEx("completedocument", "0"))}.Contains(e.document.Type) And e.contract.Type = ID) Then
                e.sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & e.document.GUID.ToString & "'")
                e.sqls.Add("update [Orders] set ordLockLevel = 0, [ordSaveVersion] = [ordSaveVersion] + 1  where ordID in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")
                e.sqls.Add("update [Orders] set ordLockLevel = 0, [ordSaveVersion] = [ordSaveVersion] + 1  where ordIncluded in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")
            End If
        End If
    End Sub
    Private Sub OnDocumentOutput(ByRef e As GlobalEvents.DocumentEventArgs)
        If (e.contract.GetEx("completemode", "") = "document") Then
            If ({CInt(e.contract.GetEx("completedocument", "0"))}.Contains(e.document.Type) And e.contract.Type = ID) Then
                ' Cancellation is checked only after the mode and type filters match.
                If (e.cancel) Then
                    Return
                End If
                ' Locks the linked orders and orders included in them, bumping ordSaveVersion for
                ' each.
                e.sqls.Add("update [Orders] set ordLockLevel = 1, [ordSaveVersion] = [ordSaveVersion] + 1  where ordID in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")
                e.sqls.Add("update [Orders] set ordLockLevel = 1, [ordSaveVersion] = [ordSaveVersion] + 1  where [ordIncluded] in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")

                ' Links must be rebuilt before the loop below reads them; on failure output is
                ' vetoed.
                If (e.document.ReFillLinks() = False) Then
                    e.cancel = True
                    e.exeptions.Add(New Exception("Не удалось сформировать список связанных документов реализации."))
                    Return
                End If

                Dim sum As Double = 0, infos As String = "", doccaption As String = ""
                For Each l As OrderDocumentLink In e.document.Links
                    Dim ord As New Order(l.Order, Nothing)
                    ' The caption comes from the first link only, e.g. order 42 gives
                    ' "<contract>/000042".
                    If (doccaption = "") Then
                        doccaption = ord.Contract & "/" & ord.ID.ToString.PadLeft(6, "0")
                    End If
                    ' With links to orders 5 and 7 this builds ", реализации: 5, 7"; a single link
                    ' uses the "я" ending.
                    infos &= If(infos = "", ", реализаци" & If(e.document.Links.Count > 1, "и", "я") & ": ", ", ") & ord.ID
                    ord.FillItems()
                    sum += ord.GetSumm()
                    ' Both sums are rounded to 2 places away from zero, so 100.005 becomes 100.01.
                    ' A mismatch cancels output, but the loop goes on, collecting one exception
                    ' per bad order.
                    If (CanReInclude) Then
                        Dim uplat As Double = Program.Session.ExecuteScalar("exec order_includedsum " & ord.ID, False, Nothing)
                        If Math.Round(uplat, 2, System.MidpointRounding.AwayFromZero) > Math.Round(ord.GetSumm(), 2, System.MidpointRounding.AwayFromZero) Then
                            e.cancel = True
                            e.exeptions.Add(New Exception("В реализации №" & ord.ID & " имеются вложения на сумму " & FormatNumber(uplat, 2) & ", а сама реализация на сумму " & FormatNumber(ord.GetSumm, 2)))
                        End If
                    End If
                Next
                ' The old MoneyIO row for this document is deleted first, so outputting again
                ' replaces it.
                e.sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & e.document.GUID.ToString & "'")

                ' Only document type 1 keeps the order-based caption; other types show their own
                ' number.
                If (e.document.Type <> 1) Then doccaption = e.document.Number


                ' Payment falls due PayProsrochka work days after the document date. The
                ' description is cut to 250 characters and the total is stored as a negative sum.
                Dim pio As New soldaro.shop.MoneyIO(0, Nothing) With {
                    .Date = e.document.Date,
                    .PayDate = WorkDays.AddWorkDays(e.document.Date, e.contract.PayProsrochka),
                    .Description = Mid(e.document.TypeDefinition.Name & " №" & doccaption & " (рег. №" & e.document.ID & ") от " & e.document.Date.ToShortDateString & infos, 1, 250),
                    .Link = e.document.GUID,
                    .Sum = -sum,
                    .Type = MoneyIO.Types.Payment,
                    .State = MoneyIO.States.Executed,
                    .IsInput = False,
                    .Devision = DevisionServices.CurrentDevice.Devision,
                    .Contract = e.contract.ID
                }
                e.sqls.Add(pio.SaveSQL)
            End If
        End If
    End Sub

    Private Sub OnOrderCompleteAccept(ByRef ea As GlobalEvents.OrderCompleteAcceptEventArgs)
        ' Here a missing "completemode" counts as "order", unlike the document handlers.
        If (ea.contract.GetEx("completemode", "order") = "order") Then
            If (ea.contract.Type = ID) Then
                Dim sum As Double = ea.order.GetSumm()
                ea.sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & ea.order.GUID.ToString & "'")
                Dim pio As New MoneyIO(0, Nothing)
                Dim cl As New Client(ea.contract.Client, Nothing)

                With pio
                    .Date = ea.order.Date
                    ' An order with no FirstComplete date counts the due date from the current
                    ' time.
                    .PayDate = WorkDays.AddWorkDays(If(ea.order.FirstComplete = Nothing, Now, ea.order.FirstComplete), ea.contract.PayProsrochka)
                    .Description = "Реализация №" & ea.order.ID
                    .Link = ea.order.GUID
                    ' Subtracting the order sum records it as an outgoing amount.
                    .Sum -= sum
                    .Type = MoneyIO.Types.Payment
                    .State = MoneyIO.States.Executed
                    .IsInput = False
                    .Devision = ea.order.Devision
                    .Contract = ea.contract.ID
                End With
                ea.sqls.Add(pio.SaveSQL)
                ' The SQL collection builds the SET clause that locks this single order.
                Dim sql = New soldaro.services.SQL.classSQLCollection
                sql.Add("ordLockLevel", 1, False)
                ea.sqls.Add("update [Orders] " & sql.UpdateData & " where ordID = " & ea.order.ID)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reverses OnOrderCompleteAccept: unlocks the order and deletes its MoneyIO row by order GUID.
    ''' </summary>
    Private Sub OnOrderUnCompleteAccept(ByRef ea As GlobalEvents.OrderCompleteAcceptEventArgs)
        If (ea.contract.Type = ID) Then
            If (ea.contract.GetEx("completemode", "order") = "order") Then
                ea.sqls.Add("update orders set [ordLockLevel] = 0 where ordID = " & ea.order.ID & "")
                ea.sqls.Add("delete from MoneyIO where [pioLink] = '" & ea.order.GUID.ToString & "'")
            End If

        End If
    End Sub

End Class
