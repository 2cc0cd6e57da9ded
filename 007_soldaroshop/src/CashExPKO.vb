''' <summary>
''' Validates and posts incoming cash orders (operation type 45, the only value in HandledIDs) when
''' they are accepted. The constructor attaches a handler to the shared CashOutputs.OnAccept event,
''' so posting depends on an instance having been created. Posting means queueing SQL for a MoneyIO
''' record and, when the contract allows it, an internal-balance record. Edit prepares a new
''' operation of the same type and hands it to frmCashExPKO.
''' </summary>
Public Class CashExPKO
    Inherits CashExType
    Public Sub New()
        AddHandler CashOutputs.OnAccept, Sub(e As CashOutputs.AcceptArgs)
                                             If HandledIDs.Contains(e.operation.Type) Then
                                                 ' A missing "pkocont" value falls back to "0", so an
                                                 ' absent contract is rejected the same way as an
                                                 ' explicit zero.
                                                 If e.operation.GetEx("pkocont", "0") = "0" Then
                                                     e.exceptions.Add(New Exception("Не указан договор"))
                                                 End If
                                                 ' Counts every exception in e.exceptions, so an
                                                 ' error added by any other handler also cancels the
                                                 ' accept and skips the posting below.
                                                 If e.exceptions.Count > 0 Then
                                                     e.cancel = True
                                                     Return
                                                 End If
                                                 ' CInt will throw if "pkocont" holds a non-numeric
                                                 ' string.
                                                 Dim c As New Contract(CInt(e.operation.GetEx("pkocont", "0")))
                                                 'Platezhi

                                                 Dim pur As String = "ПКО №" & CStr(e.operation.ID) & " " & If(e.operation.Comment = "", "", ": ") & e.operation.Comment
                                                 ' Builds the SQL but does not run it: the script
                                                 ' only goes into e.sqls, and the accept arguments
                                                 ' carry it from there.
                                                 With New MoneyIO
                                                     .Link = e.operation.GUID
                                                     .Sum = e.operation.Summ
                                                     .Contract = c.ID
                                                     .IsInput = True
                                                     .State = MoneyIO.States.Executed
                                                     .Devision = DevisionServices.CurrentDevice.Devision
                                                     .Description = pur
                                                     .Date = e.operation.CreateDate
                                                     ' Payment date is set equal to the operation's
                                                     ' creation date, so the payment counts as made when
                                                     ' the order is created.
                                                     .PayDate = .Date
                                                     e.sqls.Add(.ScriptInsert)
                                                 End With
                                                 ' The internal-balance record reuses the same GUID
                                                 ' link, description and sum as the MoneyIO, so both
                                                 ' rows point back to one operation.
                                                 If c.GetDefinition.CanInternalBalance Then
                                                     With New MoneyIOInternal
                                                         .Link = e.operation.GUID
                                                         .Contract = c.ID
                                                         .Date = e.operation.CreateDate
                                                         .Description = pur
                                                         .Devision = DevisionServices.CurrentDevice.Devision
                                                         .Summ = e.operation.Summ
                                                         .Manual = False
                                                         e.sqls.Add(.SaveSQL)
                                                     End With
                                                 End If
                                                 ' Uses And rather than AndAlso, so all three
                                                 ' conditions are evaluated every time. The sum test
                                                 ' is inclusive: 30000 passes and 29999.99 does not.
                                                 If c.Type = 32 And e.operation.Summ >= 30000 And DevisionServices.CurrentDevision.Warehouse = 2 Then
                                                     ' The client is loaded only to put its name into the
                                                     ' message.
                                                     Dim s As New Client(c.Getter)

                                                     ' Placeholder {0} takes the current manager's name
                                                     ' and {1} the client's name. The division name and
                                                     ' the sum (formatted with two decimals) are joined
                                                     ' into the format string before String.Format runs.
                                                     Dim al As Boolean = soldaro.services.SMS.SendTelegram(
                                                         "79990000000",
                                                         String.Format("{0}: ПКО в " & DevisionServices.CurrentDevision.Name &
                                                                       " на сумму " & FormatNumber(e.operation.Summ, 2) &
                                                                       " по договору №" & CStr(c.ID) & " {1}",
                                                                       soldaro.pos.ManagersService.CurrentManager.Name,
                                                                       s.Name), 0)
                                                 End If
                                             End If
                                         End Sub
        AddHandler CashOutputs.OnUnAccept, Sub(e As CashOutputs.AcceptArgs)
                                           End Sub
    End Sub
    Public Overrides Function Edit(co As CashOutputs) As Boolean
        If co Is Nothing Then
            co = New CashOutputs
            With co
                ' Writes "0" only when no contract is set, so validation rejects the order until a
                ' real contract is chosen.
                If .GetEx("pkocont", "") = "" Then
                    .SetEx("pkocont", CStr(0))
                End If
                .Contract = DevisionServices.CurrentDevision.SaleContract
                ' Type 45 matches HandledIDs, so the accept handler will process operations
                ' created here.
                .Type = 45
            End With
        End If
        Dim fc As New frmCashExPKO
        Return fc.Edit(co)
    End Function

    Public Overrides ReadOnly Property Icon As Image
        Get
            Return My.Resources.coins_add
        End Get
    End Property

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 1
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Приходный кассовый ордер"
        End Get
    End Property

    Public Overrides ReadOnly Property HandledIDs As Integer()
        Get
            Return {45}
        End Get
    End Property
End Class
