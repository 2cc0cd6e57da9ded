' Handles the account top-up kind of card operation. The constructor subscribes to the shared
' CardsOperations accept and unaccept events. For operations whose Type equals this ID, those
' handlers add SQL statements to the event's SQL list instead of running them. Create and Edit
' both pass the record to a frmCardOperationIn dialog and return whatever that dialog reports.
Imports System.Windows.Forms

Public Class CardOperationIn
    Inherits CardOperation
    Public Sub New()
        ' Accepting a top-up adds one active CardsIO entry that copies the operation's date,
        ' description, sum and division onto the card. Link holds the operation GUID so the
        ' unaccept handler can find this entry later. Nothing runs here, because the caller owns
        ' and executes e.SQL.
        AddHandler CardsOperations.OperationAccept, Sub(e As CardsOperations.CardOperationArgs)
                                                        If e.Operation.Type = Me.ID Then
                                                            With New CardsIO(0, Nothing)
                                                                .Link = e.Operation.GUID
                                                                .Activate = e.Operation.Date
                                                                .Description = e.Operation.Description
                                                                .Sum = e.Operation.Sum
                                                                .Devision = e.Operation.Devision
                                                                .Card = e.Card.ID
                                                                .Active = True
                                                                e.SQL.Add(.SaveSQL())
                                                            End With

                                                        End If
                                                    End Sub
        AddHandler CardsOperations.OperationUnAccept, Sub(e As CardsOperations.CardOperationArgs)
                                                          If e.Operation.Type = Me.ID Then
                                                              ' Reverses the top-up in two steps, in this order.
                                                              ' First it deactivates every CardsIO row linked to
                                                              ' this GUID, then it adds an inactive counter-entry
                                                              ' with the negated sum. For example, undoing a 500
                                                              ' top-up leaves the original 500 row inactive and
                                                              ' adds a -500 row.
                                                              e.SQL.Add("update [dbo].[CardsIO] set cardioActive = 0 where [cardioLink] = '" + e.Operation.GUID.ToString + "'")
                                                              With New CardsIO(0, Nothing)
                                                                  .Link = e.Operation.GUID
                                                                  .Activate = e.Operation.Date
                                                                  .Description = "Отмена операции пополнения №" & CStr(e.Operation.ID) & " от " & e.Operation.Date.ToShortDateString
                                                                  .Sum = -e.Operation.Sum
                                                                  .Devision = e.Operation.Devision
                                                                  .Card = e.Card.ID
                                                                  .Active = False
                                                                  e.SQL.Add(.SaveSQL())
                                                              End With
                                                          End If
                                                      End Sub
    End Sub
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 0
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Пополнение счета"
        End Get
    End Property

    ''' <summary>
    ''' Starts from an unsaved record with ID 0 and sets its type to this operation. The card
    ''' argument stays 0 when no card is preselected.
    ''' </summary>
    Public Overrides Function Create(Optional card As Integer = 0) As Boolean
        Dim record As New CardsOperations(0, Nothing)
        With record
            .Type = Me.ID
            .Card = card
        End With
        With New frmCardOperationIn
            Return .Edit(record)
        End With

    End Function

    Public Overrides ReadOnly Property CanEdit As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides Function Edit(op As CardsOperations) As Boolean
        With New frmCardOperationIn
            Return .Edit(op)
        End With
    End Function


End Class
