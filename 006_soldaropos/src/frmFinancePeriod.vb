' Displays one finance period and lets the user close or reopen it, lock or unlock it, and edit
' its comment. Open must be called first: it binds the period, points the history control at the
' period's GUID, fills the labels and only then shows the form as an MDI child. The period's
' events drive the refresh: each close or lock change re-runs RefreshState, and history reloads
' only when its tab is the selected page.
Imports lordetra.ui

Public Class frmFinancePeriod
    Private WithEvents c_period As FinancePeriod

    Public ReadOnly Property Period As FinancePeriod
        Get
            Return c_period
        End Get
    End Property

    ''' <summary>
    ''' The closed label is updated here too, because LoadInfo runs only once, from Open.
    ''' </summary>
    Private Sub c_period_PeriodCloseChanged() Handles c_period.PeriodCloseChanged
        lblClosed.Text = If(c_period.Closed, "Да", "Нет")
        RefreshState()
        If tabPrimary.SelectedPage Is tapHistory Then CtrlHistory1.LoadHistory()
    End Sub

    ''' <summary>
    ''' The period reports a cancelled close as a list of exceptions, and they are shown together in
    ''' one error dialog.
    ''' </summary>
    Private Sub c_period_PeriodCloseCanceled(e As List(Of Exception)) Handles c_period.PeriodCloseCanceled
        frmCompleteErrors.ShowErrors(e)
    End Sub

    Private Sub c_period_PeriodLockChanged() Handles c_period.PeriodLockChanged
        RefreshState()
        If tabPrimary.SelectedPage Is tapHistory Then CtrlHistory1.LoadHistory()
    End Sub
    Public Sub Open(fp As FinancePeriod)
        c_period = fp
        CtrlHistory1.setObject(c_period.GUID)
        LoadInfo()
        MdiParent = Program.PrimaryWindow
        Show()
    End Sub

    ''' <summary>
    ''' Visibility follows the period state, so only one button of each pair shows. Enabled follows
    ''' the user's right, which counts as granted only when GetRight returns exactly the string
    ''' "True".
    ''' </summary>
    Private Sub RefreshState()
        btnPeriodClose.Visible = Not c_period.Closed
        btnUnClosePeriod.Visible = c_period.Closed
        btnPeriodClose.Enabled = Rights.GetRight("fin_close") = "True"
        btnUnClosePeriod.Enabled = Rights.GetRight("fin_close") = "True"
        btnLock.Visible = Not c_period.Locked
        btnUnLock.Visible = c_period.Locked
        btnLock.Enabled = Rights.GetRight("fin_lock") = "True"
        btnUnLock.Enabled = Rights.GetRight("fin_lock") = "True"
    End Sub
    Private Sub LoadInfo()
        Text = "Период: " & c_period.Year & " " & MonthName(c_period.Month)
        lblPeriod.Text = c_period.Begin.ToShortDateString & " - " & c_period.End.ToShortDateString
        lblClosed.Text = If(c_period.Closed, "Да", "Нет")
        txtComment.Text = c_period.Comment
        RefreshState()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    '<---флаг сделан для того, чтобы не обрабытывать изменения его пользователем
    Private c_loading As Boolean = True

    ''' <summary>
    ''' Each keystroke writes the comment into the period and saves it at once.
    ''' </summary>
    Private Sub txtComment_TextChanged(sender As Object, e As EventArgs) Handles txtComment.TextChanged
        If c_loading = True Then Return
        With c_period
            .Comment = txtComment.Text
            .Save(Nothing)
        End With
    End Sub
    '--->

    Private Sub frmFinancePeriod_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Load fires from Show in Open, after LoadInfo has filled txtComment, so the initial text
        ' never triggers a save.
        c_loading = False
    End Sub

    Private Sub btnPeriodClose_Click(sender As Object, e As EventArgs) Handles btnPeriodClose.Click
        If Not UI.QuestionImportant("Вы действительно хотите закрыть финансовый период? При закрытии периода производится расчет и фиксация всех финансовых показателей за период.", Nothing) Then Return
        ' The period is saved before closing; if saving fails, closing is not attempted.
        If Not c_period.Save(Nothing) Then
            lordetra.ui.UI.Error("Не удалось подготовить период к закрытию", Nothing)
            Return
        End If

        c_period.ClosePeriod(True)
    End Sub

    Private Sub btnUnClosePeriod_Click(sender As Object, e As EventArgs) Handles btnUnClosePeriod.Click
        c_period.UnClosePeriod()
    End Sub

    Private Sub btnLock_Click(sender As Object, e As EventArgs) Handles btnLock.Click
        If Not UI.QuestionImportant("Вы действительно хотите заблокировать финансовый период? После блокировки периода все изменения в первичных документах будут невозможны.", Nothing) Then Return
        c_period.PeriodLock(True)
    End Sub

    Private Sub btnUnLock_Click(sender As Object, e As EventArgs) Handles btnUnLock.Click
        c_period.PeriodUnLock(True)
    End Sub

    ''' <summary>
    ''' History is loaded only when its tab becomes selected.
    ''' </summary>
    Private Sub tabPrimary_SelectedPageChanged(sender As Object, e As DevExpress.XtraBars.Navigation.SelectedPageChangedEventArgs) Handles tabPrimary.SelectedPageChanged
        If tabPrimary.SelectedPage Is tapHistory Then CtrlHistory1.LoadHistory()
    End Sub
End Class
