' Plugs the reports module into the POS ribbon and its rights system. GetRightsDefinition declares
' the module's rights, and every one of them defaults to "False". OnConnect adds the Data and
' assessment groups to the primary window's reports page, wires the button clicks and subscribes
' to user login. It then initialises every ReportDefinition in PerportGroups in ascending
' Priority. On each login, RefreshRights enables the three assessment buttons from the user's
' rights and lets each report definition refresh its own.
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Alerter
Imports DevExpress.XtraEditors
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.shop
Imports Xceed.Grid.ColumnStates

Public Class connector
    Inherits classEmptyJournal

    ''' <summary>
    ''' The assessment buttons below are only linked into this group in OnConnect, and their Enabled
    ''' state is set later by RefreshRights.
    ''' </summary>
    Private grdOcenca As New DevExpress.XtraBars.Ribbon.RibbonPageGroup("Оценка") With {.ShowCaptionButton = False}
    Private btnRepSMAO As New BarButtonItem With {.Caption = "Отчет СМАО", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, .Hint = "Формирование отчета СМАО за произвольный период"}
    Private btnRepReports As New BarButtonItem With {.Caption = "Реестр оценок", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, .Hint = "Формирование ресстра оценок за период"}
    Private btnRepQueue As New BarButtonItem With {.Caption = "Журнал осмотров", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, .Hint = "Формирование жкрнала осмотров за период"}


    ''' <summary>
    ''' This identifier matches the key passed to RightsDefinitions in GetRightsDefinition.
    ''' </summary>
    Public Overrides ReadOnly Property ID As String
        Get
            Return "reports"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Отчетность"
        End Get
    End Property

    Public Overrides ReadOnly Property IsEnabled As Boolean
        Get
            Return True
        End Get
    End Property


    ''' <summary>
    ''' Builds this module's rights catalogue with every right starting as the string "False".
    ''' RefreshRights compares stored values against the exact string "True", so any other value
    ''' leaves the matching button disabled.
    ''' </summary>
    Public Overrides Function GetRightsDefinition() As RightsDefinitions
        Dim rl_definition As New RightsDefinitions("reports")
        '===================================================================================
        Dim rg_expert As RightsDefinitions.RightGroup = Nothing
        rg_expert = rl_definition.AddGroup("rep_export", "Выгрузка")
        rg_expert.AddRight("rep_export_acc", "Доступ к выгрузкам", "False")
        rg_expert.AddRight("rep_manage", "Режим разработчика", "False")
        rg_expert = Nothing
        '===================================================================================
        Dim rg_ocenca As RightsDefinitions.RightGroup = Nothing
        rg_ocenca = rl_definition.AddGroup("rep_ocenca", "Оценка")
        rg_ocenca.AddRight("rep_ocenca_smao", "Отчет СМАО", "False")
        rg_ocenca.AddRight("rep_ocenca_resstr", "Реестр оценок", "False")
        rg_ocenca.AddRight("rep_ocenca_queue", "Журнал осмотров", "False")
        rg_ocenca = Nothing
        '===================================================================================
        Dim rg_as As RightsDefinitions.RightGroup = Nothing
        rg_as = rl_definition.AddGroup("rep_ocenca", "Автосервис")
        rg_as.AddRight("rep_as_worksperworker", "Работы по сотруднику", "False")
        rg_as.AddRight("rep_as_oborotpergoottype", "Обороты по типу товара", "False")
        rg_as = Nothing
        '===================================================================================
        Dim rg_credit As RightsDefinitions.RightGroup = Nothing
        rg_credit = rl_definition.AddGroup("rep_credits", "Кредиты")
        rg_credit.AddRight("rep_credit_perdevision", "Ресстр по отделам", "False")
        rg_credit.AddRight("rep_credit_perbank", "Ресстр по банкам", "False")
        rg_credit.AddRight("rep_credit_perman", "Ресстр по сотрудникам", "False")
        rg_credit = Nothing
        '===================================================================================
        rg_credit = rl_definition.AddGroup("rep_credits", "Договора")
        rg_credit.AddRight("rep_contract_state_paygraph", "Реестр графиков платежей и отсрочек", "False")
        rg_credit = Nothing
        '===================================================================================
        Dim rg_dayclose As RightsDefinitions.RightGroup = Nothing
        rg_dayclose = rl_definition.AddGroup("closeday", "Дневной отчет")
        rg_dayclose.AddRight("dayclose_all", "Полный доступ к дневным отчетам", "False")
        rg_dayclose.AddRight("rep_closedayunlim", "Разрешить доступ в POS с просроченным дневным отчетом", "False")
        rg_dayclose.AddRight("dayclose_skip3", "Скрывать предупреждение, если отчет не формируется менее 3х дней", "False")
        rg_dayclose = Nothing
        '===================================================================================
        Return rl_definition
    End Function

    '==========================================================================================
    ' Отчеты общего характера
    Private WithEvents grpDataRep As New DevExpress.XtraBars.Ribbon.RibbonPageGroup("Данные") With {.ShowCaptionButton = False}
    ''' <summary>
    ''' Declared WithEvents so its click is bound through the Handles clause, unlike the assessment
    ''' buttons, which are wired with AddHandler in OnConnect.
    ''' </summary>
    Private WithEvents btnDatarep As New BarButtonItem With {.Caption = "Выгрузка данных", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, .Hint = "Формирование файлов выгрузки данных"}

    ''' <summary>
    ''' Runs on each UserIn event, so until the first login the assessment buttons keep the Enabled
    ''' state they were created with. Example: a stored rep_ocenca_smao of "True" enables the SMAO
    ''' button, while "False" or any other string disables it.
    ''' </summary>
    Private Sub RefreshRights()
        btnRepSMAO.Enabled = (Rights.GetRight("rep_ocenca_smao") = "True")
        btnRepReports.Enabled = (Rights.GetRight("rep_ocenca_resstr") = "True")
        btnRepQueue.Enabled = (Rights.GetRight("rep_ocenca_queue") = "True")
        ' Each PerportGroups entry is cast to ReportDefinition, so an entry of another type throws
        ' InvalidCastException. Priority sorts ascending; for example, a group returning 50
        ' refreshes before one left at 100.
        For Each rdef In (From rd In Definitions.PerportGroups Select r = CType(rd, ReportDefinition) Order By r.Priority)
            rdef.RefreshRights()
        Next
    End Sub
    ''' <summary>
    ''' Needs PrimaryWindow and its ripReports page to exist already. Each call adds the groups,
    ''' click handlers and login subscription again, so a second call would duplicate them.
    ''' </summary>
    Public Overrides Sub OnConnect()
        btnDatarep.ImageOptions.SvgImage = My.Resources.exporttoxlsx

        '=========================================================================================
        grpDataRep.ItemLinks.Add(btnDatarep)
        pos.Program.PrimaryWindow.ripReports.Groups.Add(grpDataRep)


        '=========================================================================================
        grdOcenca.ItemLinks.Add(btnRepSMAO)
        ' The dialog is modal and owned by the primary window. ShowDialog does not dispose the
        ' form on close, so it is disposed explicitly once the dialog returns.
        AddHandler btnRepSMAO.ItemClick, Sub()
                                             Dim frm As New frmOcencaSMAO2
                                             frm.ShowDialog(pos.Program.PrimaryWindow)
                                             frm.Dispose()
                                         End Sub
        grdOcenca.ItemLinks.Add(btnRepReports)
        AddHandler btnRepReports.ItemClick, Sub()
                                                Dim frm As New frmOcencaReports
                                                frm.ShowDialog(pos.Program.PrimaryWindow)
                                                frm.Dispose()
                                            End Sub
        grdOcenca.ItemLinks.Add(btnRepQueue)
        AddHandler btnRepQueue.ItemClick, Sub()
                                              Dim frm As New frmOcencaQueue
                                              frm.ShowDialog(pos.Program.PrimaryWindow)
                                              frm.Dispose()
                                          End Sub
        pos.Program.PrimaryWindow.ripReports.Groups.Add(grdOcenca)
        ' Rights are not applied here; they only take effect on the next UserIn event.
        AddHandler GlobalAutentification.UserIn, Sub()
                                                     RefreshRights()
                                                 End Sub
        ' Definitions initialise in the same ascending Priority order that RefreshRights uses.
        For Each rdef In (From rd In Definitions.PerportGroups Select r = CType(rd, ReportDefinition) Order By r.Priority)
            rdef.Initialise()
        Next
    End Sub


    ''' <summary>
    ''' This form opens as a non-modal MDI child of the primary window. Each click creates a new
    ''' instance, so several can be open at once, and none is disposed here.
    ''' </summary>
    Private Sub btnDatarep_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnDatarep.ItemClick
        Dim frm As New frmDataReports
        With frm
            .MdiParent = pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

End Class
