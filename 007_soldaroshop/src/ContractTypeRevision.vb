''' <summary>
''' Contract type for inventory results, with ID 501, in the "Балансовые" group and with application
''' caOther. Both CheckCapability overloads return False for any client or order. Config refuses
''' whenever an order is passed; otherwise it opens frmContractTypreRevision on the contract and
''' returns that form's Edit result. LoadReport returns no report, and PrePrint always returns
''' False.
''' </summary>
Public Class ContractTypeRevision
    Inherits ContractType

    Public Overrides Function CheckCapability(ByRef cl As Client) As Boolean
        Return False
    End Function

    Public Overrides Function CheckCapability(ByRef ord As Order) As Boolean
        Return False
    End Function

    Public Overrides ReadOnly Property CanConfig() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function Config(ord As Order, cont As Contract) As Boolean
        If ord Is Nothing = False Then Return False
        Dim form As New frmContractTypreRevision
        Return form.Edit(cont)
    End Function

    Public Overrides ReadOnly Property ContractApplication() As ContractType.ContractApplications
        Get
            Return ContractType.ContractApplications.caOther
        End Get
    End Property

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 501
        End Get
    End Property

    Public Overrides ReadOnly Property Group() As String
        Get
            Return "Балансовые"
        End Get
    End Property

    Public Overrides Function LoadReport(ByVal doc As Contract) As soldaro.services.Reporting.frmReport
        Return Nothing
    End Function

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Результаты инвентаризации"
        End Get
    End Property

    Public Overrides Function PrePrint(ByVal doc As Contract) As Boolean
        Return False
    End Function

End Class
