''' <summary>Base of the contracts for works on a client's car (repair, inspection): created from an order, printed with their report.</summary>
Public MustInherit Class ContractForWorks
    Inherits ContractType

    Public Sub New()
        Handlers()
    End Sub

    ''' <summary>Where a type attaches its handlers to the order and document events.</summary>
    Public Overridable Sub Handlers()
    End Sub

    Public Overrides ReadOnly Property Group As String = "Работы"
    Public Overrides ReadOnly Property ContractApplication As ContractApplications = ContractApplications.caWorks
    Public Overrides ReadOnly Property CanConfig As Boolean = True

    Public Overrides Function Config(ord As Order, cont As Contract) As Boolean
        If soldaro.pos.Rights.GetRight("contract_" & CStr(ID)) <> "Create" Then
            UI.Warning("Нет доступа", Nothing)
            Return False
        End If
        If cont.IsNew Then cont.Getter = cont.Client
        Return (New frmContractTypeWorks).EditContract(ord, cont)
    End Function

    Public Overrides Function LoadReport(doc As Contract) As soldaro.services.Reporting.frmReport
        Dim rep As New soldaro.services.Reporting.frmReport()
        Dim pars As New Collection From {New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("cont", doc.ID)}
        rep.LoadReport(".\reports\repContractWorks.rpt", Program.Session, pars)
        Return rep
    End Function

    Public Overrides Function PrePrint(doc As Contract) As Boolean
        Return True
    End Function
End Class
