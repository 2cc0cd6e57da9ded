''' <summary>
''' Describes a finance-group contract type, ID 147, applied as Складской, that can be configured
''' through the frmContractTypeBuhCash form but supplies no report and does no print preparation.
''' </summary>
Public Class ContractTypeBuhCash
    Inherits soldaro.shop.ContractType

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 147
        End Get
    End Property

    Public Overrides ReadOnly Property Group As String
        Get
            Return "Финансы"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Наличные бухгалтерии"
        End Get
    End Property

    Public Overrides ReadOnly Property ContractApplication() As soldaro.shop.ContractType.ContractApplications
        Get
            Return soldaro.shop.ContractType.ContractApplications.Складской
        End Get
    End Property

    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function Config(ord As soldaro.shop.Order, cont As soldaro.shop.Contract) As Boolean
        ' Ignores the order and passes only the contract to a new form, so the result is exactly
        ' what Edit returns for that contract.
        Return New frmContractTypeBuhCash().Edit(cont)
    End Function

    Public Overrides Function LoadReport(doc As soldaro.shop.Contract) As soldaro.services.Reporting.frmReport
        ' Returning Nothing means this type provides no report form.
        Return Nothing
    End Function

    Public Overrides Function PrePrint(doc As soldaro.shop.Contract) As Boolean
        ' Always False, whatever the contract.
        Return False
    End Function
End Class
