' Plugs an accounting module into the host point-of-sale application. It declares the module's
' rights tree, adds ribbon groups and buttons to the primary window, and enables each button from
' the current user's rights at every login. It opens the matching forms on click and opens cash
' operations from "CO" barcode commands and from journal entries with source 140.
' GetRightsDefinition must run before the first login, because RightsEx extends the c_rights
' instance it creates. OnConnect builds the interface and wires the login, barcode and
' source-request handlers.
Imports soldaro.pos
Imports soldaro.shop
Imports soldaro.services
Imports taa.ui

Public Class connector : Inherits classEmptyJournal

    ''' <summary>
    ''' Created by GetRightsDefinition and later extended once by RightsEx with per-organisation
    ''' rights before being merged into Rights.
    ''' </summary>
    Private c_rights As RightsDefinitions
    ''' <summary>
    ''' Guards RightsEx so the organisation group is added and merged only on the first UserIn,
    ''' although the login handler runs at every login.
    ''' </summary>
    Private c_exed As Boolean = False
    ''' <summary>
    ''' Collects every external-document button from both loops in ExternalDocs so RefreshRights can
    ''' enable each one by its type's right.
    ''' </summary>
    Private c_extbuttons As New List(Of DevExpress.XtraBars.BarButtonItem)

    ''' <summary>
    ''' Adds a "buh_orgs" group with one right per row of the Organisations table, defaulting to
    ''' "False", then merges the extended definition into Rights. c_rights must already be set by
    ''' GetRightsDefinition.
    ''' </summary>
    Private Sub RightsEx()
        If c_exed Then Exit Sub
        ' The flag is set before the query runs, so a failed read still marks the work as done and
        ' later logins do not retry it.
        c_exed = True
        With c_rights
            Dim rlOrgs = .AddGroup("buh_orgs", "Доступ к предприятиям")
            Database.Session.ExecuteReader("select orgID, orgName from [dbo].[Organisations] order by [orgID]",
            Sub(e)
                ' On a failed reader the group stays empty, but it is still merged below.
                If Not e.IsOk Then Exit Sub
                Do While e.Read
                    ' The key joins a prefix and the organisation ID, for example orgID 5 gives
                    ' "orgacc_5", with orgName as the caption.
                    rlOrgs.AddRight("orgacc_" & e.Values("orgID"), e.Values("orgName"), "False")
                Loop
            End Sub, 60)
        End With
        Rights.MergeRights(c_rights)
    End Sub

    ''' <summary>
    ''' Places the module's groups on the host ribbon. The documents page gets the authority group
    ''' and the external-documents group, and the finance page gets the vendor and cash groups.
    ''' </summary>
    Private Sub InitInterface()
        grpAuthgroup.ItemLinks.Add(btnAuth)
        ' Each click opens a new frmAuthorities MDI child, unlike the journal button, which reuses
        ' one window.
        AddHandler btnAuth.ItemClick,
        Sub()
            Dim wnd As New frmAuthorities
            wnd.MdiParent = soldaro.pos.Program.PrimaryWindow
            wnd.Show()
        End Sub
        soldaro.pos.Program.PrimaryWindow.ripDocuments.Groups.Insert(99, grpAuthgroup)
        ' ExternalDocs inserts its group at the same position 99, and it runs after the authority
        ' group has been inserted.
        ExternalDocs()

        soldaro.pos.Program.PrimaryWindow.ripFinance.Groups.Add(grpVendors)
        grpVendors.ItemLinks.Add(btnVendorBalances)

        soldaro.pos.Program.PrimaryWindow.ripFinance.Groups.Add(grpKKM20)
        grpKKM20.ItemLinks.Add(btnKKMIO)
        grpKKM20.ItemLinks.Add(btnKKMSafes)
        grpKKM20.ItemLinks.Add(btnCashState)
    End Sub

    ''' <summary>
    ''' Builds the external-documents group from Externals.ExternalTypes. Quick-access types become
    ''' large buttons in the group itself, and the other types go into the "Другие" submenu, both
    ''' sorted by Priority, then Name. The journal button, submenu and pivot button sit between the
    ''' two sets.
    ''' </summary>
    Private Sub ExternalDocs()
        soldaro.pos.Program.PrimaryWindow.ripDocuments.Groups.Insert(99, grpExternalDocs)
        For Each edt In From edi As ExternalDocumentType In Externals.ExternalTypes Where edi.QuickAccess Order By edi.Priority, edi.Name
            Dim btn As New DevExpress.XtraBars.BarButtonItem()
            btn.Caption = edt.Name
            ' Buttons start disabled, and only RefreshRights at login enables the ones the user
            ' may use.
            btn.Enabled = False
            ' The Tag holds the ExternalDocumentType, and both the click handler and RefreshRights
            ' read its ID and QuickAccess through late binding.
            btn.Tag = edt
            btn.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
            btn.Glyph = edt.Icon
            btn.Hint = edt.Hint
            ' btn is declared inside the loop body, so each handler captures its own button and
            ' opens the document type of that button's Tag.
            AddHandler btn.ItemClick, New DevExpress.XtraBars.ItemClickEventHandler(
            Sub()
                With New ExternalDocuments
                    .Type = btn.Tag.ID
                    .OpenMe()
                End With
            End Sub)
            c_extbuttons.Add(btn)
            grpExternalDocs.ItemLinks.Add(btn)
        Next
        grpExternalDocs.ItemLinks.Add(btnExtDocJournal)
        grpExternalDocs.ItemLinks.Add(mnuExternalOther)
        grpExternalDocs.ItemLinks.Add(btnExtDocPivot)
        ' Non-quick-access types become plain submenu entries with no glyph, hint or ribbon style.
        For Each edt In From edi As ExternalDocumentType In Externals.ExternalTypes Where Not edi.QuickAccess Order By edi.Priority, edi.Name
            Dim btn As New DevExpress.XtraBars.BarButtonItem()
            btn.Caption = edt.Name
            btn.Enabled = False
            btn.Tag = edt
            AddHandler btn.ItemClick, New DevExpress.XtraBars.ItemClickEventHandler(
            Sub()
                With New ExternalDocuments
                    .Type = btn.Tag.ID
                    .OpenMe()
                End With
            End Sub)
            c_extbuttons.Add(btn)
            mnuExternalOther.ItemLinks.Add(btn)
        Next
    End Sub

    Private mnuExternalOther As New DevExpress.XtraBars.BarSubItem() With {.Caption = "Другие", .Glyph = My.Resources.add, .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText}
    Private grpAuthgroup As New DevExpress.XtraBars.Ribbon.RibbonPageGroup("Доверенность") With {.ShowCaptionButton = False}
    Private btnAuth As New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Доверенности сотрудников",
                                                                       .Hint = "Управление доверенностями",
                                                                       .Glyph = My.Resources.page_white_medal,
                                                                       .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large}
    Private grpExternalDocs As New DevExpress.XtraBars.Ribbon.RibbonPageGroup("Входящие документы") With {.ShowCaptionButton = False}
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses further down can attach the click handlers.
    ''' </summary>
    Private WithEvents btnExtDocJournal As New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Журнал документов",
                                                                       .Hint = "Журнал входящих документов",
                                                                       .Glyph = My.Resources.book}
    Private WithEvents btnExtDocPivot As New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Сводка",
                                                                       .Hint = "Сводка по входящим документам",
                                                                       .Glyph = My.Resources.summary_table}

    Private grpVendors As New DevExpress.XtraBars.Ribbon.RibbonPageGroup("Поставщики") With {.ShowCaptionButton = False}
    Private WithEvents btnVendorBalances As New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Расчеты с поставщиками",
                                                                       .Hint = "График расчетов с поставщиками",
                                                                       .Glyph = My.Resources.Coin___Stacks__Silver___Share__32x32,
                                                                       .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large}
    Private grpKKM20 As New DevExpress.XtraBars.Ribbon.RibbonPageGroup("Касса") With {.ShowCaptionButton = False}
    Private WithEvents btnKKMIO As New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Кассовые операции",
                                                                       .Hint = "Журнал операций с наличными",
                                                                       .Glyph = My.Resources.coin_stack_gold,
                                                                       .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large}
    Private WithEvents btnKKMSafes As New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Сейфы",
                                                                       .Hint = "Сейфы для временного хранения наличных",
                                                                       .Glyph = My.Resources.safe,
                                                                       .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText}
    Private WithEvents btnCashState As New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Сводка",
                                                                       .Hint = "Сводка по наличным",
                                                                       .Glyph = My.Resources.coins_in_hand,
                                                                       .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText}

    ''' <summary>
    ''' Right values are strings. Most buttons need exactly "True", and an external type's button
    ''' needs "all", so a user with only "view" on that type sees it disabled. The cash-operations
    ''' button is enabled for any access level except "0".
    ''' </summary>
    Private Sub RefreshRights()
        btnAuth.Enabled = Rights.GetRight("buh_authroity") = "True"

        btnExtDocJournal.Enabled = Rights.GetRight("buh_extdocs") = "True"
        Dim anyenabled = False
        For Each btn As Object In c_extbuttons
            ' For example, a type with ID 7 reads right "buh_ext_7", and the button is enabled
            ' only when that value is "all".
            btn.Enabled = Rights.GetRight("buh_ext_" & btn.Tag.ID) = "all"
            ' anyenabled counts only the buttons placed in the "Другие" submenu, so the submenu
            ' is enabled only when at least one of its items is enabled.
            If btn.Enabled AndAlso Not btn.Tag.QuickAccess Then anyenabled = True
        Next
        mnuExternalOther.Enabled = anyenabled
        btnVendorBalances.Enabled = Rights.GetRight("buh_vendorpay") = "True"
        btnExtDocPivot.Enabled = Rights.GetRight("buh_pivot") = "True"

        ' Any of "1", "2" or "3" enables the cash-operations journal, and only the default "0"
        ' disables it.
        btnKKMIO.Enabled = Rights.GetRight("kkm_opers_access") <> "0"
        btnKKMSafes.Enabled = Rights.GetRight("buh_safes") = "True"
        btnCashState.Enabled = Rights.GetRight("buh_cashstate") = "True"
    End Sub

    ''' <summary>
    ''' The module always reports itself enabled.
    ''' </summary>
    Public Overrides ReadOnly Property IsEnabled As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' "buh" is the owner ID passed to the RightsDefinitions built in GetRightsDefinition.
    ''' </summary>
    Public Overrides ReadOnly Property ID As String
        Get
            Return "buh"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Бухгалтерия"
        End Get
    End Property

    ''' <summary>
    ''' Builds a nested tree of rights groups. Each external document type gets a three-valued right
    ''' defaulting to "no", and each cash operation type gets its own group whose keys combine a
    ''' prefix with the type ID. Some rights set AllowRequest.
    ''' </summary>
    Public Overrides Function GetRightsDefinition() As RightsDefinitions
        ' Each call replaces c_rights with a new instance, and RightsEx later adds to whichever
        ' instance is current.
        c_rights = New RightsDefinitions(ID)
        With c_rights
            With .AddGroup("buh_primary", "Поставщики")
                .AddRight("buh_vendorpay", "Расчеты с поставщиками")
            End With

            With .AddGroup("buh_registr", "Бухгалтерские регистры")
                .AddRight("reg_viewrecs", "Просмотр регистра по документам и реализациям")
            End With

            With .AddGroup("buh_docs", "Документы")
                .AddRight("buh_authroity", "Выдача доверенностей сотрудникам")
                With .AddGroup("buh_inb", "Входящие документы")
                    .AddRight("buh_extdocs", "Журнал входящих документов")
                    .AddRight("buh_extdocsdel", "Удаление входящих документов")
                    .AddRight("buh_pivot", "Формирование сводки по входящим документам")
                    .AddRight("buh_extchangetype", "Смена типа входящего документа")
                    .AddRight("buh_ext_return", "Снятие с проведения входящего документа").AllowRequest = True
                    .AddRight("buh_wrongsums", "Разрешить проводки с расхождениями по сумме")
                    With .AddGroup("buh_doc_acc", "Доступ к документам")
                        ' Sorted by Name only, while the buttons use Priority and then Name. The
                        ' key "buh_ext_" & ID is the one RefreshRights reads.
                        For Each edt In From edi As ExternalDocumentType In Externals.ExternalTypes Order By edi.Name
                            With .AddRight("buh_ext_" & edt.ID, "Доступ к " & edt.Name, "no")
                                .AddValue("no", "Нет")
                                .AddValue("view", "Выброр")
                                .AddValue("all", "Выброр и создание")
                            End With
                        Next
                    End With
                End With

                .AddRight("buh_directeditnds", "Редактирование суммы НДС из журнала")
            End With

            '### Блок управления бухгалтерскими наличными
            With .AddGroup("buh_kkm", "Касса")
                '### Сводка по наличности
                .AddRight("buh_cashstate", "Сводка по наличности предприятия")
                .AddRight("buh_safes", "Управление сейфами подразделений")
                .AddRight("buh_kkmsum", "Суммы в журнале операций")
                .AddRight("buh_operhist", "История обработки кассовой операции")
                .AddRight("buh_operctp", "Изменение типа операции")

                '### Модель операций 20
                With .AddGroup("buh_kkm_docs", "Операции")
                    ' "0" is both the default and the one value that keeps btnKKMIO disabled.
                    With .AddRight("kkm_opers_access", "Доступ к журналу кассовых операций", "0")
                        .AddValue("0", "Нет")
                        .AddValue("1", "Отдел")
                        .AddValue("2", "Подразделение")
                        .AddValue("3", "Все")
                    End With
                    With .AddRight("kkm_opers_depth", "Глубина архива операций (по дате создания)", "week")
                        .AddValue("week", "Неделя")
                        .AddValue("month", "Месяц")
                        .AddValue("2month", "2 месяца")
                        .AddValue("full", "Полный")
                    End With
                    ' Keys are built from a prefix and the type ID, for example type ID 3 yields
                    ' "kotvis3" and "kotunac3".
                    For Each kot As KKMOperationType In KKMOperationType.Types
                        With .AddGroup("kkmot_" & kot.ID, kot.Name)
                            .AddRight("kotvis" & kot.ID, "Создание", "False")
                            .AddRight("kotunac" & kot.ID, "Снятие с проведения", "False").AllowRequest = True
                            ' The acceptance-mark rights exist only for operation types that
                            ' require a signature.
                            If kot.MustSign Then
                                .AddRight("kotacc" & kot.ID, "Прометка о приеме", "False")
                                .AddRight("kotuacc" & kot.ID, "Снятие пометки о приеме", "False")
                            End If
                            ' These extra rights are added only to the groups of operation types
                            ' whose ID equals these literal values.
                            If kot.ID = 16 Then
                                .AddRight("cashmove_diff", "Разрешить любой конечный сейф", "False")
                            End If
                            If kot.ID = 6 Then
                                .AddRight("cash_allowbuh", "Разрешить расходы с бухгалтерских сейфов", "False")
                            End If
                            If kot.ID = 14 Then
                                .AddRight("incass_allowfrombuh", "Разрешить инкассировать с бухгалтерских сейфов", "False")
                            End If
                            If kot.ID = 9 Then
                                .AddRight("incass_avancefrombuh", "Разрешить авансы с бухгалтерских сейфов", "False")
                            End If
                            If kot.ID = 12 Then
                                .AddRight("safe_canbuh", "Разрешить авансы с бухгалтерских сейфов", "False")
                            End If
                        End With
                    Next
                End With

                '### Выбор кассового договора
                With .AddGroup("buh_selectkkmcont", "Выбор кассового договора")
                    .AddRight("buh_selkkmcashbalance", "Показывать баланс кассового договора и сейфа", "False")
                    .AddRight("buh_selkkmbuhbalance", "Показывать баланс наличных бухгалтерии", "False")
                End With

            End With

            '### Обработка возвратов
            With .AddGroup("buh_returns", "Обработка возвратов")
                .AddRight("buh_sfret_primaryinfo", "Проведения счет-фактуры по отказам в возврате")
                .AddRight("buh_sfret_changelinks", "Формирование ссылок на рекламации для счет-фактуры по возврату")
            End With

        End With
        Return c_rights
    End Function

    ''' <summary>
    ''' Runs the connect-time setup: it builds the ribbon, registers sales and bank documents, and
    ''' hooks barcode, login and journal source-request handling.
    ''' </summary>
    Public Overrides Sub OnConnect()
        InitInterface()
        RegisterSales.RegisterOrderDocuments()
        RegisterBank.RegisterBankEntrys()
        ' Barcodes carrying the "CO" command are routed to KKMSign.
        GlobalBarcode.AddBarcodeCommand("CO", New GlobalBarcode.OnBarcodeCommandEventHandler(AddressOf KKMSign))
        AddHandler GlobalAutentification.UserIn,
        Sub()
            ' RightsEx runs before RefreshRights, so the organisation rights are merged on the
            ' first login, while the buttons are refreshed at every login.
            RightsEx()
            RefreshRights()
            ' Both dynamic collections are dumped at every login, not only the first one.
            Call DatabaseServices.DumpDynamicCollection(9, Externals.ExternalTypes)
            Call DatabaseServices.DumpDynamicCollection(17, KKMOperationType.Types)
        End Sub

        AddHandler DDSServices.OnSourceReques,
        Sub(ByVal e As DDSServices.RequestArgs)
            ' Entries from other sources are left unhandled here for other subscribers.
            If e.entry.Source <> 140 Then Exit Sub
            ' The request counts as handled even when the operation is not found below.
            e.handled = True
            ' The entry's Object is used as the operation key, and IsNew signals that no stored
            ' operation matched it.
            Dim kko As New KKMOperations(e.entry.Object)
            If kko.IsNew Then
                UI.Error("Запрошенная кассовая операция не найдена")
                Exit Sub
            End If
            kko.Edit()
        End Sub
    End Sub

    ''' <summary>
    ''' Holds the single journal window so repeated clicks reuse it instead of opening copies.
    ''' </summary>
    Private c_journal As frmExternalJournal

    Private Sub btnExtDocJournal_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExtDocJournal.ItemClick
        ' A new window is created only when none exists or the previous one was closed and
        ' disposed. Activate runs in both cases.
        If c_journal Is Nothing OrElse c_journal.IsDisposed Then
            c_journal = New frmExternalJournal()
            c_journal.MdiParent = soldaro.pos.Program.PrimaryWindow
            c_journal.Show()
        End If
        c_journal.Activate()
    End Sub

    Private Sub btnVendorBalances_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnVendorBalances.ItemClick
        Dim wnd As New frmVendorBalances
        wnd.MdiParent = soldaro.pos.Program.PrimaryWindow
        wnd.Show()
    End Sub

    ''' <summary>
    ''' The pivot opens as a modal dialog owned by the primary window.
    ''' </summary>
    Private Sub btnExtDocPivot_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExtDocPivot.ItemClick
        Dim wnd As New frmExternalDocumentsTotals
        wnd.ShowDialog(soldaro.pos.Program.PrimaryWindow)
    End Sub

    Private c_kkmio As frmOperations

    ''' <summary>
    ''' Reuses one operations window, unlike the journal handler, and calls Activate only when the
    ''' window already existed.
    ''' </summary>
    Private Sub btnKKMIO_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKKMIO.ItemClick
        If c_kkmio Is Nothing OrElse c_kkmio.IsDisposed Then
            c_kkmio = New frmOperations
            c_kkmio.MdiParent = soldaro.pos.Program.PrimaryWindow
            c_kkmio.Show()
        Else
            c_kkmio.Activate()
        End If
    End Sub

    ''' <summary>
    ''' The safes and cash-state forms open as modal dialogs owned by the primary window.
    ''' </summary>
    Private Sub btnKKMSafes_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKKMSafes.ItemClick
        Dim wnd As New frmSafes
        wnd.ShowDialog(soldaro.pos.Program.PrimaryWindow)
    End Sub

    Private Sub btnCashState_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCashState.ItemClick
        Dim wnd As New frmCashState
        wnd.ShowDialog(soldaro.pos.Program.PrimaryWindow)
    End Sub

    ''' <summary>
    ''' Opens the cash operation named by a "CO" barcode. When called off the UI thread, it calls
    ''' itself again through Invoke on the primary window, so the form work always happens on the UI
    ''' thread.
    ''' </summary>
    Private Sub KKMSign(e1 As GlobalBarcode.BarcodeDataEventArgs)
        If soldaro.pos.Program.PrimaryWindow.InvokeRequired Then
            Dim del As New GlobalBarcode.OnBarcodeCommandEventHandler(AddressOf KKMSign)
            Call soldaro.pos.Program.PrimaryWindow.Invoke(del, e1)
        Else
            ' Handled is set before parsing, so the command counts as handled even if the
            ' operation is missing.
            e1.Handled = True
            ' Only the text after the last colon is used. Its last two characters are separated
            ' off, and the rest is the operation ID, for example a segment "4217" gives ID 42 and
            ' 17 for the last two.
            Dim strid = e1.Barcode.Split(":"c).Last
            Dim kid = CInt(Mid(strid, Len(strid) - 1))
            ' A segment of two characters or fewer leaves an empty ID, which CInt cannot convert.
            strid = Mid(strid, 1, Len(strid) - 2)
            Dim kko As New KKMOperations(CInt(strid))
            ' IsNew means no stored operation has this ID, so an error is shown instead of opening
            ' an editor.
            If kko.IsNew Then
                UI.Error("Операция №" & CInt(strid) & " не найдена. Возможно она была удалена.")
                Exit Sub
            End If
            kko.Edit()
        End If
    End Sub
End Class
