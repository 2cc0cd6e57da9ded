' Modal dialog for editing a service request attached to a work order. Edit stores the request,
' LoadInfo fills the fields and makes them read-only according to the request and its order's
' state, and OK validates, writes back and saves. The master chosen through the link is written to
' the request at once, not when OK is pressed.
Imports soldaro.pos
Imports System.Data.SqlClient
Imports taa.ui
Public Class frmWorkNaryadRequest

    Private c_req As WorkNaryadRequests

    Public Function Edit(ByVal r As WorkNaryadRequests)
        c_req = r
        LoadInfo()
        ' The result is True only when btnOK set DialogResult.OK, which it does only after a
        ' successful Save.
        Return Me.ShowDialog = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()
        With c_req
            txtMemo.Text = .Memo
            ' The memo is frozen when the request is Locked, and also when its order is running.
            If .Locked Then txtMemo.ReadOnly = True
            txtAnswer.Text = .Feedback
            RefreshMaster()
            Dim nar As New WorkNaryad(.NaryadID, Nothing)
            ' Once an order is running, the master can no longer be changed and the form shrinks
            ' to a height of 515.
            If nar.IsRunned Then
                txtMemo.ReadOnly = True
                lnkMaster.Enabled = False
                Me.Height = 515
            End If
            ' The answer can't be edited once the order has a Completed value.
            If nar.Completed <> Nothing Then
                txtAnswer.ReadOnly = True
            End If
        End With
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMemo.TextChanged
        ' With 12 characters typed and a MaxLength of 500, this shows "<b>12</b> из <b>500</b>".
        lblLength.Text = String.Format("<b>{0}</b> из <b>{1}</b>", txtMemo.TextLength, txtMemo.MaxLength)
    End Sub

    Private Sub RefreshMaster()
        ' Master holds a key into ManagersService.Managers, and an empty string means no master.
        If c_req.Master <> "" Then
            lnkMaster.Text = ManagersService.Managers.Item(c_req.Master).FullName
        Else
            lnkMaster.Text = "не указан"
        End If
    End Sub

    Private Sub lnkMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkMaster.Click
        Dim fr As New frmMasterSelect
        Dim wn As New WorkNaryad(c_req.NaryadID, Nothing)
        ' The list of masters offered is driven by the order's WorkAt value.
        Dim m As Manager = fr.SelectMaster(wn.WorkAt)
        If m IsNot Nothing Then
            c_req.Master = m.UID
            lnkMaster.Text = m.FullName
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If txtMemo.Text.Trim = "" Then
            UI.Warning("Укажите текст заявки на обслуживание", Nothing)
            Exit Sub
        End If
        With c_req
            .Memo = txtMemo.Text.Trim
            ' FeedbackDate is stamped only when the first non-empty answer replaces an empty one,
            ' so later edits keep the original date.
            If .Feedback = "" And txtAnswer.Text.Trim <> "" Then .FeedbackDate = Now
            .Feedback = txtAnswer.Text.Trim
            ' If the save fails, the dialog stays open with the edits so the user can retry.
            If .Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Error("Не удалось сохранить изменения", Nothing)
            End If
        End With
    End Sub

    Private Sub txtAnswer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAnswer.TextChanged
        lblAnswerLen.Text = String.Format("<b>{0}</b> из <b>{1}</b>", txtAnswer.TextLength, txtAnswer.MaxLength)
    End Sub

    Private Sub txtMemo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemo.Enter
        ' Spell checking starts only on fields that can still be edited.
        If Not txtMemo.ReadOnly Then
            Services.SpellCheck(txtMemo)
        End If
    End Sub

    Private Sub txtAnswer_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAnswer.Enter
        If Not txtAnswer.ReadOnly Then
            Services.SpellCheck(txtAnswer)
        End If
    End Sub

End Class
