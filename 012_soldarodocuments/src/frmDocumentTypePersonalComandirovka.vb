' A modal editor for one document: Edit binds it, shows its chain tab when it has one, fills two
' date pickers and a reason box from its extended fields, and locks the inputs once the document
' is started. Each edit to the dates or reason is written back through SetEx and saved at once,
' then the document comment is rebuilt from its definition's task description. Signing starts the
' document, and the started and accepted events re-run the lock check.
Imports taa.ui
Imports program

Public Class frmDocumentTypePersonalComandirovka
    Inherits System.Windows.Forms.Form

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only for a DialogResult of OK. The form disposes itself when the dialog closes,
    ''' so each instance serves a single Edit call.
    ''' </summary>
    Friend Function Edit(ByVal doc As documents.ext.Documents) As Boolean
        Me.c_doc = doc
        Me.c_doc.FillChain()
        If Me.c_doc.Chains.Count > 0 Then
            Me.SignFlowControl1.SetDocument(Me.c_doc)
        Else
            Me.tapChain.PageVisible = False
        End If
        LoadInfo()
        RefreshLockState()
        Try
            Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
        Finally
            Dispose()
        End Try
    End Function

    Dim WithEvents c_doc As documents.ext.Documents

    ''' <summary>
    ''' Everything is locked first and unlocked only while the document is not started, so starting
    ''' it freezes the dates and the reason.
    ''' </summary>
    Private Sub RefreshLockState()
        Me.btnSigned.Visible = False
        Me.calBegin.Enabled = False
        Me.calEnd.Enabled = False
        Me.txtReason.ReadOnly = True
        Me.btnSigned.Visible = False
        If Not Me.c_doc.IsStarted Then
            Me.btnSigned.Visible = True
            Me.calBegin.Enabled = True
            Me.calEnd.Enabled = True
            Me.txtReason.ReadOnly = False
        End If
    End Sub

    Private Sub LoadInfo()
        Me.lblManager.Text = soldaro.pos.ManagersService.Managers.Item(Me.c_doc.Owner).Name
        ' A new document has no "begin", so both dates default to tomorrow and are saved right
        ' away. For example, opened on the 10th, both become the 11th.
        If Me.c_doc.GetEx("begin", "") = "" Then
            Me.c_doc.SetEx("begin", Today.AddDays(1))
            Me.c_doc.SetEx("end", Today.AddDays(1))
            If Not Me.c_doc.Save(Nothing) Then UI.Error(Session.LastException, Nothing)
        End If
        'если у пользователя нет прав на изменение прошедших дат, запрещаем ему это
        If Not soldaro.pos.Rights.GetRight("docf_anydate") = True.ToString Then
            Me.calBegin.MinDate = Me.c_doc.Date.AddDays(1)
            Me.calEnd.MinDate = Me.c_doc.Date.AddDays(1)
        End If
        ' c_loading is still True here, because Load has not fired yet, so these assignments do
        ' not trigger saves.
        Me.calBegin.Value = Me.c_doc.GetEx("begin", "")
        Me.calEnd.Value = Me.c_doc.GetEx("end", "")
        Me.txtReason.Text = c_doc.GetEx("reason", "")
    End Sub

    ''' <summary>
    ''' Saves only when the generated description differs from the stored comment.
    ''' </summary>
    Private Sub RefreshTitle()
        Dim d As String
        d = Me.c_doc.GetDefintion.GetTaskDescription(Me.c_doc)
        If Me.c_doc.Comment <> d Then
            With Me.c_doc
                .Comment = d
                If Not .Save(Nothing) Then UI.Error(Session.LastException, Nothing)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Stays True until the Load event, which fires inside ShowDialog after LoadInfo has filled the
    ''' controls.
    ''' </summary>
    Private c_loading As Boolean = True
    Private c_left As Integer = 0
    Private Sub frmDocumentPersonalRest_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.c_loading = False
    End Sub

    Private Sub btnSigned_Click(sender As System.Object, e As System.EventArgs) Handles btnSigned.Click
        ' Rejects a begin date on or before the document date unless the user has the right. For
        ' example, a document dated the 5th with begin on the 5th is refused.
        If Me.c_doc.Date >= Me.calBegin.Value And Not soldaro.pos.Rights.GetRight("docf_anydate") = True.ToString Then
            UI.Error("Нельзя оформить командировку задним числом", Nothing)
            Exit Sub
        End If
        Me.c_doc.StartDocument(True)
    End Sub

    Private Sub calBegin_ValueChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles calBegin.ValueChanged, calEnd.ValueChanged
        ' MinDate is reset first so that the new MaxDate, the end of the begin date's year, cannot
        ' clash with an older MinDate. Then the end date cannot precede the begin date.
        Me.calEnd.MinDate = System.Windows.Forms.DateTimePicker.MinimumDateTime
        Me.calEnd.MaxDate = "31.12." & Me.calBegin.Value.Year

        Me.calEnd.MinDate = Me.calBegin.Value
        If Me.c_loading Then Exit Sub
        With Me.c_doc
            .SetEx("begin", Me.calBegin.Value.ToShortDateString)
            .SetEx("end", Me.calEnd.Value.ToShortDateString)
            ' If the save fails, the title refresh is skipped.
            If Not .Save(Nothing) Then UI.Error(Session.LastException, Nothing) : Exit Sub
        End With
        Me.RefreshTitle()
    End Sub

    Private Sub c_doc_DocumentStarted(ByVal sender As soldaro.documents.ext.Documents) Handles c_doc.DocumentStarted
        Me.RefreshLockState()
    End Sub


    Private Sub c_doc_DocumentStartError(ByVal e As documents.ext.Documents.DocumentArgs) Handles c_doc.DocumentStartError
        soldaro.pos.frmCompleteErrors.ShowErrors(e.exceptions)
    End Sub

    Private Sub txtReason_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReason.TextChanged
        If Me.c_loading Then Exit Sub
        With Me.c_doc
            .SetEx("reason", Me.txtReason.Text)
            If Not .Save(Nothing) Then UI.Error(Session.LastException, Nothing) : Exit Sub
        End With
        Me.RefreshTitle()
    End Sub

    Private Sub c_doc_DocumentAccepted(ByVal e As soldaro.documents.ext.Documents.DocumentAcceptArgs) Handles c_doc.DocumentAccepted
        Me.RefreshLockState()
    End Sub

End Class
