' Sets the outcome code of a quality-control call about a client's tasks. CallResolution first
' classifies the call automatically from its hang-up cause, talk duration and ringing time,
' returning True without any window. Otherwise LoadInfo enables and preselects result options from
' the call and a stored procedure's per-task result, and the user confirms in a modal dialog. OK
' writes the checked option to ResultID, and closing any other way returns False.
Imports System.Data.SqlClient
Imports GemBox.Spreadsheet
Imports soldaro.services
Imports soldaro.tasks.ext
Imports soldaro.exceed
Imports soldaro.pos
Public Class frmQualityCallResult
    Dim c_task As List(Of soldaro.tasks.ext.Tasks)
    Dim c_call As QualityControlCalls

    Public Function CallResolution(ByVal task As List(Of soldaro.tasks.ext.Tasks), ByVal phonecall As QualityControlCalls) As Boolean
        c_task = task
        c_call = phonecall

        ' The reschedule calendar only accepts moments from 20 minutes to 3 days after the dialog
        ' is prepared.
        calShift.MinDate = Now.AddMinutes(20)
        calShift.MaxDate = Now.AddDays(3)

        If c_call.Cause = "USER_BUSY" Then c_call.ResultID = 3 : Return True
        ' The order of checks matters: a busy cause wins first, then with Duration 0 a Ringing of
        ' 15 gives 8 whatever the cause, while a Ringing of 25 gives 2 only when the caller
        ' cancelled.
        If c_call.Duration = 0 And c_call.Ringing < 20 Then c_call.ResultID = 8 : Return True
        If c_call.Duration = 0 And c_call.Ringing >= 20 And c_call.Cause = "ORIGINATOR_CANCEL" Then c_call.ResultID = 2 : Return True
        If ({"GATEWAY_DOWN", "NORMAL_TEMPORARY_FAILURE", "INTERWORKING", "CALL_REJECTED", "SERVICE_NOT_IMPLEMENTED", "MEDIA_TIMEOUT"}).Contains(c_call.Cause) Then c_call.ResultID = 1 : Return True

        LoadInfo()

        Return Me.ShowDialog(Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub LoadInfo()
        Dim strSql As String
        If c_call.Duration > 0 Then
            rbtWrong.Enabled = True
            rbtDiscard.Enabled = c_call.Duration > 0
            rbtDelay.Enabled = c_call.Duration > 0
            For Each t As soldaro.tasks.ext.Tasks In c_task
                strSql = String.Format("exec dbo.qualitycall_byworksresult {0}", t.ID)
                PublicData.Session.ExecuteReader(strSql, Sub(e)
                                                             If e.Reader.Read() Then
                                                                 ' Exit Sub leaves only this lambda for the current
                                                                 ' task, so a task under 3 points enables
                                                                 ' rescheduling and skips preselection, and a later
                                                                 ' task can still change the checked option.
                                                                 If e.Reader.Item("points") < 3 Then rbtReShedule.Enabled = c_call.Duration > 0 : Exit Sub

                                                                 If e.Reader.Item("success") = 0 Then Label3.Visible = True : rbtDiscard.Checked = True Else rbtComplete.Checked = True
                                                             End If
                                                         End Sub, 60)
            Next
            ' Complete needs more than 30 seconds of talk, so for a 25-second call any Complete
            ' preselected above is cleared.
            rbtComplete.Enabled = c_call.Duration > 30
            If Not rbtComplete.Enabled Then rbtComplete.Checked = False
        Else
            rbtProblem.Enabled = Not ({"NORMAL_CLEARING", "ORIGINATOR_CANCEL", "USER_BUSY"}).Contains(c_call.Cause)
            rbtNoAnswer.Enabled = True

            If c_call.Cause = "USER_BUSY" Then rbtNoAnswer.Checked = True
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If rbtProblem.Checked Then
            c_call.ResultID = 1
        ElseIf rbtNoAnswer.Checked Then
            c_call.ResultID = 2
        ElseIf rbtReShedule.Checked Then
            c_call.ResultID = 9
        ElseIf rbtWrong.Checked Then
            c_call.ResultID = 4
        ElseIf rbtDiscard.Checked Then
            c_call.ResultID = 6
        ElseIf rbtDelay.Checked Then
            c_call.ResultID = 10
        ElseIf rbtComplete.Checked Then
            c_call.ResultID = 7
        End If

        Me.DialogResult = DialogResult.OK

        Me.Close()
    End Sub

    Private Sub rbtReShedule_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtReShedule.CheckedChanged
        calShift.Enabled = rbtReShedule.Checked
    End Sub
End Class
