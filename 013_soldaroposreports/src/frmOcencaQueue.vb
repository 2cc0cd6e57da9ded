' Asks for a date range, then closes itself and opens the queue report for that range inside the
' main window; Load presets the current calendar year.
Imports soldaro.pos, soldaro.services.Reporting

Public Class frmOcencaQueue


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
        ' Lets the closed dialog disappear from the screen before the report starts loading.
        Application.DoEvents()

        Dim rpt As New frmReport
        Dim rparams As New Collection()

        rparams.Add(New frmReport.ReportSettings.ReportParams("begin", CDate(calBegin.Value.ToShortDateString)))
        ' Adding 23:59:59 keeps every record from the last chosen day inside the range.
        rparams.Add(New frmReport.ReportSettings.ReportParams("end", CDate(calEnd.Value.ToShortDateString + " 23:59:59")))

        With rpt
            .LoadReport(".\reports\repReportOcencaReportQueue.rpt", Program.Session, rparams)
            .MdiParent = pos.Program.PrimaryWindow
            .Show()
        End With

    End Sub

    Private Sub frmOcencaSMAO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        calBegin.Value = CDate("01.01." & Today.Year)
        calEnd.Value = CDate("31.12." & Today.Year)
    End Sub
End Class
