''' <summary>
''' Invoice contract type with the fixed ID 37 and display name "Прочие услуги"; it also overrides
''' CanInternalBalance to return False, and leaves the rest of ContractTypeInvoiceSimple unchanged.
''' </summary>
Public Class ContractTypeInvoiceOther
    Inherits ContractTypeInvoiceSimple
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 37
        End Get
    End Property
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Прочие услуги"
        End Get
    End Property
    Public Overrides ReadOnly Property CanInternalBalance() As Boolean
        Get
            Return False
        End Get
    End Property

End Class
