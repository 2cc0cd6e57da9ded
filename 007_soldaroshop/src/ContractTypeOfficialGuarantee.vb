' Defines the guarantee-service contract type (ID 401) and ties it to document events. Config
' gates editing on the user's right, seeds new contracts, then hands them to the guarantee form.
' The constructor subscribes to the global document output and return events, so every constructed
' instance reacts to both. On output of a type-14 document under a contract of this type, the
' handler queues SQL that locks the linked orders and writes one outgoing payment record for their
' total. On return, it queues SQL that deletes that record and unlocks the orders.
Imports lordetra.ui

Public Class ContractTypeOfficialGuarantee
    Inherits ContractType

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 401
        End Get
    End Property

    Public Overrides ReadOnly Property Group As String
        Get
            Return "Реализациии (продажи услуги; товары)"
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Гарантийное обслуживание"
        End Get
    End Property

    Public Overrides Function CheckCapability(ByRef cl As Client) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function Config(ord As Order, cont As Contract) As Boolean
        ' The right is looked up per contract type, for example "contract_401". Only the exact
        ' value "Create" falls through. Any other value, including an empty one, warns and returns
        ' False.
        Select Case soldaro.pos.Rights.GetRight("contract_" & ID)
            Case "Create"
            Case Else
                UI.Warning("Нет доступа", Nothing)
                Return False
        End Select

        ' Only new contracts get starting values: the getter is copied from the client and the
        ' extra XML is reset to an empty root, so existing contracts keep what they have.
        If cont.IsNew Then
            cont.RS = 9
            cont.Getter = cont.Client
            cont.Ex.LoadXml("<data />")
        End If

        Dim frm As New frmContractTypeGuarantee

        Return frm.EditContract(ord, cont)

    End Function

    Public Overrides ReadOnly Property ContractApplication As ContractApplications
        Get
            Return ContractApplications.caWorks
        End Get
    End Property
    Public Overrides ReadOnly Property CanReInclude As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property CanInternalBalance As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function LoadReport(doc As Contract) As soldaro.services.Reporting.frmReport
        Return Nothing
    End Function

    Public Overrides Function PrePrint(doc As Contract) As Boolean
        Return False
    End Function

    Public Sub New()
        ' AddHandler runs once for each instance created, so each instance adds its own pair of
        ' handlers.
        AddHandler GlobalEvents.DocumentReturn, AddressOf DocumentReturn
        AddHandler GlobalEvents.DocumentOutput, AddressOf DocumentOutput
    End Sub
    Private Sub DocumentReturn(ByRef e As GlobalEvents.DocumentEventArgs)
        ' A cancelled event is ignored before anything is queued.
        If e.cancel Then Exit Sub
        If {14}.Contains(e.document.Type) And e.contract.Type = Me.ID Then
            e.sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & e.document.GUID.ToString & "'")
            ' Both statements reset the lock level and bump the save version: the first for orders
            ' linked to the document, the second for orders whose ordIncluded points at one of
            ' them.
            e.sqls.Add("update [Orders] set ordLockLevel = 0, [ordSaveVersion] = [ordSaveVersion] + 1  where ordID in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & CStr(e.document.ID) & ")")
            e.sqls.Add("update [Orders] set ordLockLevel = 0, [ordSaveVersion] = [ordSaveVersion] + 1  where ordIncluded in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & CStr(e.document.ID) & ")")
        End If
    End Sub

    Private Sub DocumentOutput(ByRef e As GlobalEvents.DocumentEventArgs)
        If {14}.Contains(e.document.Type) And e.contract.Type = Me.ID Then
            If e.cancel Then Exit Sub

            e.sqls.Add("update [Orders] set ordLockLevel = 1, [ordSaveVersion] = [ordSaveVersion] + 1  where ordID in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & CStr(e.document.ID) & ")")
            e.sqls.Add("update [Orders] set ordLockLevel = 1, [ordSaveVersion] = [ordSaveVersion] + 1  where [ordIncluded] in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & CStr(e.document.ID) & ")")

            ' Links are rebuilt before the loop reads them. If that fails, the event is cancelled
            ' and nothing after this point is queued.
            If Not e.document.ReFillLinks() Then
                e.cancel = True
                e.exeptions.Add(New Exception("Не удалось сформировать список связанных документов реализации."))
                Exit Sub
            End If

            Dim summ As Double = 0, comm As String = "", od As String = ""
            For Each l As OrderDocumentLink In e.document.Links
                Dim ord As New Order(l.Order, Nothing)
                ' Only the first order sets the number, for example contract "A" with order 123
                ' gives "A/000123".
                If od = "" Then od = ord.Contract & "/" & CStr(ord.ID).PadLeft(6, "0"c)
                ' One link yields ", реализация: 123" and two yield ", реализации: 123, 456".
                comm &= If(comm = "", ", реализаци" & If(e.document.Links.Count > 1, "и", "я") & ": ", ", ") & CStr(ord.ID)
                ord.FillItems()
                summ += ord.GetSumm
                If CanReInclude Then
                    Dim includedsum As Double = CDbl(Program.Session.ExecuteScalar("exec order_includedsum " & ord.ID, False, Nothing))
                    ' Both sums are rounded to cents away from zero, so an included sum of 100.005
                    ' becomes 100.01, exceeds 100.00 and cancels. The loop keeps going, so every
                    ' offending order adds its own exception.
                    If Math.Round(includedsum, 2, MidpointRounding.AwayFromZero) > Math.Round(ord.GetSumm, 2, MidpointRounding.AwayFromZero) Then
                        e.cancel = True
                        e.exeptions.Add(New Exception("В реализации №" & ord.ID & " имеются вложения на сумму " & FormatNumber(includedsum, 2) & ", а сама реализация на сумму " & FormatNumber(ord.GetSumm, 2)))
                    End If

                End If
            Next
            ' The delete is queued ahead of the new record's save SQL, so a repeated output
            ' replaces the payment rather than adding a second one.
            e.sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & e.document.GUID.ToString & "'")
            Dim pio As New MoneyIO(0, Nothing)
            With pio
                .Date = e.document.Date
                .PayDate = e.document.Date.AddDays(14)
                ' The description is cut to its first 250 characters.
                .Description = Mid(e.document.TypeDefinition.Name & " №" & od & " (рег. №" & e.document.ID & ") от " & e.document.Date.ToShortDateString & comm, 1, 250)
                .Link = e.document.GUID
                ' The total is stored negated, alongside IsInput = False.
                .Sum = -summ
                .Type = MoneyIO.Types.Payment
                .State = MoneyIO.States.Executed
                .IsInput = False
                .Devision = DevisionServices.CurrentDevice.Devision
                .Contract = e.contract.ID
            End With
            e.sqls.Add(pio.SaveSQL)
        End If
    End Sub

End Class
