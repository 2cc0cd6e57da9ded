''' <summary>Report windows of the shop: ReportNewForm lets modules prepare each new report window (e.g. its mail senders).</summary>
Public Module PrintingModule
    Public Event ReportNewForm(f As soldaro.services.Reporting.frmReport)

    Public Function NewReport() As soldaro.services.Reporting.frmReport
        Dim f As New soldaro.services.Reporting.frmReport
        RaiseEvent ReportNewForm(f)
        Return f
    End Function
End Module
