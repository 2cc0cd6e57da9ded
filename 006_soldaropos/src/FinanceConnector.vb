' Adds a finance section to the main window's ribbon. On connect it puts a period group with one
' button onto the finance ribbon page. It also re-checks the group's enabled state each time a
' user logs in. The button opens a single periods form as an MDI child and reuses that form while
' it is still open. The rights definition declares three string-valued period rights, all
' defaulting to "False".
Imports DevExpress.XtraBars
Imports soldaro.services
Imports soldaro.passwords

Public Class FinanceConnector
    Inherits classEmptyJournal

    Private grpFinancePeriod As New DevExpress.XtraBars.Ribbon.RibbonPageGroup("Финансовый период") With {.ShowCaptionButton = False}
    Private WithEvents btnPeriods As New BarButtonItem With {
        .Caption = "Финансовые периоды",
        .Hint = "Управление финансовыми периодами",
        .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large,
        .Glyph = My.Resources.calendar_view_month}

    Private c_periods As frmFinancePeriods

    Public Overrides ReadOnly Property ID As String
        Get
            Return "finances"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Финансы"
        End Get
    End Property

    Public Overrides ReadOnly Property IsEnabled As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function GetRightsDefinition() As RightsDefinitions
        Dim definitions As New RightsDefinitions(ID)
        With definitions.AddGroup("fin_periods", "Периоды")
            ' Rights hold string values, so with a "False" default no user has them until they are
            ' granted; only fin_manageperiod is read in this class.
            .AddRight("fin_manageperiod", "Управление периодами", "False")
            .AddRight("fin_close", "Закрытие/открытие периода", "False")
            .AddRight("fin_lock", "Блокировка/разблокировка периода", "False")
        End With
        Return definitions
    End Function

    Private Sub RefreshRights()
        ' Compares with the literal string "True", so any other stored value, including an empty
        ' one, disables the whole group.
        grpFinancePeriod.Enabled = Rights.GetRight("fin_manageperiod") = "True"
    End Sub

    Public Overrides Sub OnConnect()
        Program.PrimaryWindow.ripFinance.Groups.Add(grpFinancePeriod)
        grpFinancePeriod.ItemLinks.Add(btnPeriods)
        ' Rights are not checked at connect time, so the group keeps its default enabled state
        ' until the first UserIn event fires.
        AddHandler GlobalAutentification.UserIn, Sub() RefreshRights()
    End Sub

    Private Sub btnPeriods_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPeriods.ItemClick
        ' A new form is created only when none exists or the previous one was closed and disposed;
        ' otherwise the existing window is just brought forward.
        If c_periods Is Nothing OrElse c_periods.IsDisposed Then
            c_periods = New frmFinancePeriods
            With c_periods
                .MdiParent = Program.PrimaryWindow
                .Show()
            End With
        End If
        c_periods.Activate()
    End Sub

End Class
