''' <summary>
''' Sole trader client type (type 5, as ContractTypeInDolg and frmClientCompareActWizard name it),
''' edited in frmClientIP.
''' </summary>
Public Class ClientTypeIP
    Inherits ClientType

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 5
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Индивидуальный предприниматель"
        End Get
    End Property

    Public Overrides ReadOnly Property ContractMode As ContractModes
        Get
            Return ContractModes.need
        End Get
    End Property

    Public Overrides Function EditClient(ByRef c As Client) As Boolean
        Return New frmClientIP().Edit(c)
    End Function
End Class
