''' <summary>
''' Specializes ContractPerPeriod by overriding just its identifier and display name with fixed
''' constants, so everything else comes from the base class.
''' </summary>
Public Class ContractPerSale
    Inherits ContractPerPeriod

    ''' <summary>Итендификатор типа контракта</summary>
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 1
        End Get
    End Property

    ''' <summary>Наименование контракта</summary>
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Конкурсные поставки (тендеры)"
        End Get
    End Property

End Class
