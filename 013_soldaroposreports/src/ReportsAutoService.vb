' Adds a ribbon group holding two report buttons to the primary window's reports page, enables
' each button from its own right, and opens the matching report when a button is clicked.
' Initialise links the buttons into the group before attaching the group, and RefreshRights sets
' their enabled state. One button shows a worker-selection dialog modally, which builds its own
' report. The other asks for a date range and opens a report as an MDI child of the primary
' window.
Imports DevExpress.XtraBars
Imports Soldaro.POS
Imports Soldaro.Services.Reporting

Public Class ReportsAutoService
    Inherits ReportDefinition

    Public Overrides ReadOnly Property ID As String
        Get
            Return "rep_autoservise"
        End Get
    End Property

    Private grdService As New DevExpress.XtraBars.Ribbon.RibbonPageGroup("Автосервис") With {.ShowCaptionButton = False}
    Private WithEvents btnRepZPQuick As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Оборот по сотруднику", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, .Hint = ""}
    Private WithEvents ReportAutocentrPerGoodType As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Оборот по типам товаров", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, .Hint = ""}

    ''' <summary>
    ''' Both links go into the group before the group is attached to the page.
    ''' </summary>
    Public Overrides Sub Initialise()
        grdService.ItemLinks.Add(btnRepZPQuick)
        grdService.ItemLinks.Add(ReportAutocentrPerGoodType)
        pos.Program.PrimaryWindow.ripReports.Groups.Add(grdService)
    End Sub

    ''' <summary>
    ''' Each button follows a separate right key, so one report can be available while the other is
    ''' not.
    ''' </summary>
    Public Overrides Sub RefreshRights()
        btnRepZPQuick.Enabled = Rights.GetRight("rep_as_worksperworker")
        ReportAutocentrPerGoodType.Enabled = Rights.GetRight("rep_as_oborotpergoottype")
    End Sub

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Автосервис"
        End Get
    End Property


    ''' <summary>
    ''' ShowDialog blocks until the dialog closes, so Dispose runs only after the dialog has
    ''' launched its report or been cancelled.
    ''' </summary>
    Private Sub btnRepZPQuick_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRepZPQuick.ItemClick
        Dim frm As New frmServicePerWorker
        frm.ShowDialog(pos.Program.PrimaryWindow)
        frm.Dispose()
    End Sub

    Private Sub ReportAutocentrPerGoodType_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ReportAutocentrPerGoodType.ItemClick
        Dim dp As New frmDateSelector
        ' The report opens only when the dialog returns OK, but dp is disposed in either case.
        If dp.ShowDialog() = DialogResult.OK Then
            Application.DoEvents()
            Dim rep As New frmReport
            Dim agrs As New Collection
            ' Going through ToShortDateString drops the time, so begin is midnight; end gets
            ' 23:59:59 so the whole last day counts, e.g. an End of 5 March 14:20 becomes 5 March
            ' 23:59:59.
            agrs.Add(New frmReport.ReportSettings.ReportParams("begin", CDate(dp.Begin.ToShortDateString)))
            agrs.Add(New frmReport.ReportSettings.ReportParams("end", CDate(dp.End.ToShortDateString + " 23:59:59")))

            With rep
                ' The path is relative, so it resolves against the process's current directory.
                .LoadReport(".\reports\repReportAutocentrPerGoodType.rpt", pos.Program.Session, agrs)
                .MdiParent = pos.Program.PrimaryWindow
                .Show()
            End With
        End If
        dp.Dispose()
    End Sub
End Class
