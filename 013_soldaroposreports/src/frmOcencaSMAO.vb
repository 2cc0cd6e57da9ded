' Asks for a date range, then closes itself and opens the SMAO report inside the main window,
' passing the begin and end dates as report parameters.
Imports soldaro.pos, soldaro.services.Reporting

Public Class frmOcencaSMAO

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
        Application.DoEvents()

        Dim rpt As New frmReport
        Dim rparams As New Collection()

        ' ToShortDateString followed by CDate drops the time part, so the range starts at midnight
        ' of the chosen day.
        rparams.Add(New frmReport.ReportSettings.ReportParams("begin", CDate(calBegin.Value.ToShortDateString)))
        rparams.Add(New frmReport.ReportSettings.ReportParams("end", CDate(calEnd.Value.ToShortDateString + " 23:59:59")))

        With rpt
            .LoadReport(".\reports\repReportOcencaSMAO.rpt", Program.Session, rparams)
            .MdiParent = pos.Program.PrimaryWindow
            .Show()
        End With

    End Sub

    Private Sub frmOcencaSMAO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The default range runs from 1 January to 31 December of the current year.
        calBegin.Value = CDate("01.01." & Today.Year)
        calEnd.Value = CDate("31.12." & Today.Year)
    End Sub
End Class
