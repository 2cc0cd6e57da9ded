' Shows a quality-control task for a work order and lets the assigned manager complete it, or the
' task owner close it. Edit stores the task and picks a manager. LoadInfo fills the labels from
' QualityByWorks, builds the work order and client objects, and then calls RefreshClient and
' RefreshWorkState. RefreshWorkState decides which completion controls are visible, and the button
' and link handlers call it again after each successful action.
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.shop
Imports soldaro.store
Imports soldaro.tasks.ext
Imports taa.ui

Public Class frmTaskTypeServiceProblem
    Private c_task As soldaro.tasks.ext.Tasks
    Private c_man As Manager
    Private c_naryad As WorkNaryad
    Private c_client As Client
    Private c_cont As soldaro.store.FileContainer

    ''' <summary>
    ''' Holds the task passed to Edit, so it is Nothing until Edit has run.
    ''' </summary>
    Public ReadOnly Property Task() As soldaro.tasks.ext.Tasks
        Get
            Return c_task
        End Get
    End Property

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Friend Sub Edit(ByVal v_task As soldaro.tasks.ext.Tasks)
        c_task = v_task
        ' The manager is taken from the current user's link, or from the task's first link when there is none.
        Dim v_my_link As TasksLinks = c_task.GetMyLink
        If (v_my_link IsNot Nothing) Then
            c_man = CType(ManagersService.Managers(v_my_link.Manager), Manager)
        Else
            c_man = CType(ManagersService.Managers(c_task.Links(0).Manager), Manager)
        End If
        ' LoadInfo must run before the checks below, because it is what assigns c_client, whose
        ' Phone is read there.
        LoadInfo()

        ' When the current user has a link and the task is not ready, an empty internal phone for
        ' the manager or an empty client phone shows an error and returns, so the form is never
        ' shown.
        If (c_task.GetMyLink IsNot Nothing) And Not c_task.IsReady Then
            If (c_man.InternalPhone = "") Then
                UI.Error(String.Format("К учетной записи исполнителя <b>{0}</b> не привзяан внутренний номер телефона, в связи с чем не возможно идентифицировать ваш звонок клиенту.", c_man.Name), Nothing)
                Return
            End If

            If (c_client.Phone = "") Then
                UI.Error("У клиента по которому поставлена задача не указан контактный номер телефона. Выполнение задачи без него не возможно.", Nothing)
                Return
            End If
        Else
        End If

        Me.Show(soldaro.pos.Program.PrimaryWindow)
    End Sub

    Private Sub LoadInfo()
        Dim v_quality As QualityByWorks = QualityByWorks.CreateByTask(c_task.Link)
        ' The codes 1 and 2 map to no problem and problem; any other value, including 0, shows as
        ' undetermined.
        If v_quality.ServiseIsGood = 1 Then
            Me.lblServProblem.Text = "Проблем нет"
        ElseIf v_quality.ServiseIsGood = 2 Then
            Me.lblServProblem.Text = "Проблема"
        Else
            Me.lblServProblem.Text = "Не определено"
        End If

        Me.Label2.Text = v_quality.ServiceProblem


        If v_quality.WorksIsGood = 1 Then
            Me.lblWorkProblem.Text = "Проблем нет"
        ElseIf v_quality.WorksIsGood = 2 Then
            Me.lblWorkProblem.Text = "Проблема"
        Else
            Me.lblWorkProblem.Text = "Не определено"
        End If

        Me.Label4.Text = v_quality.WorksProblem

        ' RecomendLevel 1, 2 and 3 map to high, low and absent trust; any other value shows as
        ' undetermined.
        Select Case v_quality.RecomendLevel
            Case 1
                Me.lblTrust.Text = "Высокий"
            Case 2
                Me.lblTrust.Text = "Низкий"
            Case 3
                Me.lblTrust.Text = "Отсутствует"
            Case Else
                Me.lblTrust.Text = "Не определен"
        End Select

        Me.Label6.Text = v_quality.Resume

        ' The first calls control is keyed by the linked task's Link, and the second by this
        ' task's own GUID.
        Me.CtrlQualityControlCalls1.SetLink(Me.c_task.Link)
        Me.CtrlQualityControlCalls2.SetLink(Me.c_task.GUID)

        c_naryad = New WorkNaryad(v_quality.Naryad, Nothing)
        Me.c_client = New Client(c_naryad.Client, Nothing)
        Me.lnkNaryad.Text = String.Format("{0} №{1}", c_naryad.GetDefinition.Name, c_naryad.ID)

        ' A separate Tasks object is loaded from c_task.Link and its links reloaded, so Label13
        ' shows the first manager of that linked task, not of c_task.
        Dim v_tsk As New soldaro.tasks.ext.Tasks(c_task.Link, Nothing)
        v_tsk.ReloadLinks(Nothing)
        Dim v_man_guid As String = v_tsk.Links(0).Manager
        Me.Label13.Text = ManagersService.Managers(v_man_guid).FullName

        RefreshClient()
        RefreshWorkState()
    End Sub

    Private Sub RefreshClient()
        ' An address stored in the client's "obrash" field wins; only when it is blank after
        ' trimming is one built from the name fields.
        Dim v_obrash As String = Me.c_client.GetEx("obrash", "").Trim

        If (v_obrash = "") Then
            Dim v_mas() As String = Me.c_client.FullName.Split(" "c)

            ' With firstname "A" and secondname "B" the address becomes "A B"; with secondname
            ' empty it is just "A".
            If (Me.c_client.GetEx("secondname", "") = "") Then
                v_obrash = Me.c_client.GetEx("firstname", "")
            Else
                v_obrash = String.Format("{0} {1}", Me.c_client.GetEx("firstname", ""), Me.c_client.GetEx("secondname", ""))
            End If
        End If

        lnkClient.Text = String.Format("{0} (обращение: {1}) тел: {2}", Me.c_client.FullName, v_obrash, Me.c_client.Phone)
    End Sub

    Private Sub lnkNaryad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkNaryad.Click
        c_naryad.OpenMe()
    End Sub
    Dim c_canexit As Boolean = True


    Private Sub frmTaskTypeServiceProblem_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        ' Closing goes ahead while c_canexit is True; otherwise it is cancelled and an alert is
        ' shown.
        If (Me.c_canexit) Then
        Else
            e.Cancel = True
            UI.Alert("Нельзя закрыть задачу во время звонка", Nothing)
        End If
    End Sub

    Private Sub tabPrimary_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabPrimary.SelectedPageChanged
        ' The second calls control loads its items only when its tab is selected.
        If (Me.tabPrimary.SelectedTabPage Is Me.tapYouCalls) Then
            Me.CtrlQualityControlCalls2.LoadItems()
        End If
    End Sub

    Private Sub btnCloseTask_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCloseTask.Click
        If (Me.c_task.Complete) Then
            RefreshWorkState()
        End If
    End Sub

    Private Sub lnkFiles_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkFiles.Click
        c_cont.OpenReadOnly()
    End Sub

    Private Sub RefreshWorkState()
        ' Both buttons are hidden first, so each branch below only turns on the controls for its
        ' own state.
        Me.btnCloseTask.Visible = False
        Me.btnComplete.Visible = False

        Dim v_link As TasksLinks = Me.c_task.GetMyLink

        If (v_link IsNot Nothing) Then

            ' Date.MinValue in Completed marks the link as not yet completed.
            If (v_link.Completed <> Date.MinValue) Then
                Me.txtMemo.Text = v_link.Feedback
                Me.ctrlImages.SetID(v_link.ID, "", "")

                ' The file container is created once, keyed by the link's GUID, and reused on
                ' later refreshes; lnkFiles_Click relies on it having been set here.
                If (c_cont Is Nothing) Then
                    c_cont = New FileContainer(v_link.GUID, 8)
                End If

                If (c_cont.Files.Count > 0) Then
                    Me.lnkFiles.Text = String.Format("{0} файлов", c_cont.Files.Count)
                Else
                    Me.lnkFiles.Text = "без вложений"
                End If

                tapComplete.PageVisible = True
                tabPrimary.SelectedTabPage = tapComplete
            Else
                tapComplete.PageVisible = False
                btnCloseTask.Visible = True
            End If

        Else
            ' Without a link of their own, only the task's owner sees the complete button, and
            ' only while the task is not yet completed.
            If (Me.c_task.Owner = TaskController.CurrentOwner) Then
                If (Me.c_task.IsCompleted = False) Then
                    Me.btnComplete.Visible = True
                End If
            End If
        End If
    End Sub

    Private Sub lnkClient_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkClient.Click
        ' The client label is rebuilt only when Edit returns True.
        If (Me.c_client.Edit) Then
            RefreshClient()
        End If
    End Sub

    Private Sub btnComplete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnComplete.Click
        If (c_task.CloseTask) Then
            RefreshWorkState()
        End If
    End Sub
End Class
