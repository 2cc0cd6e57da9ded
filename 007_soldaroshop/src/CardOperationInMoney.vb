' Defines the card operation with ID 2, which tops up a card's bonus account with money. Create
' opens frmCardOperationMoney for the given card. Each instance subscribes to
' CardsOperations.OperationAccept in its constructor, so every instance adds its own handler.
Imports soldaro.pos

Public Class CardOperationInMoney
    Inherits CardOperation

    Public Sub New()
        MyBase.New()

        AddHandler CardsOperations.OperationAccept, AddressOf Me.OperationAccept
    End Sub
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 2
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Пополнение счета деньгами"
        End Get
    End Property

    Public Overrides Function Create(Optional card As Integer = 0) As Boolean
        Dim f As New frmCardOperationMoney()
        Return f.Create(card)
    End Function

    Public Overrides ReadOnly Property CanEdit As Boolean
        Get
            Return False
        End Get
    End Property
    Private Sub OperationAccept(ByVal e As CardsOperations.CardOperationArgs)
        ' Only operations of this type are booked: one active ledger row for the operation's sum,
        ' dated at the operation date.
        If e.Operation.Type = ID Then
            With New pos.CardsIO
                .Link = e.Operation.GUID
                .Activate = e.Operation.Date
                .Description = "Пополнение бонусного счета: " & e.Operation.Description
                .Sum = e.Operation.Sum
                .Devision = e.Operation.Devision
                .Card = e.Card.ID
                .Active = True
                e.SQL.Add(.SaveSQL)
            End With
        End If
    End Sub
End Class
