' Shows a task that asks whether an old contract should be closed, and lets the user either close
' it or postpone the decision. Edit stores the task, and LoadInfo builds a Contract from the
' task's link. LoadInfo then fills the labels with contract, payer, consignee and activity data
' before the form is shown. Postponing marks the task and the current user's task link completed,
' then reloads the task. Closing goes through frmContractClose.
Imports lordetra.ui.UI, System.Text, System.Linq
Imports soldaro.store.Connector, soldaro.services.SessionReader, soldaro.pos.Program

Public Class frmTaskTypeCloseOldContract

    Private c_task As soldaro.tasks.ext.Tasks
    Private c_cont As Contract

    Public ReadOnly Property Task() As soldaro.tasks.ext.Tasks
        Get
            Return c_task
        End Get
    End Property

#Region " Create/Show "

    ''' <summary>
    ''' c_task must be set before LoadInfo runs, because LoadInfo reads c_task.Link and
    ''' c_task.IsCompleted.
    ''' </summary>
    Public Overloads Sub Edit(ByVal t As soldaro.tasks.ext.Tasks)
        Me.c_task = t

        LoadInfo()

        Me.Show(soldaro.pos.Program.PrimaryWindow)
    End Sub

    Private Sub LoadInfo()

        Me.c_cont = New Contract(c_task.Link, Nothing)

        'Договор
        lblContract.Text = c_cont.GetDefinition().Name & " №" & c_cont.ID & If(c_cont.InNumber <> "", " (" & c_cont.InNumber & ")", "") & " от " & c_cont.Date.ToShortDateString

        'Дата действия договора
        If c_cont.EndDate = Nothing Then
            lblDate.Text = "Бессрочный"
        Else
            lblDate.Text = c_cont.EndDate.ToShortDateString
        End If

        'Плательщик
        Dim payer As New Client(c_cont.Client, Nothing)
        lblPayer.Text = payer.Name

        'Грузополучатель
        Dim getter As New Client(c_cont.Getter, Nothing)
        lblGetter.Text = getter.Name

        If c_task.IsCompleted = True Then
            Me.btnComplete.Visible = False
            Me.lblResult.Visible = True
            ' A completed task whose contract has no Closed date was finished by postponing, so
            ' the postpone result is shown. Otherwise the contract is closed and the close button
            ' is disabled.
            If c_cont.Closed = Nothing Then
                Me.lblResult.Text = "Отложено закрытие на 3 месяца"
            Else
                Me.lblResult.Text = "Договор закрыт"
                Me.btnCloseContract.Enabled = False
            End If
            Me.Label3.Visible = True
        Else
            ' Postponing is blocked only when an end date exists and has already passed.
            If c_cont.EndDate <> Nothing AndAlso c_cont.EndDate < Now Then 'Не даем дотложить если вид уже истек.
                Me.btnComplete.Enabled = False
                Me.btnComplete.ToolTipText = "Нельзя отложить закрытие договоров срок действия которых уже закончен"
            End If
        End If

        ' The contract ID is concatenated into the query text. Only the first row is read; if
        ' there is none, the labels keep their designer text.
        Dim rdr As soldaro.services.SessionReader = Session.ExecuteReader("exec dbo.contract_QuickInfo " & c_cont.ID, False, Nothing)
        If rdr.Read = True Then
            ' lastorder is read only when orders is above zero, e.g. orders 5 gives "5, последняя
            ' " followed by the date.
            If rdr("orders") > 0 Then
                Label6.Text = rdr("orders") & ", последняя " & CDate(rdr("lastorder")).ToShortDateString
            Else
                Label6.Text = "Отсутствуют"
            End If

            If IsDBNull(rdr("lastmoney")) = False Then
                Label8.Text = CDate(rdr("lastmoney")).ToShortDateString
            Else
                Label8.Text = "Отсутствуют"
            End If

            If IsDBNull(rdr("calls")) = False Then
                lblCall.Text = CDate(rdr("calls")).ToShortDateString
            Else
                lblCall.Text = "Звонки по контактам договора отсутствуют"
            End If
        End If
        rdr.Close()

    End Sub
#End Region

    Private Sub lnkHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkHelp.Click
        soldaro.pos.Help.ShowTopic(987890)
    End Sub

    Private Sub btnCloseContract_Click(sender As Object, e As EventArgs) Handles btnCloseContract.Click
        Dim f As New frmContractClose
        ' The task form closes only when frmContractClose reports success.
        If f.CloseContract(c_cont) = True Then
            Me.Close()
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnComplete_Click(sender As Object, e As EventArgs) Handles btnComplete.Click
        If QuestionImportant("Вы действительно хотите отложить закрытие? В случае отствуия движений по договору в течении следующих 3х месяцев задача будет сформирована повторно и отменить ее будет не возможно.", Nothing) = False Then
            Exit Sub
        End If

        Dim cmds As New Specialized.StringCollection
        With cmds
            ' The "is null" conditions keep a repeated postpone from overwriting earlier
            ' completion times. The second update touches only the link row of the current SQL
            ' login (suser_sname()).
            .Add($"update [dbo].[Tasks] set [taskReady] = getdate(), [taskCompleted] = getdate() where [taskID] = {c_task.ID} and [taskReady] is null")
            .Add($"update [dbo].[TasksLinks] set [tslCompleted] = getdate(), [tslFeedback] = 'Отложено закрытие на 3 месяца' where [tslParent] = {c_task.ID} and [tslManager] = suser_sname() and [tslCompleted] is null")
        End With
        ' Both updates are sent as one collection. The task is reloaded and the form closed only
        ' if ExecuteCollection returns True.
        If Session.ExecuteCollection(cmds, False) = True Then
            c_task.Reload()
            Me.Close()
        End If
    End Sub

    Private Sub frmTaskTypeCloseOldContract_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
