''' <summary>
''' Records a down payment on credit as incoming money once an order completes: the constructor
''' subscribes to GlobalEvents.OrderCompleteAccept, and the handler scans the accepted order for
''' lines whose good type equals this type's ID. For each match it builds an executed, incoming
''' MoneyIO tied to the order's GUID, division and date. It reads the contract number from the
''' line's extra data and only queues the insert script into ea.sqls rather than executing it.
''' </summary>
Public Class GoodTypePVinCredit : Inherits Good

    Public Overrides Function AllowEditName(ByVal ore As OrderEntry) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 21
        End Get
    End Property


    Public Overrides ReadOnly Property NameEditMode() As Good.NameEditModes
        Get
            Return NameEditModes.internal
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Первоначальный взнос в кредит"
        End Get
    End Property

    Public Overrides ReadOnly Property ShowArticul() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property ShowCode() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Sub New()
        AddHandler GlobalEvents.OrderCompleteAccept, AddressOf OrderCompleteAccept
    End Sub

    Private Sub OrderCompleteAccept(ByRef ea As GlobalEvents.OrderCompleteAcceptEventArgs)
        For Each ore As OrderEntry In ea.order.Items
            If ore.GoodData.Type = Me.ID Then
                Dim mdb As New MoneyIO(0, Nothing)
                ' The contract number is the inner text of the "contract" node under "data",
                ' implicitly converted to Integer, so non-numeric text throws here.
                Dim contract As Integer = ore.GoodData.Ex("data")("contract").InnerText

                With mdb
                    .Link = ea.order.GUID
                    ' Rounds to two decimals away from zero rather than to even: one unit at
                    ' 10.125 gives 10.13, where banker's rounding would give 10.12.
                    .Sum = Math.Round(ore.Count * ore.PayPrice, 2, MidpointRounding.AwayFromZero)
                    .Contract = contract
                    .State = MoneyIO.States.Executed
                    .IsInput = True
                    .Devision = ea.order.Devision
                    .Description = "П/В в кредит. Реализация №" & ea.order.ID
                    .Date = ea.order.Date
                    .PayDate = ea.order.Date
                    ea.sqls.Add(.ScriptInsert)
                End With
            End If
        Next
    End Sub

End Class
