' Defines card operation type 3, "change", for the POS card-operation framework. Create opens the
' cash-back dialog. The constructor subscribes to the shared OperationAccept event, so that when
' an operation of this type is accepted, a bonus-account credit linked by the operation's GUID is
' queued for saving.
Imports System.Data.SqlClient
Public Class CardOperationCashBack
    Inherits soldaro.pos.CardOperation

    Public Sub New()
        ' Each new instance adds its own handler, and none is removed here.
        AddHandler soldaro.pos.CardsOperations.OperationAccept, AddressOf AddMoneyOn
    End Sub

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 3
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Сдача"
        End Get
    End Property

    Public Overrides Function Create(Optional ByVal card As Integer = 0) As Boolean
        Using dlg As New frmCardOperationCashBack
            Return dlg.CreateOperation(card)
        End Using
    End Function

    Private Sub AddMoneyOn(ByVal e As soldaro.pos.CardsOperations.CardOperationArgs)
        ' The event is raised for every operation type, so only type 3 is handled.
        If e.Operation.Type = Me.ID Then
            With New soldaro.pos.CardsIO
                .Link = e.Operation.GUID
                .Activate = e.Operation.Date
                .Description = "Сдача на бонусный счет"
                .Sum = e.Operation.Sum
                .Devision = e.Operation.Devision
                .Card = e.Card.ID
                .Active = True
                ' The credit is not saved here; its SQL is appended to the batch carried by the
                ' event arguments.
                e.SQL.Add(.SaveSQL)
            End With
        End If
    End Sub

End Class
