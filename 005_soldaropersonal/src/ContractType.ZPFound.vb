' Defines contract type 90, a personal-fund type in the "Зарплата" group. All three
' CheckCapability overloads return False, so this type is never offered for orders, clients or
' ware documents. It has no report. Configuration works only when no order is given and hands the
' contract to frmContractTypeZPFound.Edit, whose result tells whether the contract was saved.
Imports soldaro.services.Reporting
Imports soldaro.shop
Public Class ContractTypeZPFound
    Inherits ContractType
    Public Overrides Function CheckCapability(ByRef ord As Order) As Boolean
        Return False
    End Function
    Public Overrides Function CheckCapability(ByRef cl As Client) As Boolean
        Return False
    End Function
    Public Overrides Function CheckCapability(ByRef cl As WareDocument) As Boolean
        Return False
    End Function
    Public Overrides ReadOnly Property CanConfig() As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides Function Config(ByVal ord As Order, ByVal cont As Contract) As Boolean
        ' Configuring this type from an order is refused, so it can only be edited as a standalone
        ' contract.
        If ord IsNot Nothing Then Return False
        Return New frmContractTypeZPFound().Edit(cont)
    End Function
    Public Overrides ReadOnly Property ContractApplication() As soldaro.shop.ContractType.ContractApplications
        Get
            Return soldaro.shop.ContractType.ContractApplications.PersonalFund
        End Get
    End Property
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 90
        End Get
    End Property
    Public Overrides ReadOnly Property Group() As String
        Get
            Return "Зарплата"
        End Get
    End Property
    Public Overrides Function LoadReport(ByVal doc As Contract) As frmReport
        Return Nothing
    End Function
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Фонд заработной платы"
        End Get
    End Property
    Public Overrides Function PrePrint(ByVal doc As Contract) As Boolean
    End Function
End Class
