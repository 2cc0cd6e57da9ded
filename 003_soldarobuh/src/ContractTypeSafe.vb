' Defines the contract type with ID 144 in the finance group, applied to bank operations and tied
' to one fixed client ID. Only that client passes the capability check, and orders and ware
' documents never do. Config pre-fills new contracts with that client before opening the edit
' form.
Imports soldaro.shop

Public Class ContractTypeSafe
    Inherits ContractType

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 144
        End Get
    End Property

    Public Overrides ReadOnly Property Group As String
        Get
            Return "Финансы"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Сейф"
        End Get
    End Property

    Public Overrides ReadOnly Property ContractApplication As ContractApplications
        Get
            Return ContractApplications.Bank
        End Get
    End Property

    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property CanInternalBalance As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Function CheckCapability(ByRef cl As Client) As Boolean
        ' Capability is granted solely by a match on that client ID.
        Return cl.ID = 142868
    End Function

    Public Overrides Function CheckCapability(ByRef ord As Order) As Boolean
        Return False
    End Function

    Public Overrides Function CheckCapability(ByRef cl As WareDocument) As Boolean
        Return False
    End Function

    Public Overrides Function Config(ord As Order, cont As Contract) As Boolean
        ' Contracts of this type cannot be configured from an order. Returning False here ends the
        ' call before the form opens.
        If ord IsNot Nothing Then Return False
        With cont
            ' Only new contracts get these defaults, so editing an existing contract keeps its
            ' client, getter and output date.
            If .IsNew Then
                .Client = 142868
                .Getter = 142868
                .Outputed = Now
            End If
        End With
        Return New frmContractTypeSafe().Edit(cont)
    End Function

    ''' <summary>
    ''' This type has no print report, so callers receive Nothing, and PrePrint always returns
    ''' False.
    ''' </summary>
    Public Overrides Function LoadReport(doc As Contract) As soldaro.services.Reporting.frmReport
        Return Nothing
    End Function

    Public Overrides Function PrePrint(doc As Contract) As Boolean
        Return False
    End Function

End Class
