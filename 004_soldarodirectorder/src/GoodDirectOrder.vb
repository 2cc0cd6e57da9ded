''' <summary>Good type 24: a line of a special order sold through the system good 500019; its name comes from the order entry.</summary>
Public Class GoodDirectOrder
    Inherits soldaro.shop.Good

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 24
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Товар под заказ"
        End Get
    End Property

    Public Overrides ReadOnly Property NameEditMode As NameEditModes
        Get
            Return NameEditModes.none
        End Get
    End Property

    Public Overrides Function AllowEditName(ore As soldaro.shop.OrderEntry) As Boolean
        Return False
    End Function
End Class
