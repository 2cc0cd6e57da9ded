' Handles ribbon button clicks of the main shell by opening the matching forms inside
' PrimaryWindow. Three display patterns recur: single-instance MDI children kept in fields and
' recreated only after disposal, fresh MDI children on every click, and modal dialogs owned by
' PrimaryWindow. Some forms are instead handed control through their own opening method. One
' handler runs an acquiring terminal totals comparison and prints its slip on the device's cash
' register, and the Journals region checks access rights before showing order documents and
' contracts.
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.Dock

Imports soldaro.pos

Imports soldaro.device.client

Imports System.Windows.Forms

Imports DevExpress.XtraBars


Imports lordetra.ui

Imports soldaro.services

Partial Public Class connector
    Inherits classEmptyJournal

    Private Sub TestZone()
        Dim g As New GoodData(30346)
    End Sub

    ''' <summary>
    ''' Single-instance pattern: the form in f is reused while alive, and one that was closed and
    ''' disposed is replaced. Activate then brings the existing or new window to the front either
    ''' way.
    ''' </summary>
    Private Sub btnAutoColors_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAutoColors.ItemClick
        If f Is Nothing OrElse f.IsDisposed = True Then
            f = New frmAutoColors
            With f
                .MdiParent = PrimaryWindow
                .Show()
            End With
        End If
        f.Activate()
    End Sub

    ''' <summary>
    ''' The same reuse-or-recreate pattern applies, keeping the cash register problems window in
    ''' c_problems.
    ''' </summary>
    Private Sub btnKKMProblems_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKKMProblems.ItemClick
        If c_problems Is Nothing OrElse c_problems.IsDisposed = True Then
            c_problems = New frmCashProblems
            With c_problems
                .MdiParent = PrimaryWindow
                .Show()
            End With
        End If
        c_problems.Activate()
    End Sub

    ''' <summary>
    ''' Runs the totals comparison on the acquiring terminal of the current devision through the
    ''' Equaring GUI. A successful result is expected to carry the slip text under the Cheque
    ''' parameter.
    ''' </summary>
    Private Sub btnAcquaringCompareTotals_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAcquaringCompareTotals.ItemClick
        Dim r = Equaring.DoCompareGUI(DevisionServices.GetEquaringTerminal)
        If r.IsOK Then
            Dim cheque As String = r.Params("Cheque")
            ' A KKM value above zero marks a cash register assigned to the current device, and the
            ' slip is printed there. If printing reports failure, or no register is assigned, the
            ' slip text is shown in an alert instead so the user still sees it.
            If DevisionServices.CurrentDevice.KKM > 0 Then
                Dim c As New Cash(DevisionServices.CurrentDevice.KKM)
                Dim kkm As New OnlineKKM(c.EntryPoint)
                Dim z = kkm.PrintSlip(cheque)
                If Not z.IsOk Then
                    UI.Alert(cheque)
                End If
            Else
                UI.Alert(cheque)
            End If
        Else
            ' The terminal's result code and description are appended to the message, separated by
            ' colons.
            UI.Error("Ошибка при сверке итогов: " & r.Code & ": " & r.Description)
        End If
    End Sub

    Private Sub btnBankEquaringBankCompare_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBankEquaringBankCompare.ItemClick
        ' Unlike the single-instance handlers, nothing is kept in a field, so each click opens
        ' another comparison window.
        Dim f As New frmAcquaringCompare
        With f
            .MdiParent = PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnRevPlaces_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRevPlaces.ItemClick
        ' Modal: the handler waits here until the places dialog is closed.
        Dim f As New frmPlaces
        f.ShowDialog(PrimaryWindow)
    End Sub

    Private Sub btnRevWizard_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRevWizard.ItemClick
        Dim f As New frmRevisionWizard
        f.ShowDialog(PrimaryWindow)
    End Sub

    Private Sub btnRevJournal_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRevJournal.ItemClick
        ' Display is left to OpenJournal; this handler does not attach the form to PrimaryWindow.
        Dim f As New frmRevisionJournal
        f.OpenJournal()
    End Sub

    Private Sub btn_Marks_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn_Marks.ItemClick
        ' With New creates an unnamed instance, so no reference is kept after Show and each click
        ' adds another car marks window.
        With New frmCarMarks
            .MdiParent = PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btn_Cars_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn_Cars.ItemClick
        With New frmCars
            .MdiParent = PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btn_CarScheme_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn_CarScheme.ItemClick
        ' The schemes dialog is modal, unlike the marks and cars windows above, which stay open
        ' beside other work.
        With New frmCarSchemes
            .ShowDialog(PrimaryWindow)
        End With
    End Sub

    Private Sub btnAcquaringRecords_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAcquaringRecords.ItemClick
        Dim f As New frmAcquaringRecords
        With f
            .MdiParent = PrimaryWindow
            .Show()
        End With
    End Sub
    Private Sub btnCompareActJournal_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCompareActJournal.ItemClick
        Dim f As New frmClientCompareActs
        With f
            .MdiParent = PrimaryWindow
            .Show()
        End With
    End Sub
    Private Sub btnNewComapreAct_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNewComapreAct.ItemClick
        ' Modal wizard for a new compare act, owned by UI.PrimaryWindow.
        Dim w As New frmClientCompareActWizard
        w.ShowDialog(UI.PrimaryWindow)
    End Sub
    Private Sub btn_CompareActStates_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn_CompareActStates.ItemClick
        Dim f As New frmClientCompareState
        With f
            .MdiParent = PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnBrandings_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBrandings.ItemClick
        ' Display is handled by ShowBrandings on the new form.
        Dim f As New frmBrandings
        f.ShowBrandings()
    End Sub

    ''' <summary>
    ''' Single-instance window kept in c_workgraph, recreated only after it has been disposed.
    ''' </summary>
    Private Sub btnPlansGraph_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPlansGraph.ItemClick
        If c_workgraph Is Nothing OrElse c_workgraph.IsDisposed = True Then
            c_workgraph = New frmWorkGraph
            With c_workgraph
                .MdiParent = PrimaryWindow
                .Show()
            End With
        End If
        c_workgraph.Activate()
    End Sub

    Private Sub btnGoodCatalog_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnGoodCatalog.ItemClick

        ' The devision override is set only when the catalog is created. A catalog that stays open
        ' keeps the devision that was current at creation, even if the current devision changes
        ' later.
        If (c_goodcatalog Is Nothing) OrElse (c_goodcatalog.IsDisposed = True) Then
            c_goodcatalog = New frmCatalog
            With c_goodcatalog
                .CtrlBrowserGoods1.OverrrideDevision = DevisionServices.CurrentDevision
                .MdiParent = PrimaryWindow
                .Show()
            End With
        End If
        c_goodcatalog.Activate()
    End Sub

    Private Sub btnBankEquaringToCont_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBankEquaringToCont.ItemClick
        Dim f As New frmEquaringAddPaymentToContract
        f.ShowDialog(PrimaryWindow)
    End Sub

    Private Sub btnDocumentFlow_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDocumentFlow.ItemClick
        ' The document control form is started through InitController, which takes over its
        ' display.
        Dim c As New frmDocumentControl
        c.InitController()
    End Sub

    Private Sub btnRemoteSales_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRemoteSales.ItemClick
        ' Single-instance remote sales window; the constructor call with empty parentheses is the
        ' same as the other parameterless New calls.
        If c_remotessales Is Nothing OrElse c_remotessales.IsDisposed = True Then
            c_remotessales = New frmRemoteSales()
            With c_remotessales
                .MdiParent = PrimaryWindow
                .Show()
            End With
        End If
        c_remotessales.Activate()
    End Sub

    Private Sub btnMaterialsDict_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMaterialsDict.ItemClick
        Dim f As New frmMaterials
        With f
            .MdiParent = PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnDamagedCatalog_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDamagedCatalog.ItemClick
        Dim f As New frmDamageCatalog
        With f
            .MdiParent = PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnKKMS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKKMS.ItemClick
        ' Modal list of cash registers owned by PrimaryWindow.
        Dim f As New frmKKMs
        f.ShowDialog(PrimaryWindow)
    End Sub

    Private Sub btnClientCards_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClientCards.ItemClick
        ' The three client card windows below each keep their own field and follow the same
        ' reuse-or-recreate pattern.
        If c_ccards Is Nothing OrElse c_ccards.IsDisposed = True Then
            c_ccards = New frmCards
            With c_ccards
                .MdiParent = PrimaryWindow
                .Show()
            End With
        End If
        c_ccards.Activate()
    End Sub

    Private Sub btnClientCardsOps_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClientCardsOps.ItemClick
        If c_ccardsops Is Nothing OrElse c_ccardsops.IsDisposed = True Then
            c_ccardsops = New frmCardOperations
            With c_ccardsops
                .MdiParent = PrimaryWindow
                .Show()
            End With
        End If
        c_ccardsops.Activate()
    End Sub

    Private Sub btnClientCardsSett_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClientCardsSett.ItemClick
        If c_ccardset Is Nothing OrElse c_ccardset.IsDisposed = True Then
            c_ccardset = New frmCardSettings
            With c_ccardset
                .MdiParent = PrimaryWindow
                .Show()
            End With
        End If
        c_ccardset.Activate()
    End Sub

    Private Sub btnCardsSegSett_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCardsSegSett.ItemClick
        If c_cardsegset Is Nothing OrElse c_cardsegset.IsDisposed = True Then
            c_cardsegset = New frmSegSettings
            With c_cardsegset
                .MdiParent = PrimaryWindow
                .Show()
            End With
        End If
        c_cardsegset.Activate()
    End Sub

    Private Sub btnWorkCalendar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnWorkCalendar.ItemClick
        ' Variant of the single-instance pattern: Activate is called only for an existing window,
        ' because Show already activates a newly created one.
        If c_calend Is Nothing OrElse c_calend.IsDisposed = True Then
            c_calend = New frmWorkCalendar
            With c_calend
                .MdiParent = PrimaryWindow
                .Show()
            End With
        Else
            c_calend.Activate()
        End If
    End Sub

    Private Sub btnExpress_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExpress.ItemClick
        ' IsDisposed() with parentheses reads the same property as IsDisposed in the other
        ' handlers.
        If (c_qs Is Nothing OrElse c_qs.IsDisposed()) Then
            c_qs = New frmQuickServiceJournal
            With c_qs
                .MdiParent = PrimaryWindow
                .Show()
            End With
        Else
            c_qs.Activate()
        End If
    End Sub

    Private Sub btnExpressPartners_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExpressPartners.ItemClick
        If (c_parts Is Nothing OrElse c_parts.IsDisposed()) Then
            c_parts = New frmQuickServicePartners
            With c_parts
                .MdiParent = PrimaryWindow
                .Show()
            End With
        Else
            c_parts.Activate()
        End If
    End Sub

    Private Sub btnExpressPartnersPays_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExpressPartnersPays.ItemClick
        If (c_partpays Is Nothing OrElse c_partpays.IsDisposed()) Then
            c_partpays = New frmQSPartnerPays
            With c_partpays
                .MdiParent = PrimaryWindow
                .Show()
            End With
        Else
            c_partpays.Activate()
        End If
    End Sub

    Private Sub btnPresentCards_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPresentCards.ItemClick
        ' Gift card window, kept as a single instance in c_pres_cards.
        If c_pres_cards Is Nothing OrElse c_pres_cards.IsDisposed = True Then
            c_pres_cards = New frmPresentCards
            With c_pres_cards
                .MdiParent = PrimaryWindow
                .Show()
            End With
        End If
        c_pres_cards.Activate()
    End Sub

#Region "Journals"

    Private Sub ShowOrderDocuments()
        ' Access is refused only when the right equals exactly "no"; any other value lets the
        ' journal open.
        If Rights.GetRight("shop_orderdocs") = "no" Then
            UI.Warning("Нет доступа")
            Return
        End If
        ' Show is called on every request, not only after creation, so an existing instance that
        ' is hidden becomes visible again before Activate brings it forward.
        If (c_orderdocs Is Nothing OrElse c_orderdocs.IsDisposed = True) Then
            c_orderdocs = New frmOrderDocuments
            With c_orderdocs
                .MdiParent = PrimaryWindow
            End With
        End If
        c_orderdocs.Show()
        c_orderdocs.Activate()
    End Sub
    Private Sub ShowContracts()
        ' This is the reverse of the rule in ShowOrderDocuments: the contracts journal opens only
        ' when the right equals exactly "True", and any other value is refused.
        If Rights.GetRight("cont_all") <> "True" Then
            UI.Warning("Нет доступа")
            Return
        End If
        If (c_contracts Is Nothing OrElse c_contracts.IsDisposed = True) Then
            c_contracts = New frmContracts
            With c_contracts
                .MdiParent = PrimaryWindow
            End With
        End If
        c_contracts.Show()
        c_contracts.Activate()
    End Sub

    Private Sub ShowBankInvoices()
        ' The bank journal follows the same reuse, Show and Activate sequence, with no rights
        ' lookup before it.
        If (c_bankinvoices Is Nothing OrElse c_bankinvoices.IsDisposed = True) Then
            c_bankinvoices = New frmBankIOJournal
            With c_bankinvoices
                .MdiParent = PrimaryWindow
            End With
        End If
        c_bankinvoices.Show()
        c_bankinvoices.Activate()
    End Sub

#End Region
End Class
