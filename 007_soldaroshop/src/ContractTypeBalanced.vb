' Defines the balanced contract type, fixed at ID 500. It controls how orders and warehouse
' documents under such a contract may be completed, and it books an offsetting payment when an
' order completes. Config checks the user's right, prepares the contract and hands it to
' frmContractTypeBalanced for editing. The constructor subscribes four handlers to GlobalEvents,
' and each returns early unless the event's contract has this type's ID. The before-complete
' handlers read the contract's "canorder" extra value, which the form's combo box writes, while
' the accept and unaccept handlers append paired SQL statements so completing and reverting mirror
' each other.
Imports lordetra.ui

Public Class ContractTypeBalanced : Inherits ContractType

    Public Overrides ReadOnly Property CanConfig() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function Config(ByVal ord As Order, ByVal cont As Contract) As Boolean

        ' Only the "Create" right on "contract_" plus ID, here contract_500, lets the editor open;
        ' any other right value warns and returns False.
        Dim ctrs As String = pos.Rights.GetRight("contract_" & ID)
        If ctrs <> "Create" Then
            lordetra.ui.UI.Warning("Нет доступа")
            Return False
        End If

        ' An existing contract cannot be configured from within an order; new contracts, or calls
        ' with no order, pass through.
        If cont.IsNew = False And Not ord Is Nothing Then : Return False : End If

        With cont
            ' Outputed is aligned with the contract date before editing; the form's OK button sets
            ' both from the same date picker again.
            .Outputed = .Date
            If .IsNew Then
                ' Only new contracts get "docmode" set to "1"; existing ones keep whatever they
                ' already hold.
                cont.SetEx("docmode", "1")
            End If
        End With

        Dim f As New shop.frmContractTypeBalanced
        Return f.Edit(cont)

    End Function

    Public Overrides ReadOnly Property ContractApplication() As soldaro.shop.ContractType.ContractApplications
        Get
            Return ContractApplications.caRealisation
        End Get
    End Property

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 500
        End Get
    End Property

    Public Overrides ReadOnly Property Group() As String
        Get
            Return "Балансовые"
        End Get
    End Property

    Public Overrides Function LoadReport(ByVal doc As Contract) As services.Reporting.frmReport
        ' No report is built, matching PrePrint, which refuses printing.
        Return Nothing
    End Function

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Балансовый договор"
        End Get
    End Property

    Public Overrides Function PrePrint(ByVal doc As Contract) As Boolean
        UI.Alert("Договор не имеет печатной формы")
        Return False
    End Function

    Public Sub New()

        AddHandler GlobalEvents.OrderBeforeCompleted, AddressOf OnOrderBeforeComplete
        AddHandler GlobalEvents.OrderCompleteAccept, AddressOf OnOrderCompleteAccept
        AddHandler GlobalEvents.OrderUnCompleteAccept, AddressOf OnOrderUnCompleteAccept
        AddHandler GlobalEvents.WareDocumentBeforeComplete, AddressOf OnWareDocumentBeforeComplete

    End Sub


#Region "ОБРАБОТКА СОБЫТИИ"

    ''' <summary>
    ''' В заказе 
    ''' </summary>
    Private Sub OnOrderBeforeComplete(ByRef e As GlobalEvents.OrderEventArgs)
        If e.contract Is Nothing Then Return
        If e.contract.Type <> ID Then Return

        ' The "canorder" value picks the rule: 1 allows completion only when every item is a
        ' service, so a single non-service item cancels it; 2 allows any items; any other value,
        ' including the default 0, always cancels.
        If e.contract.GetEx("canorder", 0) = 1 Then
            Dim iscanorder As Boolean = False
            For Each oe As OrderEntry In e.ord.Items
                If oe.GoodData.Type <> Good.Types.service Then
                    iscanorder = True
                    Exit For
                End If
            Next
            If iscanorder Then
                ' Setting cancel on the ByRef args, with the reason added to exceptions, is how
                ' the handler vetoes completion.
                e.cancel = True
                e.exceptions.Add(New Exception("Данный балансовый договор запрещает реальные отгрузки."))
            End If

            Return
        ElseIf e.contract.GetEx("canorder", 0) = 2 Then
            Return
        Else
            e.cancel = True
            e.exceptions.Add(New Exception("Балансовый договор не допускает прямое списание через реализацию"))
            Return
        End If

    End Sub

    ''' <summary>
    ''' Проводим взаимозачет
    ''' </summary>
    Private Sub OnOrderCompleteAccept(ByRef ea As GlobalEvents.OrderCompleteAcceptEventArgs)
        If ea.contract.Type <> ID Then Return

        ' The connection is checked before any SQL is queued; throwing here aborts the accept
        ' step.
        If Not Program.Session.CheckConnection() Then
            Throw New Exception("Подключение к серверу утеряно, повторите попытку позднее")
        End If

        Dim getter As New Client(ea.contract.Client)

        Dim m As New MoneyIO
        With m

            .Link = ea.order.GUID
            ' The amount is the order payment negated, so an order paying 1500 records a Sum of
            ' -1500. The row is tied to the order by its GUID so that OnOrderUnCompleteAccept can
            ' delete it.
            .Sum = (-ea.order.GetOrderPayment())
            .Contract = ea.contract.ID
            .State = MoneyIO.States.Executed
            .Type = MoneyIO.Types.Payment
            .IsInput = False
            .Devision = ea.order.Devision

            .Description = "Реализация №" & ea.order.ID
            ' The first completion time is preferred so that the payment date stays fixed; with
            ' none recorded, the current time is used.
            If ea.order.FirstComplete <> Nothing Then
                .Date = ea.order.FirstComplete
                .PayDate = ea.order.FirstComplete
            Else
                .Date = Now
                .PayDate = Now
            End If

            ea.sqls.Add(m.ScriptInsert)

        End With

        ' Setting the lock level to 1 and bumping ordSaveVersion locks the order;
        ' OnOrderUnCompleteAccept resets the level to 0.
        ea.sqls.Add("update [Orders] set ordLockLevel = 1, [ordSaveVersion] = [ordSaveVersion] + 1  where ordID = " & ea.order.ID)

    End Sub

    Private Sub OnOrderUnCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        If e.contract.Type <> ID Then Return

        e.sqls.Add("update [Orders] set ordLockLevel = 0, [ordSaveVersion] = [ordSaveVersion] + 1  where ordID = " & e.order.ID)
        ' Removes every MoneyIO row linked to the order's GUID, undoing the payment inserted on
        ' completion.
        e.sqls.Add("delete from dbo.MoneyIO where pioLink = '" & e.order.GUID.ToString & "'")
    End Sub


    Private Sub OnWareDocumentBeforeComplete(ByRef e As GlobalEvents.WareDocumentEventArgs)
        If e.contract Is Nothing Then Return
        If e.contract.Type <> ID Then Return

        ' Applies the same "canorder" rule as OnOrderBeforeComplete, here to warehouse document
        ' items.
        If e.contract.GetEx("canorder", 0) = 1 Then
            Dim iscanorder As Boolean = False
            For Each oe As WareDocumentsEntry In e.document.Items
                If oe.GoodData.Type <> Good.Types.service Then
                    iscanorder = True
                    Exit For
                End If
            Next
            If iscanorder Then
                e.cancel = True
                e.exceptions.Add(New Exception("Данный балансовый договор запрещает реальные отгрузки."))
            End If

            Return
        ElseIf e.contract.GetEx("canorder", 0) = 2 Then
            Return
        Else
            e.cancel = True
            e.exceptions.Add(New Exception("Балансовый договор не допускает прямое списание через складской документ"))
            Return
        End If

    End Sub

#End Region

End Class
