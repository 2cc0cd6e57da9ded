''' <summary>The contract a client buys a new car from the dealer under; its card is frmSaleContract.</summary>
Public Class ContractTypeSaleCar
    Inherits ContractType

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 32
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Реализация нового автомобиля"
        End Get
    End Property

    Public Overrides ReadOnly Property Group As String
        Get
            Return "Реализациии (продажи товары)"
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
    ''' A new contract gets its client as Getter before the card opens. The form is disposed once
    ''' Edit returns its result.
    ''' </summary>
    Public Overrides Function Config(ord As Order, cont As Contract) As Boolean
        If cont.IsNew Then cont.Getter = cont.Client
        Using f As New frmSaleContract
            Return f.Edit(cont)
        End Using
    End Function

    ''' <summary>
    ''' No report is defined for this type. LoadReport gives Nothing and PrePrint gives False.
    ''' </summary>
    Public Overrides Function LoadReport(doc As Contract) As services.Reporting.frmReport
        Return Nothing
    End Function

    Public Overrides Function PrePrint(doc As Contract) As Boolean
        Return False
    End Function
End Class
