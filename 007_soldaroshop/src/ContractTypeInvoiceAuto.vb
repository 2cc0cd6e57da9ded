' Contract type 31, which checks access, stamps new contracts, then edits them with the primary
' invoice form.
Imports soldaro.pos

Public Class ContractTypeInvoiceAuto
    Inherits ContractTypeInvoicePrimary

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 31
        End Get
    End Property

    Public Overrides Function Config(ord As Order, cont As Contract) As Boolean
        ' The right key is built from ID, so here it is "contract_31"; any value other than
        ' "Create" stops configuration.
        If Rights.GetRight("contract_" & ID) <> "Create" Then
            lordetra.ui.UI.Warning("Нет доступа", Nothing)
            Return False
        End If


        If cont.IsNew Then
            cont.Outputed = Now
            cont.Assign = 0
        End If

        Dim f As frmContractTypeInvoicePrimary = New frmContractTypeInvoicePrimary()
        If Not f.EditContract(cont) Then
            Return False
        End If

        ' For an unsigned contract, the result is whatever SetSigned(False) reports instead of
        ' True.
        If Not cont.IsSigned Then
            Return cont.SetSigned(False)
        End If

        Return True
    End Function

    Public Overrides ReadOnly Property CanInternalBalance As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Договор поставки автомобилей"
        End Get
    End Property
End Class
