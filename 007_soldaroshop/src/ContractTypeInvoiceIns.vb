''' <summary>
''' Specializes ContractTypeInvoiceSimple as a contract type with identifier 39 and a fixed Russian
''' display name, overriding CanInternalBalance so it reports False.
''' </summary>
Public Class ContractTypeInvoiceIns
    Inherits ContractTypeInvoiceSimple

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 39
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Страхование"
        End Get
    End Property

    Public Overrides ReadOnly Property CanInternalBalance() As Boolean
        Get
            Return False
        End Get
    End Property
End Class
