' Defines an order type (ID 3) whose orders come from closing a work order and cannot be created
' by hand; opening one takes a lock on the order and shows its form. The constructor subscribes to
' the global complete-accept and uncomplete-accept events. When the event's order has this type,
' the handlers append SQL to the event's shared statement list. On accept, the queued statements
' remove ware reserves linked by the order GUID and stamp the work order with acceptance data. On
' unaccept, they clear that data and may add an internal balance entry.
Option Strict On
Imports soldaro.shop

Public Class OrderTypeNaryadZakazClose
    Inherits OrderType

    Public Sub New()
        AddHandler GlobalEvents.OrderCompleteAccept, AddressOf OnAfterOrderCompleteAccept
        AddHandler GlobalEvents.OrderUnCompleteAccept, AddressOf OnAfterOrderUnCompleteAccept
    End Sub

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 3
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Наряд-заказ"
        End Get
    End Property
    Public Overrides ReadOnly Property DontCheckPrices As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides ReadOnly Property QuickAccess As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides Sub CreateNew()
        taa.ui.UI.Alert("Данный вид реализации формируется при закрытии наряд-заказа", Nothing)
    End Sub
    ''' <summary>
    ''' The form opens only if the lock on the order ID is obtained; otherwise the call silently
    ''' does nothing.
    ''' </summary>
    Protected Overrides Sub OpenOrderInt(ByRef ord As Order)
        If soldaro.pos.Lock.LockIt(soldaro.pos.Lock.LockObjectType.Orders, ord.ID) Then
            Dim _frm As New frmOrderTypeNaryadZakazClose()
            _frm.Open(ord)
        End If
    End Sub

    Private Sub OnAfterOrderCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        If e.order.Type = ID Then
            e.sqls.Add($"delete from [dbo].[WareReserve] where [wresLink] = '{e.order.GUID.ToString()}'")

            Dim _sql As New soldaro.services.SQL.classSQLCollection()
            With _sql
                .Add("wknAcceptOrder", e.order.ID, False)
                ' Without a first-completion time the server's getdate() is written; otherwise the
                ' order's original completion time is kept.
                If e.order.FirstComplete = Nothing Then .Add("wknAcceptDate", "getdate()", True) Else .Add("wknAcceptDate", e.order.FirstComplete, False)
            End With

            ' The work order ID is read from the order's "naryad" value and defaults to "0", so an
            ' order without it updates wknID 0.
            e.sqls.Add($"update [dbo].[WorkNaryad] {_sql.UpdateData()} where wknID = {e.order.GetEx("naryad", CStr(0))}")
        End If
    End Sub
    Private Sub OnAfterOrderUnCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        If e.order.Type = ID Then
            e.sqls.Add($"update [dbo].[WorkNaryad] set wknAcceptOrder = null, wknAcceptDate = null where wknID = {e.order.GetEx("naryad", CStr(0))}")

            ' The balance entry is queued only when the contract's definition allows internal
            ' balances.
            If e.contract.GetDefinition().CanInternalBalance Then
                Dim _internal As New MoneyIOInternal(0, Nothing)
                With _internal
                    .Devision = e.order.Devision
                    .Contract = e.contract.ID
                    .Manual = False
                    .Description = $"Закрытие заказ-наряда №{e.order.GetEx("naryad", CStr(0))}"
                    ' The AGO number and date are added to the description only when "ago" is
                    ' non-empty.
                    If e.order.GetEx("ago", "") <> "" Then
                        .Description &= $", АГО №{e.order.GetEx("ago", "")} от {e.order.GetEx("agodate", "")}"
                    End If
                    .Link = e.order.GUID
                    ' The amount is the negated order total, so an order of 1500 yields an
                    ' internal entry of -1500.
                    .Summ = -e.order.GetSumm()
                End With

                e.sqls.Add(_internal.SaveSQL())
            End If
        End If
    End Sub

End Class
