''' <summary>
''' Describes a finance-group contract type, ID 146, applied as Складской and configured through the
''' frmContractTypeCashTransit form, with no report or print preparation. Its capability checks
''' reject every ware document and accept a single client, so eligibility depends on client identity
''' alone.
''' </summary>
Public Class ContractTypeCashTransit
    Inherits soldaro.shop.ContractType

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 146
        End Get
    End Property

    Public Overrides ReadOnly Property Group As String
        Get
            Return "Финансы"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Транзит наличных"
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
        ' Only the contract reaches the form; the order argument is unused.
        Return New frmContractTypeCashTransit().Edit(cont)
    End Function

    Public Overrides Function LoadReport(doc As soldaro.shop.Contract) As soldaro.services.Reporting.frmReport
        Return Nothing
    End Function

    Public Overrides Function PrePrint(doc As soldaro.shop.Contract) As Boolean
        Return False
    End Function

    Public Overrides Function CanComplete(ByRef ord As soldaro.shop.WareDocument) As Boolean
        ' Returns False for every ware document without reading it.
        Return False
    End Function

    Public Overrides Function CheckCapability(ByRef cl As soldaro.shop.WareDocument) As Boolean
        Return False
    End Function

    Public Overrides Function CheckCapability(ByRef cl As soldaro.shop.Client) As Boolean
        ' Matches one hard-coded ID: a client with ID 142882 yields True and any other yields
        ' False; a Nothing client throws when ID is read.
        Return cl.ID = 142882
    End Function
End Class
