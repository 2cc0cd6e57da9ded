''' <summary>
''' Invoice contract type with the fixed ID 36 and display name "Аренда", otherwise inheriting
''' everything from ContractTypeInvoiceSimple.
''' </summary>
Public Class ContractTypeInvoiceArenda
    Inherits ContractTypeInvoiceSimple
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 36
        End Get
    End Property
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Аренда"
        End Get
    End Property

End Class
