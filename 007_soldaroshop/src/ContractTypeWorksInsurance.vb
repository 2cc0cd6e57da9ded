' Defines a contract type for repair work reimbursed by insurance, which subscribes to the shared
' GlobalEvents from its constructor. Config checks the access right, seeds defaults on new
' contracts and opens the works editor. The document handlers lock orders linked to an outgoing
' type 19 document and unlock them on return. The order handlers block completion without a
' service line, queue an agent money record on completion accept, and delete that record by order
' GUID on uncomplete.
Imports soldaro.images.client
Imports soldaro.images.client.images
Imports soldaro.pos
Imports soldaro.robot.command
Imports soldaro.services
Imports soldaro.services.Reporting
Imports soldaro.services._device
Imports soldaro.store
Imports Janus.Windows.GridEX
Imports lordetra.kladrapi
Imports lordetra.services
Imports lordetra.services.kladr
Imports lordetra.ui
Imports lordetra.ui.dialogs
Imports lordetra.ui.grid
Imports lordetra.ui.jobEx
Imports lordetra.ui.toolbar
Imports lordetra.ui.ux

Public Class ContractTypeWorksInsurance : Inherits ContractType

    ''' <summary>
    ''' Type code that every event handler below compares against contract.Type, so the handlers act
    ''' only on contracts of this kind.
    ''' </summary>
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 402
        End Get
    End Property
    Public Overrides ReadOnly Property Group As String
        Get
            Return "Реализациии (продажи услуги; товары)"
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Ремонт с возмещением по страховке"
        End Get
    End Property

    ''' <summary>
    ''' Each constructed instance adds its own subscriptions to the shared GlobalEvents.
    ''' </summary>
    Private Sub AddDocumentHandlers()
        AddHandler GlobalEvents.DocumentReturn, AddressOf Document_DocumentReturn
        AddHandler GlobalEvents.DocumentOutput, AddressOf GlobalEvents_DocumentOutput
    End Sub

    Public Sub New()
        AddDocumentHandlers()

        AddHandler GlobalEvents.OrderBeforeCompleted, AddressOf GlobalEvents_OrderBeforeCompleted
        AddHandler GlobalEvents.OrderCompleteAccept, AddressOf GlobalEvents_OrderCompleteAccept
        AddHandler GlobalEvents.OrderUnCompleteAccept, AddressOf GlobalEvents_OrderUnCompleteAccept
    End Sub


#Region "Order"
    Public Overrides ReadOnly Property CanConfig As Boolean

        Get
            Return True
        End Get
    End Property

    Public Overrides Function Config(ord As Order, cont As Contract) As Boolean

        ''проверка доступа
        If GetRight("contract_" & ID) <> "Create" Then
            UI.Warning("Нет доступа")
            Return False
        End If

        ' Defaults are applied only to new contracts, so editing an existing one keeps its stored
        ' values; the getter starts out as the client.
        If cont.IsNew Then
            cont.RS = 9
            cont.Getter = cont.Client
            cont.Ex.LoadXml("<data><discounts><g0>-7</g0></discounts></data>")
        End If


        Dim FR As New frmContractTypeWorks
        Return FR.EditContract(ord, cont)
    End Function

    Public Overrides ReadOnly Property ContractApplication As ContractApplications
        Get
            Return ContractApplications.caWorks
        End Get
    End Property

#End Region


#Region "Report"
    Public Overrides Function LoadReport(doc As Contract) As frmReport
        Return Nothing
    End Function
    Public Overrides Function PrePrint(doc As Contract) As Boolean
        Return False
    End Function
#End Region

#Region "Money"
    Public Overrides Sub ClientBankRateUnknown(bi As frmBankInvoice.RecogniseItem, cont As Collection)
        MyBase.ClientBankRateUnknown(bi, cont)

    End Sub
#End Region

#Region "documents"
    Private Sub Document_DocumentReturn(ByRef e As GlobalEvents.DocumentEventArgs)
        If e.cancel Then Return
        ' For type 19 documents on this contract type, this resets the lock level to 0 on the
        ' orders linked to the document and on orders whose ordIncluded points at one of them,
        ' undoing the level 1 set on output.
        If e.contract.Type = ID And e.document.Type = 19 Then
            e.sqls.Add("update [Orders] set ordLockLevel = 0  where ordID in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")
            e.sqls.Add("update [Orders] set ordLockLevel = 0  where ordIncluded in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")
        End If
    End Sub

    Private Sub GlobalEvents_DocumentOutput(ByRef e As GlobalEvents.DocumentEventArgs)
        ' Sets lock level 1 on the same two sets of orders that the return handler unlocks; a
        ' cancelled event adds nothing.
        If e.contract.Type = ID And e.document.Type = 19 Then
            If e.cancel Then Return
            e.sqls.Add("update [Orders] set ordLockLevel = 1  where ordID in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")
            e.sqls.Add("update [Orders] set ordLockLevel = 1  where [ordIncluded] in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")
        End If
    End Sub
#End Region

#Region "events"
    Private Sub GlobalEvents_OrderBeforeCompleted(ByRef e As GlobalEvents.OrderEventArgs)
        If e.cancel Then Return
        If e.contract IsNot Nothing AndAlso e.contract.Type = ID Then
            Dim item As OrderEntry
            item = Nothing
            ' Keeps the last entry whose good is a service, because the loop never stops early, so
            ' with several service lines the final one wins.
            For Each i As OrderEntry In e.ord.Items
                If i.GoodData.Type = Good.Types.service Then
                    item = i
                End If
            Next
            If item Is Nothing Then
                e.cancel = True
                e.exceptions.Add(New System.Exception("Не указано согласование стоимости со страховой"))
            Else
            End If
        Else
        End If
    End Sub
    Private Sub GlobalEvents_OrderCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        If e.contract IsNot Nothing AndAlso e.contract.Type = ID Then

            Dim item As OrderEntry = Nothing
            ' Uses the same last-service-entry search as the before-completed check, and that
            ' entry's ins_nap extra value goes into the payment description.
            For Each i As OrderEntry In e.order.Items
                If i.GoodData.Type = Good.Types.service Then
                    item = i
                End If
            Next
            Dim mio As New MoneyIO
            With mio
                .Date = e.order.Date
                .PayDate = WorkDays.AddWorkDays(e.order.Date, 20)
                .Description = "Возмещение по направлению №" & item.GetEx("ins_nap") & ", реализация №" & e.order.ID
                .Link = e.order.GUID
                ' Subtracts the order total from the record's starting Sum; for example, with a
                ' starting Sum of 0 and an order total of 1500, the record holds -1500.
                .Sum = .Sum - e.order.GetSumm
                .Type = MoneyIO.Types.Agent
                .State = MoneyIO.States.Executed
                .IsInput = False
                .Devision = e.order.Devision
                .Contract = e.contract.ID
            End With
            ' The record is only queued as SQL, and its Link of the order GUID is the key the
            ' uncomplete handler deletes by.
            e.sqls.Add(mio.SaveSQL)

            If item.PayPrice < 0 Then
            End If
        End If
    End Sub

    Private Sub GlobalEvents_OrderUnCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        If e.contract IsNot Nothing AndAlso e.contract.Type = ID Then
            ' Removes every MoneyIO row whose pioLink equals this order's GUID, which undoes the
            ' record queued on completion accept.
            e.sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & e.order.GUID.ToString & "'")
        End If
    End Sub

#End Region
End Class
