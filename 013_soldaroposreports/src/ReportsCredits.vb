' Adds a "Кредиты" group of three buttons to the primary window's reports ribbon page. Each button
' is enabled by its own right in RefreshRights. Each click handler follows the same sequence: ask
' for a period in frmDateSelector; on OK, build "begin" and "end" parameters; load the matching
' .rpt file with the program session; show it as an MDI child of the primary window. The three
' handlers differ only in the report file, which groups the credits by division, by bank or by
' employee.
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon

Public Class ReportsCredits
    Inherits ReportDefinition

    Dim grdService As New RibbonPageGroup("Кредиты") With {.ShowCaptionButton = False}

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "rep_credits"
        End Get
    End Property

    Dim WithEvents btnRepZPQuick As New BarButtonItem With {.Caption = "Реестр по отделам",
                                           .RibbonStyle = RibbonItemStyles.SmallWithText,
                                           .Hint = "Реестр оформленных кредитов в разрезе отдела"}

    Dim WithEvents btnRepPerBank As New BarButtonItem With {.Caption = "Реестр по банкам",
                                       .RibbonStyle = RibbonItemStyles.SmallWithText,
                                       .Hint = "Реестр оформленных кредитов в разрезе кредитного учреждения"}

    Dim WithEvents btnRepPerMan As New BarButtonItem With {.Caption = "Реестр по сотрудникам",
                                       .RibbonStyle = RibbonItemStyles.SmallWithText,
                                       .Hint = "Реестр оформленных кредитов в разрезе сотрудника"}

    ''' <summary>
    ''' Buttons are linked to the group before the group is added to the ribbon page, so the group
    ''' appears already filled.
    ''' </summary>
    Public Overrides Sub Initialise()
        grdService.ItemLinks.Add(btnRepZPQuick)
        grdService.ItemLinks.Add(btnRepPerBank)
        grdService.ItemLinks.Add(btnRepPerMan)
        soldaro.pos.Program.PrimaryWindow.ripReports.Groups.Add(grdService)
    End Sub

    ''' <summary>
    ''' Each button has a separate right, so a user may see some registries enabled and others
    ''' disabled.
    ''' </summary>
    Public Overrides Sub RefreshRights()
        Me.btnRepZPQuick.Enabled = soldaro.pos.Rights.GetRight("rep_credit_perdevision")
        Me.btnRepPerBank.Enabled = soldaro.pos.Rights.GetRight("rep_credit_perbank")
        Me.btnRepPerMan.Enabled = soldaro.pos.Rights.GetRight("rep_credit_perman")
    End Sub

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Кредиты"
        End Get
    End Property

    Private Sub btnRepZPQuick_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRepZPQuick.ItemClick
        Dim f As New frmDateSelector
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Pending window messages are processed so the closed dialog is repainted away before
            ' the report starts loading.
            System.Windows.Forms.Application.DoEvents()
            Dim r As New services.Reporting.frmReport
            Dim v As New Collection
            ' Formatting to a short date and parsing back with CDate drops the time part. For
            ' example, a Begin at 14:30 becomes midnight of the same day, so the period starts at
            ' the day's first moment.
            v.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("begin", CDate(f.Begin.ToShortDateString)))
            ' The end date is given the time 23:59:59 so that credits issued during the last
            ' selected day are included. For example, End at 09:00 on some day becomes 23:59:59 of
            ' that day.
            v.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("end", CDate(f.End.ToShortDateString & " 23:59:59")))
            r.LoadReport(".\reports\repReportCreditsByDevision.rpt", soldaro.pos.Program.Session, v)
            r.MdiParent = soldaro.pos.Program.PrimaryWindow
            r.Show()
        End If
        ' The dialog is disposed whether the user confirmed or cancelled, because ShowDialog does
        ' not dispose the form on close.
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Same flow as the division registry, but with the bank-grouped report file.
    ''' </summary>
    Private Sub btnRepPerBank_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRepPerBank.ItemClick
        Dim f As New frmDateSelector
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            System.Windows.Forms.Application.DoEvents()
            Dim r As New services.Reporting.frmReport
            Dim v As New Collection
            v.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("begin", CDate(f.Begin.ToShortDateString)))
            v.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("end", CDate(f.End.ToShortDateString & " 23:59:59")))
            r.LoadReport(".\reports\repReportCreditsByBank.rpt", soldaro.pos.Program.Session, v)
            r.MdiParent = soldaro.pos.Program.PrimaryWindow
            r.Show()
        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Same flow again, with the report grouped by employee.
    ''' </summary>
    Private Sub btnRepPerMan_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRepPerMan.ItemClick
        Dim f As New frmDateSelector
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            System.Windows.Forms.Application.DoEvents()
            Dim r As New services.Reporting.frmReport
            Dim v As New Collection
            v.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("begin", CDate(f.Begin.ToShortDateString)))
            v.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("end", CDate(f.End.ToShortDateString & " 23:59:59")))
            r.LoadReport(".\reports\repReportCreditsByManager.rpt", soldaro.pos.Program.Session, v)
            r.MdiParent = soldaro.pos.Program.PrimaryWindow
            r.Show()
        End If
        f.Dispose()
    End Sub

End Class
