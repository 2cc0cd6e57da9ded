''' <summary>
''' Specialises the simple invoice contract type with constants: ID 91, a fixed display name, a
''' fixed group name and CanInternalBalance turned off; all other behaviour is inherited from
''' ContractTypeInvoiceSimple.
''' </summary>
Public Class ContractTypeSamozanyatye
    Inherits ContractTypeInvoiceSimple


    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 91
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Договора с самозанятыми "
        End Get
    End Property
    Public Overrides ReadOnly Property Group() As String
        Get
            Return "Зарплата"
        End Get
    End Property


    Public Overrides ReadOnly Property CanInternalBalance() As Boolean
        Get
            Return False
        End Get
    End Property
End Class
