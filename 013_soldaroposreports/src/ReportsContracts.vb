' Adds a "Договора" group with one button to the primary window's reports ribbon page. Initialise
' attaches the group and its button. RefreshRights enables the button from the
' rep_contract_state_paygraph right. A click opens the payment-terms contract report as an MDI
' child of the primary window, passing only the session and no parameters.
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon

Public Class ReportsContracts
    Inherits ReportDefinition

    Dim grdService As New RibbonPageGroup("Договора") With {.ShowCaptionButton = False}

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "contracts"
        End Get
    End Property

    Dim WithEvents btnRepZPQuick As New BarButtonItem With {.Caption = "Условия оплаты",
                                           .RibbonStyle = RibbonItemStyles.SmallWithText,
                                           .Hint = "Реестр договоров с по условиям оплаты"}

    Public Overrides Sub Initialise()
        soldaro.pos.Program.PrimaryWindow.ripReports.Groups.Add(grdService)
        grdService.ItemLinks.Add(btnRepZPQuick)
    End Sub

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Договора"
        End Get
    End Property

    Public Overrides Sub RefreshRights()
        ' Initialise sets no Enabled state, so the button keeps its default until RefreshRights
        ' runs.
        Me.btnRepZPQuick.Enabled = soldaro.pos.Rights.GetRight("rep_contract_state_paygraph")
    End Sub

    Private Sub btnRepZPQuick_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRepZPQuick.ItemClick
        Dim r As New services.Reporting.frmReport
        ' Unlike the credit reports, no date range is asked for; the report receives only the
        ' session.
        r.LoadReport(".\reports\repContractsStateGraphic.rpt", soldaro.pos.Program.Session)
        r.MdiParent = soldaro.pos.Program.PrimaryWindow
        r.Show()
    End Sub
End Class
