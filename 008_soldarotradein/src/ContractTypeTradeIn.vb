''' <summary>The contract a used (trade-in) car is sold under; its card is frmContractTradeIn.</summary>
Public Class ContractTypeTradeInSale
    Inherits shop.ContractType

    ''' <summary>
    ''' Ties this type to the shop's SaleCarWithTradeIn code.
    ''' </summary>
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return shop.Contract.Types.SaleCarWithTradeIn
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Реализация б/у автомобиля"
        End Get
    End Property

    Public Overrides ReadOnly Property Group As String
        Get
            Return "Trade-In"
        End Get
    End Property

    Public Overrides ReadOnly Property ContractApplication As ContractApplications
        Get
            Return ContractApplications.caRealisation
        End Get
    End Property

    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' A new contract gets the client as its getter before the trade-in card opens; the card's Edit
    ''' result is returned.
    ''' </summary>
    Public Overrides Function Config(ord As shop.Order, cont As shop.Contract) As Boolean
        If cont.IsNew Then cont.Getter = cont.Client
        Return New frmContractTradeIn().Edit(cont)
    End Function

    ''' <summary>
    ''' This type has no printed form: LoadReport gives Nothing and PrePrint gives False.
    ''' </summary>
    Public Overrides Function LoadReport(doc As shop.Contract) As services.Reporting.frmReport
        Return Nothing
    End Function

    Public Overrides Function PrePrint(doc As shop.Contract) As Boolean
        Return False
    End Function
End Class

''' <summary>The same sale paid by a credit.</summary>
Public Class ContractTypeTradeInCreditSale
    Inherits ContractTypeTradeInSale

    ''' <summary>
    ''' The credit variant changes only its code and name; the group, application and card are
    ''' inherited.
    ''' </summary>
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return shop.Contract.Types.SaleCreditCarWithTradeIn
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Реализация б/у автомобиля в кредит"
        End Get
    End Property
End Class
