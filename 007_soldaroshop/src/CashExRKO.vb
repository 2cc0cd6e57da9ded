''' <summary>
''' Registers the cash expense order operation type with ID 56. It handles only that ID and shows a
''' coins icon. Edit opens a new frmCashExRKO and returns True only when CreateRKO reports the
''' dialog ended with OK.
''' </summary>
Public Class CashExRKO
    Inherits CashExType

    Public Overrides Function Edit(co As CashOutputs) As Boolean
        Dim f As New frmCashExRKO
        Return f.CreateRKO()
    End Function

    Public Overrides ReadOnly Property Icon() As Image
        Get
            Return My.Resources.coins_delete
        End Get
    End Property

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 56
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Расходный кассовый ордер"
        End Get
    End Property
    Public Overrides ReadOnly Property HandledIDs() As Integer()
        Get
            Return New Integer() {56}
        End Get
    End Property


End Class
