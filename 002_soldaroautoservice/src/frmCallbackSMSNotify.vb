' Collects the selected callback entries that have a client phone, lets the user edit an SMS
' template, then sends one SMS per entry on a background worker and marks the entries that were
' sent as notified in the database. Notify must run first, because it fills the task list, the
' callback ID and our contact number that the preview, BuildMessage and the worker all read.
' Editing the template refreshes a preview built from the first task and enables or disables
' sending by its length. Notify returns True only when the dialog closes with OK, which happens
' after the database update succeeds.
Imports soldaro.pos, soldaro.services, soldaro.shop
Imports taa.ui

Public Class frmCallbackSMSNotify
    ''' <summary>
    ''' Taken from the first row read, so every message uses this one callback's description.
    ''' </summary>
    Dim c_CallID As Integer = 0
    Dim c_ournum As String = ""
    Dim c_task As New List(Of NotifyTask)
    ''' <summary>
    ''' IDs whose SendSMS call returned True; the worker fills it and the completion handler reads
    ''' it.
    ''' </summary>
    Dim c_notified As New List(Of Integer)
    ''' <summary>
    ''' Our number comes from the manager's work phone, or else the first comma-separated phone of
    ''' the division branding; with neither, it returns False without showing the dialog.
    ''' </summary>
    Public Function Notify(ByVal recs As List(Of Integer)) As Boolean
        Dim all As Brandings = Nothing
        If DevisionServices.CurrentDevision.Branding > 0 Then all = New Brandings(DevisionServices.CurrentDevision.Branding, Nothing)

        ' Наш телефон
        If ManagersService.CurrentManager.WorkPhone <> "" Then
            c_ournum = SMS.ClearNumber(ManagersService.CurrentManager.WorkPhone)
        ElseIf all IsNot Nothing Then
            c_ournum = SMS.ClearNumber(all.Phone.Split(","c).First)
        Else
            UI.Error("Для вашего подразделения не настроен рабочий телефон", Nothing)
            Return False
        End If

        ' Поиск записей 
        Dim ids As String = ""
        ' Builds the comma list for the IN clause; for example, 5 and 9 give "5,9".
        For Each v As Integer In recs
            ids &= If(ids = "", "", ",") & v
        Next
        c_task.Clear()
        ' Only open entries that have a client and a non-empty phone become tasks; c_task is
        ' cleared first so a repeated call starts fresh.
        Dim r As SessionReader = PublicData.Session.ExecuteReader( _
            String.Format("select * from callbacks_CallbackEntry where ccbeID in ({0}) and clID is not null " & _
                "and clPhone <> '' and [ccbeClosed] is null", ids), False, Nothing)
        While r.Read
            If c_CallID = 0 Then c_CallID = CInt(r("ccbeCallback"))
            Dim nt As New NotifyTask
            With nt
                .ID = CInt(r("ccbeID"))
                .VIN = CStr(r("ccbeVIN"))
                .Number = CStr(r("clPhone"))
            End With
            c_task.Add(nt)
        End While
        r.Close()
        If c_task.Count = 0 Then
            UI.Error("Среди выбранных записей нет клиентов с зарегистрированными номерами телефонов", Nothing)
            Return False
        End If

        ' Начинаем уведомлять
        Dim all_numbers As String = ""
        For Each v As NotifyTask In c_task
            ' Numbers are normalized here so the label and the sends both use the cleaned form.
            v.Number = SMS.ClearNumber(v.Number)
            If all_numbers <> "" Then all_numbers &= ","
            all_numbers &= v.Number
        Next

        lblPhone.Text = all_numbers
        ' Setting the template raises TextChanged, which builds the preview from c_task(0), so the
        ' empty-list check above must come first.
        txtTemplate.Text = "Ваш а/м VIN**{VIN} участвует в сервисной компании{DESC}. Запись для устранения дефектов: {PHONE}"
        ' OK is set only by the worker completion handler after a successful update.
        Return Me.ShowDialog(Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function
    Private Function BuildMessage(ByVal nt As NotifyTask) As String
        Dim c As New CarCallbacks(c_CallID, Nothing)
        Dim reason As String = c.NotifyDescription
        If reason <> "" Then reason = String.Format(" ({0})", reason)
        ' Keeps the VIN from the 11th character on: a 17-character VIN gives its last 7, and one
        ' shorter than 11 gives an empty string.
        Dim vin As String = Mid(nt.VIN, 11)
        ' BuildMessage also runs on the worker thread, so the template is read through Invoke when
        ' needed.
        Dim ret As String = If(txtTemplate.InvokeRequired, CStr(txtTemplate.Invoke(New Func(Of String)(Function() txtTemplate.Text))), txtTemplate.Text)
        ret = Replace(ret, "{VIN}", vin, 1, -1, CompareMethod.Text)
        ret = Replace(ret, "{PHONE}", c_ournum, 1, -1, CompareMethod.Text)
        ' Each token is replaced at every occurrence, ignoring case.
        ret = Replace(ret, "{DESC}", reason, 1, -1, CompareMethod.Text)
        Return ret
    End Function
    Private Sub btnSend_Click(sender As Object, e As System.EventArgs) Handles btnSend.Click
        btnSend.Enabled = False
        btnCancel.Enabled = False
        ProgressBar1.Value = 0
        ' The bar counts messages, not percent: ReportProgress passes i + 1, so after three of
        ' five sends it shows 3 of 5.
        ProgressBar1.Maximum = c_task.Count
        pnlProgress.Show()
        wrkDo.WorkerReportsProgress = True
        wrkDo.RunWorkerAsync()
    End Sub
    Private Sub wrkDo_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles wrkDo.DoWork
        c_notified.Clear()
        For i As Integer = 0 To c_task.Count - 1
            Dim t_msg As String = ""

            t_msg = BuildMessage(c_task(i))
            ' A failed send is skipped, and the loop goes on to the next entry.
            If SMS.SendSMS("sms-sender.example", c_task(i).Number, t_msg) Then
                c_notified.Add(c_task(i).ID)
            End If
            wrkDo.ReportProgress(i + 1)
        Next
    End Sub
    Private Sub wrkDo_ProgressChanged(sender As System.Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles wrkDo.ProgressChanged
        ProgressBar1.Value = e.ProgressPercentage
    End Sub


    Private Sub wrkDo_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkDo.RunWorkerCompleted
        If e.Error Is Nothing Then
            ' On every failure path the buttons are re-enabled so the user can retry or cancel.
            If c_notified.Count = 0 Then
                UI.Error("Не удалось отправить ни одного сообщения", Nothing)
                btnCancel.Enabled = True
                btnSend.Enabled = True
                Return
            End If
            Dim all_ids As String = ""
            For Each v As Integer In c_notified
                all_ids &= If(all_ids = "", "", ",") & v
            Next
            ' Only the entries that were sent are stamped with notify type 1, the server time and
            ' the SQL login name.
            PublicData.Session.Execute(String.Format( _
                "update [dbo].[CarCallbackEntry] set [ccbeNotifyType] = 1, [ccbeNotifyDate] = getdate(), [ccbeNotifer] = suser_sname() " & _
                    "where [ccbeID] in ({0})", all_ids), False, Nothing)
            ' The session reports failure through LastException rather than by throwing, so it is
            ' checked here.
            If PublicData.Session.LastException Is Nothing Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Error(PublicData.Session.LastException, Nothing)
                btnCancel.Enabled = True
                btnSend.Enabled = True
            End If
        Else
            UI.Error(e.Error, Nothing)
            btnCancel.Enabled = True
            btnSend.Enabled = True
        End If
    End Sub
    Private Class NotifyTask
        Public ID As Integer
        Public VIN As String = ""
        Public Number As String = ""
    End Class
    Private Sub txtTemplate_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTemplate.TextChanged
        txtMessage.Text = BuildMessage(c_task(0))
    End Sub
    Private Sub txtMessage_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMessage.TextChanged
        ' A preview longer than 134 characters shows the count in red and disables Send.
        If txtMessage.TextLength > 134 Then
            lblState.Text = String.Format("<b>{0}</b> из <b>134</b> <color=red><b>превышена допустимая длина сообщения</b></color>", txtMessage.TextLength)
            btnSend.Enabled = False
        Else
            lblState.Text = String.Format("<b>{0}</b> из <b>134</b>", txtMessage.TextLength)
            btnSend.Enabled = True
        End If
    End Sub
End Class
