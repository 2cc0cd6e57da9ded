''' <summary>
''' Specializes ContractTypeInvoiceSimple as a contract type with identifier 38 and a fixed Russian
''' display name, overriding CanInternalBalance so it reports False.
''' </summary>
Public Class ContractTypeInvoiceReklama
    Inherits ContractTypeInvoiceSimple

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 38
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Реклама"
        End Get
    End Property

    Public Overrides ReadOnly Property CanInternalBalance() As Boolean
        Get
            Return False
        End Get
    End Property
End Class
