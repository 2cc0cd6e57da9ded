''' <summary>
''' Keeps all ContractTypeBalanced behaviour and overrides only the type ID, 502, and the display
''' name.
''' </summary>
Public Class ContractTypeBalanceLow
    Inherits ContractTypeBalanced

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 502
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Балансовый договор (служебный)"
        End Get
    End Property
End Class
