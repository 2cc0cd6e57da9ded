' Builds the shop module's ribbon interface in the main window and wires every button's click to a
' form, a dialog, a document creator or a fiscal-device operation. The autosalon page is shown or
' removed by a right, and the other commands are grouped on the dictionary, warehouse, sales,
' documents, finance and reports pages. Buttons for order types, warehouse document types,
' warehouse journals, stock-balance journals and finance document types are generated from the
' program's registered lists. Each generated button keeps its list item in Tag, so one shared
' handler reads the item back on click, and each is also kept in a buttons_ list. Groups are
' appended in the order the steps run, so that order sets the layout; each call adds the links and
' handlers again.
Imports System.Drawing
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports soldaro.pos
Imports soldaro.services
Imports lordetra.ui
Imports DevExpress.XtraEditors
Imports soldaro.shop.frmOrdersJournal
Imports lordetra.services
Partial Public Class connector : Inherits classEmptyJournal


    ''' <summary>
    ''' Runs top to bottom with one early exit. When no current device is set, the application is
    ''' asked to exit before the sales, documents, finance and cash groups are built, but the
    ''' handlers attached above that point stay in place.
    ''' </summary>
    Private Sub InitaliseInterface()
        ' The autosalon page is shown only when this right reads exactly "True"; any other value
        ' removes it. The Contains checks keep a repeated call from inserting a second copy or
        ' removing a page that is absent.
        If Rights.GetRight("autosalon_access") = "True" Then
            ' Index 1 puts the autosalon page right after the first ribbon page, whatever pages
            ' follow.
            If Not CType(soldaro.pos.Program.PrimaryWindow, RibbonForm).Ribbon.Pages.Contains(pageAutosalon) Then CType(soldaro.pos.Program.PrimaryWindow, RibbonForm).Ribbon.Pages.Insert(1, pageAutosalon)
        Else
            If CType(soldaro.pos.Program.PrimaryWindow, RibbonForm).Ribbon.Pages.Contains(pageAutosalon) Then CType(soldaro.pos.Program.PrimaryWindow, RibbonForm).Ribbon.Pages.Remove(pageAutosalon)
        End If
        ' Runs each time the printing module creates a report form. It reads the current
        ' division's warehouse data and builds mail settings only when a mail node with a
        ' non-empty address exists.
        AddHandler PrintingModule.ReportNewForm, Sub(f As soldaro.services.Reporting.frmReport)
                                                     Dim wrh As New Warehouse(DevisionServices.CurrentDevision.Warehouse, Nothing)
                                                     ' AndAlso stops at the first missing node, so the
                                                     ' mail and address items are read only when the
                                                     ' nodes before them exist, and an empty address is
                                                     ' treated like a missing one.
                                                     If wrh.Ex.Item("data").Item("mail") IsNot Nothing AndAlso wrh.Ex.Item("data").Item("mail").Item("address") IsNot Nothing AndAlso wrh.Ex.Item("data").Item("mail").Item("address").InnerText <> "" Then
                                                         Dim settings As New soldaro.services.MailSettings(wrh.Ex.Item("data").Item("mail"))
                                                     End If
                                                 End Sub
        dicshop.ItemLinks.Add(btnFirms)
        ' A one-line lambda: without the right it shows an access warning, otherwise it opens the
        ' firms dictionary as a modal dialog owned by the main window.
        AddHandler btnFirms.ItemClick, Sub() If Not CBool(Rights.GetRight("sh_orgsdic")) Then UI.Warning("Нет доступа", Nothing) Else Dim frm As New frmFirms : frm.ShowDialog(UI.PrimaryWindow)

        dicshop.ItemLinks.Add(btnShops)
        ' Uses the same right as the firms button, so one right gates both organisation
        ' dictionaries.
        AddHandler btnShops.ItemClick, Sub() If Not CBool(Rights.GetRight("sh_orgsdic")) Then UI.Warning("Нет доступа", Nothing) Else Dim frm As New frmShops : frm.ShowDialog(UI.PrimaryWindow)

        dicshop.ItemLinks.Add(btnBrandings)
        dicshop.ItemLinks.Add(btnKKMS)

        dicshop.ItemLinks.Add(btnWorkCalendar)
        btnPlansGraph.ImageOptions.SvgImage = My.Resources.bo_scheduler
        dicshop.ItemLinks.Add(btnPlansGraph)


        ' The group is added to the dictionaries page after its links are filled, so it appears
        ' with all six buttons at once.
        soldaro.pos.Program.PrimaryWindow.ripDics.Groups.Add(dicshop)

        grpWareCheck.ItemLinks.Add(btnWareCheckJournal)
        soldaro.pos.Program.PrimaryWindow.ripWarehouse.Groups.Add(grpWareCheck)
        ' Each click creates a new MDI child of the main window, so repeated clicks open several
        ' journal windows.
        AddHandler btnWareCheckJournal.ItemClick, Sub()
                                                      Dim form As New frmWarehouseCheckPackets()
                                                      With form
                                                          .MdiParent = soldaro.pos.Program.PrimaryWindow
                                                          .Show()
                                                      End With
                                                  End Sub


        btnClients.ImageOptions.SvgImage = My.Resources.bo_department
        grpClients.ItemLinks.Add(btnClients)
        grpClients.ItemLinks.Add(btn_Cars)
        grpClients.ItemLinks.Add(btn_Marks)
        grpClients.ItemLinks.Add(btn_CarScheme)
        ' Clients, cars, marks and car schemes share one group on the sales page; only the clients
        ' button gets a click handler here.
        soldaro.pos.Program.PrimaryWindow.ripSales.Groups.Add(grpClients)
        AddHandler btnClients.ItemClick, Sub()
                                             Dim form As New frmClientsBalances()
                                             With form
                                                 .MdiParent = soldaro.pos.Program.PrimaryWindow
                                                 .Show()
                                             End With
                                         End Sub
        ' Unlike most buttons here, the orders journal is a single instance: the loop looks for an
        ' open frmOrdersJournal among the main window's MDI children and activates it, and a new
        ' one is created only when none is found.
        AddHandler btnJournal.ItemClick, Sub(s, e)
                                             ' The right is checked before the search, so a user
                                             ' without access cannot reach an already open journal
                                             ' through this button either.
                                             If Not CBool(Rights.GetRight("shop_sjournalaccess")) Then UI.Warning("Нет доступа", Nothing) : Exit Sub
                                             For Each item In soldaro.pos.Program.PrimaryWindow.MdiChildren
                                                 If TypeOf item Is frmOrdersJournal Then
                                                     item.Activate()
                                                     Exit Sub
                                                 End If
                                             Next
                                             With New frmOrdersJournal()
                                                 .MdiParent = soldaro.pos.Program.PrimaryWindow
                                                 .Show()
                                             End With
                                         End Sub

        soldaro.pos.Program.PrimaryWindow.ripWarehouse.Groups.Add(grpWareIODocs)

        ' A new local group is built for warehouse movements on each call, so it has no field
        ' reference outside this method.
        Dim grpWares As New DevExpress.XtraBars.Ribbon.RibbonPageGroup("Складские движения")
        soldaro.pos.Program.PrimaryWindow.ripWarehouse.Groups.Add(grpWares)

        ' This first link to the "other journals" submenu is temporary. The same button is linked
        ' again after the loop and this link is removed, so the submenu ends up after all the
        ' journal buttons.
        Dim taw = grpWares.ItemLinks.Add(btnAddCustomWareIOJournal)
        ' One button per registered warehouse journal, captioned, hinted and imaged from the
        ' journal, with the journal object stored in Tag.
        For Each j As WareIOJournal In Program.WareIOJournals
            Dim jor = New DevExpress.XtraBars.BarButtonItem()
            jor.Caption = j.Name
            jor.Tag = j
            jor.Hint = j.Description
            jor.Glyph = j.SmallImage
            jor.LargeGlyph = j.LargeImage
            jor.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
            Dim large = jor
            ' The handler reads the journal back from e.Item.Tag instead of using the loop
            ' variable, so each button opens the journal it was built for.
            AddHandler large.ItemClick, Sub(sender As Object, e As ItemClickEventArgs)
                                            Dim jr As WareIOJournal = e.Item.Tag
                                            ' Access is refused only when the per-journal right
                                            ' reads exactly "False". For a journal with ID 5 the
                                            ' key is "ware_journal_5"; any other value opens the
                                            ' journal.
                                            If Rights.GetRight("ware_journal_" & jr.ID) = "False" Then
                                                UI.Warning("Нет доступа", Nothing) : Exit Sub
                                            Else
                                                jr.OpenJournal()
                                            End If
                                        End Sub
            buttons_waredocsjournals.Add(large)

            ' Journals marked Other go into the submenu; the rest go straight into the group, and
            ' those marked Large are also switched to the large ribbon style.
            If j.QuickAccess = WareIOJournal.QuickAccessMode.Other Then
                Me.btnAddCustomWareIOJournal.ItemLinks.Add(large)
            Else
                If j.QuickAccess = WareIOJournal.QuickAccessMode.Large Then large.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
                grpWares.ItemLinks.Add(large)
            End If
        Next
        ' Re-adding the submenu here and then removing the first link (taw) moves the submenu to
        ' the end of the group. Example: journals A (Other), B and C (Large) give B, C, then the
        ' submenu holding A.
        grpWares.ItemLinks.Add(btnAddCustomWareIOJournal)
        grpWares.ItemLinks.Remove(taw)
        soldaro.pos.Program.PrimaryWindow.ripWarehouse.Groups.Add(grpDamaged)
        grpDamaged.ItemLinks.Add(btnDamagedCatalog)


        AddHandler btnAutoPrice.ItemClick, Sub()
                                               ' The right's text is compared with the Boolean True
                                               ' through Visual Basic's implicit conversion, so the
                                               ' form opens only when the right converts to True.
                                               If Not Rights.GetRight("auto_price") = True Then UI.Warning("Нет доступа", Nothing) : Exit Sub
                                               Dim form As New frmAutoPrice()
                                               With form
                                                   .MdiParent = soldaro.pos.Program.PrimaryWindow
                                                   .Show()
                                               End With
                                           End Sub

        grpAutosalon.ItemLinks.Add(btnAutoPrice)

        AddHandler btnAutoActions.ItemClick, Sub()
                                                 If Not Rights.GetRight("auto_actions") = True Then UI.Warning("Нет доступа", Nothing) : Exit Sub
                                                 Dim form As New frmActions()
                                                 With form
                                                     .MdiParent = soldaro.pos.Program.PrimaryWindow
                                                     .Show()
                                                 End With
                                             End Sub


        ' The extras form opens without a rights check, unlike the price and actions buttons.
        AddHandler btnAutoDops.ItemClick, Sub()
                                              Dim form As New frmAutoDops()
                                              With form
                                                  .MdiParent = soldaro.pos.Program.PrimaryWindow
                                                  .Show()
                                              End With
                                          End Sub
        ' Colors and actions go into the autosalon group; the full catalog goes into the autosalon
        ' sales group instead.
        grpAutosalon.ItemLinks.Add(btnAutoColors)
        Me.grpAutosalon.ItemLinks.Add(btnAutoActions)
        AddHandler btnAutoCatalog.ItemClick, Sub()
                                                 If Not Rights.GetRight("auto_fullcatalog") = True Then UI.Warning("Нет доступа", Nothing) : Exit Sub
                                                 Dim form As New frmAutoCatalog()
                                                 With form
                                                     .MdiParent = soldaro.pos.Program.PrimaryWindow
                                                     .Show()
                                                 End With
                                             End Sub

        Me.grpAutosalonSales.ItemLinks.Add(btnAutoCatalog)

        soldaro.pos.Program.PrimaryWindow.ripWarehouse.Groups.Add(grpReclamation)
        Me.grpReclamation.ItemLinks.Add(btnReclJournal)
        AddHandler btnReclJournal.ItemClick, Sub()
                                                 Dim form As New frmReclamations()
                                                 With form
                                                     .MdiParent = soldaro.pos.Program.PrimaryWindow
                                                     .Show()
                                                 End With
                                             End Sub

        ' The revision group gets the wizard, journal and places buttons; their click handlers are
        ' not attached here.
        soldaro.pos.Program.PrimaryWindow.ripWarehouse.Groups.Add(grpRevision)
        Me.grpRevision.ItemLinks.Add(btnRevWizard)
        Me.grpRevision.ItemLinks.Add(btnRevJournal)
        Me.grpRevision.ItemLinks.Add(btnRevPlaces)

        ' Opens the current user's most recent order. The query returns the highest order ID
        ' authored by the login among orders whose deleted mark is null, and isnull turns "no such
        ' order" into 0, which is why 0 leads to the warning.
        AddHandler soldaro.pos.Program.PrimaryWindow.btnLastIOrder.ItemClick, Sub()
                                                                              ' Single quotes in the login are doubled so the name
                                                                              ' stays inside the quoted SQL literal; a login
                                                                              ' O'Neil becomes O''Neil.
                                                                              Dim id As Integer = Program.Session.ExecuteScalar("select isnull(max(ordID),0) from orders where ordAuthor = '" & Replace(Program.Session.CurrentLogin.Login, "'", "''") & "' and ordDeleted is null", False, Nothing)
                                                                              If id > 0 Then
                                                                                  Dim order As New Order(id, Nothing)
                                                                                  order.OpenMe()
                                                                              Else
                                                                                  UI.Warning("Вы еще не создали ниодной реализации", Nothing) : Exit Sub
                                                                              End If
                                                                          End Sub
        ' With no current workstation device the application is told to exit and the method stops,
        ' leaving the sales, documents, finance, cash and bonus groups unbuilt.
        If DevisionServices.CurrentDevice Is Nothing Then Application.Exit() : Exit Sub
        ' The sales group is replaced with a new instance on each call, without its caption
        ' button.
        grpSales = New Ribbon.RibbonPageGroup With {.Text = "Реализация", .ShowCaptionButton = False}
        soldaro.pos.Program.PrimaryWindow.ripSales.Groups.Add(grpSales)
        grpSales.ItemLinks.Add(btnJournal)
        grpSales.ItemLinks.Add(btnRemoteSales)
        With Me
            ' The submenu for other sale types is created in code and gets the main ribbon's bar
            ' manager, so it can hold links and show in the ribbon.
            Me.btnAddOtherRealizationsTypes = New BarSubItem With {.Caption = "Новая продажа", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, .Hint = "Другие виды реализации", .Manager = CType(soldaro.pos.Program.PrimaryWindow, RibbonForm).Ribbon.Manager}
        End With
        Me.btnAddOtherRealizationsTypes.ImageOptions.SvgImage = My.Resources.actions_add

        ' Order types that cannot be created are skipped. The rest each get a button whose Tag
        ' holds the type, and a click calls CreateNew on that type.
        For Each t As OrderType In Program.OrderTypes
            If Not t.CanCreate Then Continue For
            Dim small As New DevExpress.XtraBars.BarButtonItem()
            small.Caption = t.Name
            small.Tag = t
            AddHandler small.ItemClick, Sub(s As Object, e As ItemClickEventArgs)
                                            Dim li As OrderType = e.Item.Tag
                                            li.CreateNew()
                                        End Sub
            ' A quick-access type is linked straight into the sales group, and its shortcut is set
            ' only when CreateNewShotcut is nonzero. Other types are linked into the submenu with
            ' their small image.
            If t.QuickAccess Then
                If t.CreateNewShotcut Then small.ItemShortcut = New DevExpress.XtraBars.BarShortcut(t.CreateNewShotcut)
                ' large is the same button object as small, so the large style and SVG image set
                ' here apply to the button inserted below.
                Dim large = small
                large.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
                large.ImageOptions.SvgImage = t.LargeImage
                ' Each quick type is inserted at index 0, so they show in reverse list order
                ' before the journal. Quick types A then B give B, A, journal, remote sales.
                Me.grpSales.ItemLinks.Insert(0, small)
            Else
                Me.btnAddOtherRealizationsTypes.ItemLinks.Add(CType(small, BarItem))
                small.Glyph = t.SmallImage

            End If
            buttons_ordertypes.Add(small)
        Next
        ' With no non-quick order types the submenu is hidden and also disabled, so an empty menu
        ' is neither shown nor opened.
        If btnAddOtherRealizationsTypes.ItemLinks.Count = 0 Then btnAddOtherRealizationsTypes.Visibility = BarItemVisibility.Never
        grpSales.ItemLinks.Add(btnAddOtherRealizationsTypes)
        If btnAddOtherRealizationsTypes.ItemLinks.Count = 0 Then btnAddOtherRealizationsTypes.Enabled = False
        ' BeginGroup draws a separator before the express-sale buttons and again before the goods
        ' catalog.
        grpSales.ItemLinks.Add(btnExpress).BeginGroup = True
        grpSales.ItemLinks.Add(btnExpressPartners)
        grpSales.ItemLinks.Add(btnExpressPartnersPays)
        btnGoodCatalog.ImageOptions.SvgImage = My.Resources.bo_price_item
        grpSales.ItemLinks.Add(btnGoodCatalog).BeginGroup = True
        ' The custom-document submenu is linked first; quick document types are then inserted at
        ' index 0, so they appear before it in reverse list order.
        grpWareIODocs.ItemLinks.Add(btnAddCustomWareio)
        For Each d As WareIODocument In Program.WareIODocumentTypes
            Dim large As New DevExpress.XtraBars.BarButtonItem()
            large.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
            large.Caption = d.Name
            large.Tag = d
            large.LargeGlyph = d.LargeImage
            large.Hint = d.Description
            ' The button is enabled only when the right "wh_doc_" plus the type ID reads "True".
            ' The click handler does not check the right again and just calls CreateNew on the
            ' type from Tag.
            large.Enabled = Rights.GetRight("wh_doc_" & d.ID) = "True"
            AddHandler large.ItemClick, Sub(s As Object, e As ItemClickEventArgs)
                                            Dim docType As WareIODocument = e.Item.Tag
                                            docType.CreateNew()
                                        End Sub
            buttons_waredocs.Add(large)
            ' Quick-access types stay large in the group and get a shortcut when QuickKey is
            ' nonzero. The others switch to small style with the small image and go into the
            ' submenu.
            If d.QuickAccess Then
                If d.QuickKey Then large.ItemShortcut = New DevExpress.XtraBars.BarShortcut(d.QuickKey)
                grpWareIODocs.ItemLinks.Insert(0, large)

            Else
                large.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
                large.Glyph = d.SmallImage
                btnAddCustomWareio.ItemLinks.Add(large)
            End If
        Next
        ' The submenu is hidden when every document type is quick-access.
        If btnAddCustomWareio.ItemLinks.Count = 0 Then btnAddCustomWareio.Visibility = BarItemVisibility.Never


        Dim grpEnds As New Ribbon.RibbonPageGroup With {.Text = "Остатки"}
        ' One small button per stock-balance journal, all in a new "balances" group on the
        ' warehouse page.
        For Each j As WareEndsJournal In Program.WareEndsJournals
            Dim jor = New DevExpress.XtraBars.BarButtonItem()
            jor.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
            jor.Caption = j.Name
            jor.Tag = j
            ' The right key has no separator: journal ID 3 gives "ends_goods3". The button is
            ' enabled only for "True", and the handler also refuses only when the right reads
            ' exactly "False".
            jor.Enabled = Rights.GetRight("ends_goods" & j.ID) = "True"
            Dim large = jor
            buttons_endsjouarnals.Add(large)
            AddHandler large.ItemClick, Sub(s As Object, e As ItemClickEventArgs)
                                            Dim jr As WareEndsJournal = e.Item.Tag
                                            If Rights.GetRight("ends_goods" & jr.ID) = "False" Then
                                                UI.Warning("Нет доступа", Nothing) : Exit Sub
                                            Else
                                                jr.Open()
                                            End If
                                        End Sub
            grpEnds.ItemLinks.Add(large)
        Next
        soldaro.pos.Program.PrimaryWindow.ripWarehouse.Groups.Add(grpEnds)


        ' The document journal group gets the order documents list, the multi-document wizard (a
        ' modal dialog), and the document flow button after a separator.
        Dim grpDocs As New Ribbon.RibbonPageGroup With {.Text = "Журнал документов", .ShowCaptionButton = False}
        AddHandler btnOrderDocuments.ItemClick, Sub() ShowOrderDocuments()
        grpDocs.ItemLinks.Add(btnOrderDocuments)
        grpDocs.ItemLinks.Add(btnMultyDoc)
        AddHandler btnMultyDoc.ItemClick, Sub()
                                              Dim frm As New frmDocumentWizard()
                                              frm.ShowDialog(soldaro.pos.Program.PrimaryWindow)
                                          End Sub
        grpDocs.ItemLinks.Add(btnDocumentFlow).BeginGroup = True
        soldaro.pos.Program.PrimaryWindow.ripDocuments.Groups.Add(grpDocs)


        Dim grpCont As New Ribbon.RibbonPageGroup With {.Text = "Договора", .ShowCaptionButton = False}
        soldaro.pos.Program.PrimaryWindow.ripDocuments.Groups.Add(grpCont)
        AddHandler btnContracts.ItemClick, Sub() ShowContracts()
        grpCont.ItemLinks.Add(btnContracts)
        ' The contracts button is also put on the ribbon's quick access toolbar, so one click
        ' handler serves both links.
        DirectCast(soldaro.pos.Program.PrimaryWindow, RibbonForm).Ribbon.Toolbar.ItemLinks.Add(Me.btnContracts)
        grpCont.ItemLinks.Add(btnRozn)
        ' Retail contracts need the right to read exactly "True"; any other value shows the access
        ' warning.
        AddHandler btnRozn.ItemClick, Sub()
                                          If Rights.GetRight("cont_rozn") <> "True" Then
                                              UI.Warning("Нет доступа", Nothing) : Exit Sub
                                          Else
                                              Dim frm As New frmDevisionContractSelect()
                                              frm.ShowContracts()
                                          End If
                                      End Sub

        ' A "other" submenu in the contracts group collects acquiring, credit and insurance
        ' contracts, each gated by its own cont_ right.
        Dim gr As BarSubItem = New DevExpress.XtraBars.BarSubItem With {.Caption = "Другие", .Hint = "Остальные виды договоров"}
        grpCont.ItemLinks.Add(gr)


        gr.ItemLinks.Add(btnBankEquaring)
        AddHandler btnBankEquaring.ItemClick, Sub()
                                                  If Rights.GetRight("cont_equarings") <> "True" Then
                                                      UI.Warning("Нет доступа", Nothing) : Exit Sub
                                                  Else
                                                      Dim frm As New frmEquaringContracts()
                                                      ' Acquiring contracts are shown through the form's
                                                      ' ShowContracts, while credit and insurance
                                                      ' contracts open as modal dialogs owned by the main
                                                      ' window.
                                                      frm.ShowContracts()
                                                  End If
                                              End Sub
        gr.ItemLinks.Add(btnBankCredits)
        AddHandler btnBankCredits.ItemClick, Sub()
                                                 If Rights.GetRight("cont_credits") <> "True" Then
                                                     UI.Warning("Нет доступа", Nothing) : Exit Sub
                                                 Else
                                                     Dim frm As New frmCreditContracts()
                                                     frm.ShowDialog(UI.PrimaryWindow)
                                                 End If
                                             End Sub
        gr.ItemLinks.Add(btnInsuranceContracts)

        AddHandler btnInsuranceContracts.ItemClick, Sub()
                                                        If Rights.GetRight("cont_insurancecontracts") <> "True" Then
                                                            UI.Warning("Нет доступа", Nothing) : Exit Sub
                                                        Else
                                                            Dim frm As New frmContractsClientInsurance()
                                                            frm.ShowDialog(UI.PrimaryWindow)
                                                        End If
                                                    End Sub

        ' The compare-acts group gets the new act, journal and act states buttons and is placed on
        ' the documents page.
        grpCompareActs.ItemLinks.Add(btnNewComapreAct)

        grpCompareActs.ItemLinks.Add(btnCompareActJournal)

        grpCompareActs.ItemLinks.Add(btn_CompareActStates)
        soldaro.pos.Program.PrimaryWindow.ripDocuments.Groups.Add(grpCompareActs)


        grpFinance.ItemLinks.Add(Me.btnClientBank)
        ' The client-bank form opens as a new MDI child on each click, with no rights check.
        AddHandler btnClientBank.ItemClick, Sub()
                                                Dim form As New frmBankInvoice()
                                                With form
                                                    .MdiParent = soldaro.pos.Program.PrimaryWindow
                                                    .Show()
                                                End With
                                            End Sub

        ' The first pass adds only quick-access finance document types to the finance group. The
        ' second pass below adds the rest to the "other" submenu, so each type lands in exactly
        ' one place.
        For Each addft As FinanceDocumentType In FinanceDocumentsModule.FinanceDocumentsTypes
            If Not addft.QuickAccess Then Continue For
            Dim button As New DevExpress.XtraBars.BarButtonItem()
            button.Caption = addft.Name
            button.Hint = addft.Hint
            button.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
            button.Glyph = addft.Icon
            button.Tag = addft
            ' All manual finance buttons share the single right "finance_manual", enabled only
            ' when it reads "True".
            button.Enabled = Rights.GetRight("finance_manual") = "True"
            grpFinance.ItemLinks.Add(button)
            ' The click passes the document type from the button's Tag to OpenFinanceDialog in
            ' manual creation mode.
            AddHandler button.ItemClick, Sub(s, e) OpenFinanceDialog(CType(s, DevExpress.XtraBars.BarButtonItem).Tag, CreationMode.Manual)
        Next
        soldaro.pos.Program.PrimaryWindow.ripFinance.Groups.Add(grpFinance)

        ' The group's caption button opens the finance document settings as a modal dialog.
        AddHandler grpFinance.CaptionButtonClick, Sub()
                                                      Dim frm As New frmFinanceDocumentSettings()
                                                      frm.ShowDialog(soldaro.pos.Program.PrimaryWindow)
                                                  End Sub
        Dim gr2 As BarSubItem = New DevExpress.XtraBars.BarSubItem With {.Caption = "Другие", .Glyph = My.Resources.add, .Hint = "Другие финансовые документы"}
        grpFinance.ItemLinks.Add(gr2)

        For Each addft As FinanceDocumentType In FinanceDocumentsModule.FinanceDocumentsTypes
            If addft.QuickAccess Then Continue For
            Dim button As New DevExpress.XtraBars.BarButtonItem()
            button.Caption = addft.Name
            button.Hint = addft.Hint
            button.Glyph = addft.Icon
            button.Tag = addft

            button.Enabled = Rights.GetRight("finance_manual") = "True"
            gr2.ItemLinks.Add(button)
            AddHandler button.ItemClick, Sub(s, e) OpenFinanceDialog(CType(s, DevExpress.XtraBars.BarButtonItem).Tag, CreationMode.Manual)

        Next
        If gr2.ItemLinks.Count > 0 Then
        End If

        ' The bank-account journal button is added after the submenu, so it closes the finance
        ' group.
        Dim btnj As New DevExpress.XtraBars.BarButtonItem()
        btnj.Caption = "Журнал"
        btnj.Hint = "Журнал документов связанных с расчетным счетом"
        btnj.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        btnj.Glyph = My.Resources.book

        grpFinance.ItemLinks.Add(btnj)
        AddHandler btnj.ItemClick, Sub() ShowBankInvoices()

        Dim grpKas As New Ribbon.RibbonPageGroup With {.Text = "Касса", .ShowCaptionButton = False}

        ' The cash summary form opens as a new MDI child with no rights check.
        AddHandler btnKKMSummary.ItemClick, Sub()
                                                Dim form As New frmCashInfo()
                                                With form
                                                    .MdiParent = soldaro.pos.Program.PrimaryWindow
                                                    .Show()
                                                End With
                                            End Sub
        grpKas.ItemLinks.Add(btnKKMSummary)
        AddHandler btnKKMX.ItemClick, Sub()
                                          ' A KKM value of 0 means the workstation has no fiscal
                                          ' register, so the X report stops with a warning before
                                          ' any device is contacted.
                                          If DevisionServices.CurrentDevice.KKM = 0 Then UI.Warning("Для вашего рабочего места не настроен фискальный регистратор", Nothing) : Exit Sub
                                          Dim cs As New Cash(DevisionServices.CurrentDevice.KKM)
                                          ' The device client is built from the cash register's
                                          ' entry point, and ReportX returns a result object
                                          ' instead of throwing on device errors.
                                          Dim rc As New soldaro.device.client.OnlineKKM(cs.EntryPoint)
                                          Dim res As soldaro.device.client.OnlineKKM.OperationResult = rc.ReportX()
                                          If Not res.IsOk Then
                                              Dim errors As String = ""
                                              For Each s As String In res.Exceptions
                                                  ' Device errors are joined with line breaks, with no
                                                  ' break before the first. Errors "a" and "b" give
                                                  ' "a", a new line, "b".
                                                  errors &= If(errors = "", "", vbNewLine) & s
                                              Next
                                              UI.Error("Не удалось снять отчет из-за ошибки: " & errors, Nothing)
                                          End If
                                      End Sub
        grpKas.ItemLinks.Add(btnKKMX)
        ' The Z report closes the fiscal shift, so it is confirmed with the register's title,
        ' model and serial before anything else is done.
        AddHandler btnKKMZOth.ItemClick, Sub()
                                             If DevisionServices.CurrentDevice.KKM = 0 Then UI.Warning("Для вашего рабочего места не настроен фискальный регистратор", Nothing) : Exit Sub
                                             Dim cs As New Cash(DevisionServices.CurrentDevice.KKM)
                                             If UI.Question(String.Format("Вы действительно хотите снять Z отчет с гашением с фискального регистратора {0}, {1} ({2})?", cs.Title, cs.Model, cs.Serial), Nothing) = False Then Exit Sub
                                             ' The database connection is checked before the
                                             ' device is touched, because a successful Z report
                                             ' must be followed by the database update below,
                                             ' which needs a working connection.
                                             If Program.Session.CheckConnection() = False Then UI.Error("Обнаружена ошибка при проверки связи с базой данных. Перезапустите приложение и повторите попытку.", Nothing) : Exit Sub
                                             Dim rc As New soldaro.device.client.OnlineKKM(cs.EntryPoint)
                                             Dim res As soldaro.device.client.OnlineKKM.OperationResult = rc.ReportZ()
                                             If Not res.IsOk Then
                                                 frmCompleteErrors.ShowErrors(res.Exceptions)
                                                 Exit Sub
                                             Else
                                                 ' The shift number comes from the device result
                                                 ' under the "Session" key and is used to close only
                                                 ' this register's records.
                                                 Dim sessionNumber As Integer = res.Results.Item("Session")
                                                 ' Marks this register's cash records for that shift
                                                 ' as closed. isnull treats records with no mark as
                                                 ' open, so records already marked 1 are not touched
                                                 ' again.
                                                 Program.Session.Execute("update [dbo].[CashRecords] set cshClosedSession = 1 where cshSession = " & sessionNumber & " and isnull(cshClosedSession, 0) = 0 and cshCash = " & cs.ID, False, Nothing)
                                                 ' The update's outcome is read from the session's
                                                 ' LastException, which decides between the success
                                                 ' alert and showing the error.
                                                 If Program.Session.LastException Is Nothing Then
                                                     UI.Alert("Смена успешно закрыта", Nothing)
                                                 Else
                                                     UI.Error(Program.Session.LastException, Nothing)
                                                 End If
                                             End If
                                         End Sub
        grpKas.ItemLinks.Add(btnKKMZOth)
        AddHandler btnCashIO.ItemClick, Sub()
                                            ' Cash inflows and outflows need the cash_access right
                                            ' to read exactly "True".
                                            If Rights.GetRight("cash_access") <> "True" Then UI.Warning("Нет доступа", Nothing) : Exit Sub
                                            Dim form As New frmCashOutputs()
                                            With form
                                                .MdiParent = soldaro.pos.Program.PrimaryWindow
                                                .Show()
                                            End With
                                        End Sub
        grpKas.ItemLinks.Add(Me.btnCashIO)

        grpKas.ItemLinks.Add(btnKKMNewIncass)

        ' A new incassation builder is created on each click, and CreateIncassation runs the whole
        ' flow.
        AddHandler btnKKMNewIncass.ItemClick, Sub()
                                                  Dim inc As New frmIncassationBuild()

                                                  inc.CreateIncassation()
                                              End Sub
        grpKas.ItemLinks.Add(btnKKMIncash)
        AddHandler btnKKMIncash.ItemClick, Sub()
                                               Dim form As New frmKKMIncash()
                                               With form
                                                   .MdiParent = soldaro.pos.Program.PrimaryWindow
                                                   .Show()
                                               End With
                                           End Sub
        ' The problems button is only linked here; the Z-report journal below opens as an MDI
        ' child.
        grpKas.ItemLinks.Add(btnKKMProblems)
        grpKas.ItemLinks.Add(btnKKMZ)
        AddHandler btnKKMZ.ItemClick, Sub()
                                          Dim form As New frmCashZ()
                                          With form
                                              .MdiParent = soldaro.pos.Program.PrimaryWindow
                                              .Show()
                                          End With
                                      End Sub
        soldaro.pos.Program.PrimaryWindow.ripFinance.Groups.Add(grpKas)


        ' The acquiring group is filled and placed on the finance page; a separator comes before
        ' the totals comparison.
        grpAcquaring.ItemLinks.Add(btnBankEquaringToCont)
        grpAcquaring.ItemLinks.Add(btnAcquaringCompareTotals).BeginGroup = True
        grpAcquaring.ItemLinks.Add(btnAcquaringRecords)
        grpAcquaring.ItemLinks.Add(btnBankEquaringBankCompare)

        soldaro.pos.Program.PrimaryWindow.ripFinance.Groups.Add(grpAcquaring)

        ' The bonus service is started before the bonus group is built, so the card buttons are in
        ' place with the service already running.
        BonusServices.InitBonusService()
        Dim grpBonuses As New DevExpress.XtraBars.Ribbon.RibbonPageGroup With {.ShowCaptionButton = False, .Text = "Бонусная система"}
        btnClientCards.ImageOptions.SvgImage = My.Resources.business_creditcard
        grpBonuses.ItemLinks.Add(Me.btnClientCards)
        grpBonuses.ItemLinks.Add(btnClientCardsOps)
        grpBonuses.ItemLinks.Add(btnClientCardsSett)
        grpBonuses.ItemLinks.Add(btnCardsSegSett)

        soldaro.pos.Program.PrimaryWindow.ripSales.Groups.Add(grpBonuses)

        Dim grpPresents As New DevExpress.XtraBars.Ribbon.RibbonPageGroup With {.ShowCaptionButton = False, .Text = "Подарочные карты"}
        grpPresents.ItemLinks.Add(btnPresentCards)
        soldaro.pos.Program.PrimaryWindow.ripSales.Groups.Add(grpPresents)

        ' The contests group goes on the reports page, and its settings button opens a new MDI
        ' child on each click.
        Dim grpKonkurs As New DevExpress.XtraBars.Ribbon.RibbonPageGroup With {.ShowCaptionButton = False, .Text = "Конкурсы"}
        btnKonkursSettings.ImageOptions.SvgImage = My.Resources.actions_flag
        grpKonkurs.ItemLinks.Add(Me.btnKonkursSettings)
        soldaro.pos.Program.PrimaryWindow.ripReports.Groups.Add(grpKonkurs)
        AddHandler Me.btnKonkursSettings.ItemClick, Sub()
                                                        Dim form As New frmKonkursSettings()
                                                        With form
                                                            .MdiParent = soldaro.pos.Program.PrimaryWindow
                                                            .Show()
                                                        End With
                                                    End Sub


        ' The main window's service button edits the current workstation device and is gated by
        ' the same organisation right as the firms and shops dictionaries.
        AddHandler soldaro.pos.Program.PrimaryWindow.btnService.ItemClick, Sub()
                                                                           If Not CBool(Rights.GetRight("sh_orgsdic")) Then UI.Warning("Нет доступа", Nothing) : Exit Sub
                                                                           Dim frm As New frmDevisionDevice()
                                                                           frm.EditDevice(DevisionServices.CurrentDevice)
                                                                       End Sub
        ' Called last, after every group and handler above is in place.
        TestZone()
    End Sub



End Class
