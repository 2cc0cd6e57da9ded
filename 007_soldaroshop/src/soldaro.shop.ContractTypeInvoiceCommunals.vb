''' <summary>
''' Invoice contract type with the fixed ID 34 and display name "Коммунальные услуги", otherwise
''' inheriting everything from ContractTypeInvoiceSimple.
''' </summary>
Public Class ContractTypeInvoiceCommunals
    Inherits ContractTypeInvoiceSimple
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 34
        End Get
    End Property
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Коммунальные услуги"
        End Get
    End Property
End Class
