' Builds a date range from two calendar controls and opens a report window inside the main window,
' passing that range as the "begin" and "end" parameters. When the form loads, the range defaults
' to the current calendar year.
Imports soldaro.services.Reporting.frmReport.ReportSettings

Public Class frmOcencaReports

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The form closes first, and DoEvents lets the close finish before the report loads.
        Me.Close()
        Application.DoEvents()
        Dim rep As New soldaro.services.Reporting.frmReport
        Dim params As New Collection
        ' Converting through ToShortDateString and back to a date drops the time of day, so the
        ' range starts at midnight.
        params.Add(New ReportParams("begin", CDate(Me.calBegin.Value.ToShortDateString)))
        ' Appending 23:59:59 makes the last selected day count in full: for example, 31.12 becomes
        ' 31.12 at 23:59:59.
        params.Add(New ReportParams("end", CDate(Me.calEnd.Value.ToShortDateString & " 23:59:59")))
        With rep
            .LoadReport(".\reports\repReportOcencaReportList.rpt", soldaro.pos.Program.Session, params)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub frmOcencaSMAO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.calBegin.Value = CDate("01.01." & Today.Year)
        Me.calEnd.Value = CDate("31.12." & Today.Year)
    End Sub
End Class
