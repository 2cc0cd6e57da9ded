Imports System.Net.Mail
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraBars
Imports soldaro.device.client
Imports System.Runtime.InteropServices
Imports Xceed.Editors
Imports System.Runtime.CompilerServices
Imports soldaro.pos
Imports soldaro.store

Partial Public Class connector
    Inherits soldaro.pos.classEmptyJournal

    ''' <summary>
    ''' Each button's Tag holds the journal or document type it opens, and its right key is a fixed
    ''' prefix plus that type's ID. A button is enabled only when the right's string is exactly
    ''' "True". Assignments later in this method override earlier ones for the same control: the
    ''' final state of btnBrandings is set by the "branding_edit" right, and that of
    ''' btnWareCheckJournal by "wh_check_access".
    ''' </summary>
    Private Sub RightsRefresh()
        '+++ права на журналы i доки
        For Each btn In buttons_waredocsjournals
            Dim Journal As WareIOJournal = btn.Tag
            btn.Enabled = Rights.GetRight("ware_journal_" & Journal.ID) = "True"
        Next

        For Each btn In buttons_waredocs
            Dim docType As WareIODocument = btn.Tag
            btn.Enabled = Rights.GetRight("wh_doc_" & docType.ID) = "True"
        Next

        For Each btn In buttons_endsjouarnals
            Dim Journal As WareEndsJournal = btn.Tag
            btn.Enabled = Rights.GetRight("ends_goods" & Journal.ID) = "True"
        Next

        Dim flAddOtherRealizations As Boolean = False
        ' flAddOtherRealizations becomes True once any order-type button is enabled. For example,
        ' with three order types where only one right returns "True", the shared "other
        ' realizations" button is still enabled. It stays disabled only if every order type is
        ' denied or none exist.
        For Each btn In buttons_ordertypes
            Dim OrdType As OrderType = btn.Tag
            btn.Enabled = Rights.GetRight("ordertype_" & OrdType.ID) = "True"
            If btn.Enabled = True Then flAddOtherRealizations = True
        Next
        btnAddOtherRealizationsTypes.Enabled = flAddOtherRealizations

        btnFirms.Enabled = Rights.GetRight("sh_orgsdic") = "True"
        btnShops.Enabled = btnFirms.Enabled
        btnBrandings.Enabled = btnFirms.Enabled
        btnBankEquaring.Enabled = Rights.GetRight("cont_equarings") = "True"
        btnBankEquaringBankCompare.Enabled = Rights.GetRight("acq_comparebank") = "True"
        btnBankCredits.Enabled = Rights.GetRight("cont_credits") = "True"
        btnRozn.Enabled = Rights.GetRight("cont_rozn") = "True"
        btnContracts.Enabled = Rights.GetRight("cont_all") = "True"

        ' These rights are assigned straight to Enabled, so the returned string goes through
        ' Visual Basic's implicit String-to-Boolean conversion instead of the "True" comparison
        ' used elsewhere.
        btnOrderDocuments.Enabled = Rights.GetRight("sd_access")
        btnMultyDoc.Enabled = Rights.GetRight("sd_pack")

        grpFinance.Enabled = Rights.GetRight("finance_group") = "True"

        btnKKMIncash.Enabled = Rights.GetRight("kkm_incash") = "True"
        btnKKMNewIncass.Enabled = Rights.GetRight("kkm_create_incass") = "True"
        btnKKMSummary.Enabled = Rights.GetRight("kkm_info") = "True"
        btnKKMZ.Enabled = Rights.GetRight("kkm_zs") = "True"
        btnGoodCatalog.Enabled = Rights.GetRight("prd_catalog") = "True"
        ' Unlike the "True" checks, this right counts as granted for any value except "no". The
        ' "reclam_journal" and "rev_journal" rights below follow the same rule.
        btnWareCheckJournal.Enabled = Rights.GetRight("wh_check_delete") <> "no"
        btnClients.Enabled = Rights.GetRight("client_jornal") = "True"
        btnClientBank.Enabled = Rights.GetRight("finance_clientbank")
        ' The finance group's caption button is shown only when the client-bank right is granted.
        grpFinance.ShowCaptionButton = btnClientBank.Enabled
        btnAutoPrice.Enabled = Rights.GetRight("auto_price") = "True"
        btnAutoActions.Enabled = Rights.GetRight("auto_actions") = "True"
        btnAutoCatalog.Enabled = Rights.GetRight("auto_fullcatalog") = "True"
        btnAutoColors.Enabled = Rights.GetRight("auto_colors") = "True"

        btnKKMProblems.Enabled = Rights.GetRight("cash_manageproblems")
        btnAcquaringCompareTotals.Enabled = Rights.GetRight("acq_comptotals") = "True"
        btnAcquaringRecords.Enabled = Rights.GetRight("acq_records") = "True"

        btnReclJournal.Enabled = Rights.GetRight("reclam_journal") <> "no"
        btnRevPlaces.Enabled = Rights.GetRight("rev_places") = "True"
        btnRevWizard.Enabled = Rights.GetRight("rev_wizard") = "True"
        btnRevJournal.Enabled = Rights.GetRight("rev_journal") <> "no"
        btn_Marks.Enabled = Rights.GetRight("car_dic") = "True"
        btn_CarScheme.Enabled = Rights.GetRight("car_dic") = "True"
        btn_Cars.Enabled = Rights.GetRight("car_journal") = "True"
        btnCompareActJournal.Enabled = Rights.GetRight("compare_newact") = "True"
        btnNewComapreAct.Enabled = Rights.GetRight("compare_newact") = "True"
        btn_CompareActStates.Enabled = Rights.GetRight("compare_states") = "True"

        btnBrandings.Enabled = Rights.GetRight("branding_edit") = "True"
        btnBankEquaringToCont.Enabled = Rights.GetRight("acq_paytocont") = "True"

        btnDocumentFlow.Enabled = Rights.GetRight("doc_cancontrol") = "True"
        btnRemoteSales.Enabled = Rights.GetRight("remo_allowout") = "True"
        btnDamagedCatalog.Enabled = Rights.GetRight("damage_catalog") = "True"
        btnKKMS.Enabled = Rights.GetRight("kkms_edit") = "True"

        btnClientCardsSett.Enabled = Rights.GetRight("bon_settings") = "True"
        btnClientCards.Enabled = Rights.GetRight("bon_cards") = "True"
        btnClientCardsOps.Enabled = Rights.GetRight("bon_access") = "True"

        btnCardsSegSett.Enabled = Rights.GetRight("bon_settings") = "True"
        btnPresentCards.Enabled = Rights.GetRight("bon_cards") = "True"

        btnWorkCalendar.Enabled = Rights.GetRight("calend_edit") = "True"
        btnExpress.Enabled = Rights.GetRight("expr_journal") = "True"
        btnExpressPartners.Enabled = Rights.GetRight("expr_priceedit") = "True"
        btnExpressPartnersPays.Enabled = Rights.GetRight("expr_pays") = "True"
        PrimaryWindow.grpDDS.Enabled = Rights.GetRight("dds_manage") = "True"

        ' These X-report buttons depend on whether the current device has a KKM value above zero,
        ' not on a user right.
        btnKKMX.Enabled = CurrentDevice.KKM > 0
        btnKKMZOth.Enabled = CurrentDevice.KKM > 0
        btnCashIO.Enabled = Rights.GetRight("cash_old") = "True"

        btnPlansGraph.Enabled = Rights.GetRight("wrk_shed_worktimes") = "True"
        btnWareCheckJournal.Enabled = Rights.GetRight("wh_check_access") = "True"
        btnKonkursSettings.Enabled = Rights.GetRight("konkurses_access") = "True"

    End Sub

    ''' <summary>
    ''' This runs on every login. If CurrentDevice is missing, it returns before loading the
    ''' collections and refreshing rights, so the buttons keep whatever state they had before. A
    ''' missing tax-rate list only shows an error, and the method continues.
    ''' </summary>
    Private Sub OnUserIn()
        ' обновляется при входе пользователя в систему
        If Devisions Is Nothing Then
            UI.Error("Ошибка! Срочно к администратору", Nothing)
            Application.Exit()
        End If

        If CurrentDevice Is Nothing Then
            UI.Warning("Данное устройство не настроено на использование модуля Реализация", Nothing)
            Exit Sub
        End If

        If Nalog.Nalogs Is Nothing Then
            UI.Error("Ошибка загрузки налоговых ставок", Nothing)
        End If

        ' Each collection is passed with a fixed numeric key. The keys used here are not in
        ' consecutive order.
        DatabaseServices.DumpDynamicCollection(1, Program.ContractTypes)
        DatabaseServices.DumpDynamicCollection(2, Program.GoodTypes)
        DatabaseServices.DumpDynamicCollection(3, Program.DocumentTypes)
        DatabaseServices.DumpDynamicCollection(4, FinanceDocumentsModule.FinanceDocumentsTypes)
        DatabaseServices.DumpDynamicCollection(6, Program.WareIODocumentTypes)
        DatabaseServices.DumpDynamicCollection(7, CloserInvoiceAction.Actions)
        DatabaseServices.DumpDynamicCollection(11, ContactType.ContactTypes)
        DatabaseServices.DumpDynamicCollection(12, soldaro.wms.ext.QueueSource.Sources)
        DatabaseServices.DumpDynamicCollection(15, Program.PointTypes)
        DatabaseServices.DumpDynamicCollection(16, DiscountType.Types)

        ' RightsEx runs before RightsRefresh, so RightsRefresh applies its button states last.
        RightsEx()
        RightsRefresh()
    End Sub

    ''' <summary>
    ''' The method returns silently if any of these collections is Nothing. ClientTypes and
    ''' OrderTypes only act as preconditions here. Otherwise it writes the ID and name of each
    ''' contract type with CanInternalBalance to the debug output, separated by a tab.
    ''' </summary>
    Private Sub InitPrimaryCollections()

        If Browsers Is Nothing Then Exit Sub
        If Program.ClientTypes Is Nothing Then Exit Sub
        If Program.ContractTypes Is Nothing Then Exit Sub
        If Program.DocumentTypes Is Nothing Then Exit Sub
        If Program.GoodTypes Is Nothing Then Exit Sub
        If Program.OrderTypes Is Nothing Then Exit Sub
        If Program.PointTypes Is Nothing Then Exit Sub

        For Each ct As ContractType In Program.ContractTypes
            If ct.CanInternalBalance Then Debug.Print(ct.ID & vbTab & ct.Name)
        Next
    End Sub




#Region "OnConnect"
    Public Overrides Sub OnConnect()
        ' The autosalon groups are attached to their page once, when the module connects.
        pageAutosalon.Groups.Add(grpAutosalon)
        pageAutosalon.Groups.Add(grpAutosalonSales)



        ' Each two-letter barcode prefix is routed to the handler that opens the matching object:
        ' compare acts, remote sales, incassation or quick services.
        GlobalBarcode.AddBarcodeCommand("CA", New GlobalBarcode.OnBarcodeCommandEventHandler(AddressOf ClientCompareActs.BarcodeHandler))
        GlobalBarcode.AddBarcodeCommand("RS", New GlobalBarcode.OnBarcodeCommandEventHandler(AddressOf frmRemoteSales.OpenByBarcode))
        GlobalBarcode.AddBarcodeCommand("CI", New GlobalBarcode.OnBarcodeCommandEventHandler(AddressOf KKM.OpenIncassation))
        GlobalBarcode.AddBarcodeCommand("QS", New GlobalBarcode.OnBarcodeCommandEventHandler(AddressOf QuickServices.OpenQS))

        AddHandler GlobalAutentification.UserIn, Sub(e As soldaro.services.Session)
                                                     ' c_switchhandled makes the interface initialisation
                                                     ' and these two button subscriptions happen only
                                                     ' once, even though UserIn fires on every login.
                                                     ' Without it, each re-login would add another
                                                     ' handler, and one click would run the action
                                                     ' several times. OnUserIn itself is outside the
                                                     ' guard, so it runs on every login.
                                                     If Not c_switchhandled Then
                                                         c_switchhandled = True
                                                         InitaliseInterface()
                                                         AddHandler PrimaryWindow.btnSwitchDevision.ItemClick, Sub()
                                                                                                                   DevisionServices.SwitchDevision()
                                                                                                               End Sub
                                                         AddHandler PrimaryWindow.BarButtonItem2.ItemClick, Sub()
                                                                                                                ' The string combines the current date and hour with
                                                                                                                ' the login and password. The "hh" pattern is a
                                                                                                                ' 12-hour clock, so at 15:00 the hour part is "03".
                                                                                                                Dim uhash As String = Format(Now, "yyyy-MM-dd-hh") & ":" & Program.Session.CurrentLogin.Login & ":" & Program.Session.CurrentLogin.Password
                                                                                                                Dim byteuhash() As Byte = System.Text.Encoding.Default.GetBytes(uhash)
                                                                                                                ' The bytes are Base64-encoded and then URL-escaped,
                                                                                                                ' because Base64 output can contain "+", "/" and
                                                                                                                ' "=". The address is passed through WebHosts.Map
                                                                                                                ' before it is opened with Process.Start.
                                                                                                                Dim ebuhash As String = Convert.ToBase64String(byteuhash)
                                                                                                                Process.Start(WebHosts.Map("http://corp.example/cabinet/?login=" & Uri.EscapeDataString(ebuhash)))
                                                                                                            End Sub
                                                     End If
                                                     OnUserIn()
                                                 End Sub


        ' When the current device is reported as unsupported, the sales and warehouse-document
        ' groups are disabled.
        AddHandler GlobalEvents.CurrentDeviceUnsupported, Sub()
                                                              grpSales.Enabled = False
                                                              grpWareIODocs.Enabled = False
                                                          End Sub

        ' init browsers
        Try
            ' Any exception while checking the primary collections shows its message and then
            ' calls Application.Exit.
            InitPrimaryCollections()
        Catch ex As Exception
            UI.Error(ex.Message, Nothing)
            Application.Exit()
        End Try
        ' The subscribed handler can veto locking a finance period. It sets fe.cancel and adds a
        ' reason to fe.exceptions that the caller receives.
        AddHandler FinancePeriod.PeriodLocking, Sub(fe As FinancePeriod.PeriodEvent)
                                                    Dim p As String = "6,2"
                                                    If p <> "" Then
                                                        ' The query counts OrderDocuments whose type is in
                                                        ' the list p, whose date falls in the period and
                                                        ' whose oddOutputed is null. Both dates are
                                                        ' formatted as yyyyMMdd with the invariant culture,
                                                        ' and "23:59:59" is appended to the end date so that
                                                        ' the whole last day is included.
                                                        Dim q As Integer = CInt(Program.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[OrderDocuments] where [oddType] in ({0}) and [oddDate] between '{1}' and '{2} 23:59:59' and [oddOutputed] is null", p, fe.period.Begin.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture), fe.period.[End].ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)), False, Nothing))
                                                        ' For example, if the count is 3, the lock is
                                                        ' cancelled and the message reports 3 in bold.
                                                        ' Several subscribers can add reasons, because each
                                                        ' one appends to the list instead of replacing it.
                                                        If q > 0 Then
                                                            fe.cancel = True
                                                            fe.exceptions.Add(New Exception(String.Format("Имеется <b>{0}</b> первичных докумкентов без пометки о выдаче. Необходимо установить пометку о выдаче или удалить эти документы.", q)))
                                                        End If
                                                    End If
                                                End Sub
    End Sub

#End Region


End Class ' /class
