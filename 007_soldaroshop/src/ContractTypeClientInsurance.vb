' Defines a contract type that inherits ContractTypeBalanced and overrides only fixed answers and
' one editing path. Every capability check is refused. The type can be configured only for a
' contract that is not tied to an order, and that path opens an editing form. It supplies no
' report and no pre-print step, and it reports a constant ID, name and application kind.
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls

Imports soldaro.services
Imports soldaro.services.PARAM
Imports soldaro.tasks

Imports soldaro.services.binders.SimpleBind
Imports soldaro.services.Reporting

Public Class ContractTypeClientInsurance
    Inherits ContractTypeBalanced

    Public Sub New()
        MyBase.New()
    End Sub


#Region "CanCancel"


    ''' <summary>
    ''' All three CheckCapability overloads return False whatever the argument, so no client, order
    ''' or ware document passes this check for this type.
    ''' </summary>
    Public Overrides Function CheckCapability(ByRef cl As Client) As Boolean
        Return False
    End Function

    Public Overrides Function CheckCapability(ByRef ord As Order) As Boolean
        Return False
    End Function

    Public Overrides Function CheckCapability(ByRef cl As WareDocument) As Boolean
        Return False
    End Function
#End Region

#Region "Configure"


    Public Overrides ReadOnly Property CanConfig() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Returns False when an order is passed, so only a standalone contract is edited. A new
    ''' contract gets Outputed stamped with the current date and time before the form opens, and the
    ''' result is whatever EditContract reports.
    ''' </summary>
    Public Overrides Function Config(ord As Order, cont As Contract) As Boolean
        If ord IsNot Nothing Then Return False
        If cont.IsNew Then
            cont.Outputed = Now
        End If

        Dim frm As New frmContractClientInsurance()
        Return frm.EditContract(cont)
    End Function
#End Region


    Public Overrides ReadOnly Property ContractApplication() As ContractType.ContractApplications
        Get
            Return ContractApplications.caRealisationManual
        End Get
    End Property

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 403
        End Get
    End Property

    ''' <summary>
    ''' Returning Nothing here and False from PrePrint means this type offers no report form and no
    ''' pre-print step.
    ''' </summary>
    Public Overrides Function LoadReport(ByVal doc As Contract) As frmReport

        Return Nothing

    End Function

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Страхование клиентов"
        End Get
    End Property

    Public Overrides Function PrePrint(ByVal doc As Contract) As Boolean
        Return False
    End Function

End Class
