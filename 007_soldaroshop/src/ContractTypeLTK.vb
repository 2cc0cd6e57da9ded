''' <summary>
''' Defines a contract type whose setup requires a per-type "Create" right, fills defaults on new
''' contracts and hands editing to frmContractLTK. Its printed form is a report that takes the
''' contract ID as its only parameter. After Handlers subscribes to the global order events,
''' completing an order under a contract of this type queues an executed outgoing money record and
''' locks the order. Uncompleting it unlocks the order and deletes money rows linked by the order
''' GUID. Both handlers only append SQL to ea.sqls and execute nothing themselves.
''' </summary>
Public Class ContractTypeLTK
    Inherits ContractForWorks
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 24
        End Get
    End Property
    Public Overrides ReadOnly Property Group As String
        Get
            Return "Реализациии (продажи услуги; товары)"
        End Get
    End Property
    Public Overrides ReadOnly Property CanCompareAct As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property UseLimit As Boolean
        Get
            Return False
        End Get
    End Property


    Public Overrides Function Config(ord As Order, cont As Contract) As Boolean
        ' The right key is "contract_" plus ID, so for this type it is "contract_24"; any value
        ' other than "Create" shows a warning and returns False without opening the editor.
        If soldaro.pos.Rights.GetRight("contract_" & CStr(Me.ID)) <> "Create" Then
            lordetra.ui.UI.Warning("Нет доступа", Nothing)
            Return False
        End If

        ' Defaults are applied only to new contracts, so reopening an existing one keeps its
        ' stored values; Ex is reset to a data root holding an empty discounts element.
        If cont.IsNew Then
            cont.RS = 15
            cont.Getter = cont.Client
            cont.Outputed = Now

            cont.Ex.LoadXml("<data><discounts /></data>")
        End If

        Dim frm As New frmContractLTK
        Return frm.EditContract(ord, cont)
    End Function


    Public Overrides Sub Handlers()
        ' AddHandler adds a new subscription on every call, so calling Handlers twice would make
        ' each event queue its statements twice.
        AddHandler GlobalEvents.OrderCompleteAccept, AddressOf CompleteAccept
        AddHandler GlobalEvents.OrderUnCompleteAccept, AddressOf UnCompleteAccept
    End Sub

    Public Overrides ReadOnly Property Name As String

        Get
            Return "Технический осмотр"
        End Get
    End Property

    Public Overrides Function LoadReport(doc As Contract) As services.Reporting.frmReport
        Dim rep As New services.Reporting.frmReport()
        Dim pars As New Collection
        With pars
            .Add(New services.Reporting.frmReport.ReportSettings.ReportParams("cont", doc.ID))

        End With

        ' The report path is relative, so it resolves against the current working directory.
        rep.LoadReport(".\reports\repContractLTK.rpt", Session, pars)
        rep.DoubleSidePriority = True

        Return rep

    End Function

    Private Sub CompleteAccept(ByRef ea As GlobalEvents.OrderCompleteAcceptEventArgs)
        ' These events fire for contracts of every type; the type check limits the work to this
        ' one.
        If ea.contract.Type = ID Then
            Dim cli As New Client(ea.contract.Client)
            Dim mio As New MoneyIO(0)

            With mio
                .Contract = ea.contract.ID
                .Link = ea.order.GUID
                ' The order payment is negated and IsInput is False, so the record is an outgoing
                ' movement; a payment of 1500 gives a Sum of -1500.
                .Sum = -ea.order.GetOrderPayment

                .Contract = ea.contract.ID
                .State = MoneyIO.States.Executed
                .IsInput = False
                .Devision = ea.order.Devision
                .Description = "Тех. диагностика по док №" & CStr(ea.contract.ID) & "/" & CStr(ea.order.ID) & " от " & ea.order.Date.ToShortDateString & ""
                .Link = ea.order.GUID
                .Date = ea.order.Date
                .PayDate = ea.order.Date
                ' The insert script is taken after all fields are set and is only appended to
                ' ea.sqls.
                ea.sqls.Add(.ScriptInsert)
            End With



            ' Lock level 1 is queued in the same batch as the money record; UnCompleteAccept sets
            ' it back to 0.
            ea.sqls.Add("update [Orders] set ordLockLevel = 1 where ordID = " & CStr(ea.order.ID))
        End If
    End Sub

    Private Sub UnCompleteAccept(ByRef ea As GlobalEvents.OrderCompleteAcceptEventArgs)
        If ea.contract.Type = ID Then

            ea.sqls.Add("update orders set [ordLockLevel] = 0 where ordID = " & CStr(ea.order.ID) & "")

            ' Rows are matched by the order GUID, the same value CompleteAccept stores in Link, so
            ' any row carrying that link is removed.
            ea.sqls.Add("delete from MoneyIO where [pioLink] = '" & ea.order.GUID.ToString & "'")

        End If

    End Sub

End Class
