''' <summary>
''' Invoice contract type with the fixed ID 35 and display name "Услуги связи"; it also overrides
''' CanInternalBalance to return False, and leaves the rest of ContractTypeInvoiceSimple unchanged.
''' </summary>
Public Class ContractTypeInvoiceSvaz
    Inherits ContractTypeInvoiceSimple
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 35
        End Get
    End Property
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Услуги связи"
        End Get
    End Property
    Public Overrides ReadOnly Property CanInternalBalance() As Boolean
        Get
            Return False
        End Get
    End Property
End Class
