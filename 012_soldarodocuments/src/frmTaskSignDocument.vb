' Shows one signing task for a document and lets the current user sign or reject it, or accept the
' result once the task is ready. Open must run first. It loads the task's document and chain into
' the sign-flow control, finds the user's own chain step through the task link, then fills the
' labels and shows the form. RefreshLockStatus picks the visible action buttons, and every button
' handler and document event calls it again so the buttons track the current state.
Imports taa.ui
Public Class frmTaskSignDocument
    Private c_chain As ext.DocumentsChain
    Private WithEvents c_doc As ext.Documents
    Private c_link As tasks.ext.TasksLinks
    Private c_task As tasks.ext.Tasks

    Public Sub Open(ByVal t As tasks.ext.Tasks)
        c_task = t

        c_doc = New ext.Documents(c_task.Link, Nothing)
        c_doc.FillChain()

        Me.SignFlowControl1.SetDocument(c_doc)

        c_link = c_task.GetMyLink

        ' Without a link for this user, c_chain stays Nothing and RefreshLockStatus hides sign and
        ' discard, whose handlers use c_chain.
        If Not (c_link Is Nothing) Then
            c_chain = New ext.DocumentsChain(c_link.Link, Nothing)
        End If

        Me.LoadInfo()

        Me.Show(pos.Program.PrimaryWindow)
    End Sub

    ''' <summary>
    ''' All three buttons are hidden first, so only the branch taken below can reveal any.
    ''' </summary>
    Private Sub RefreshLockStatus()
        Me.btnDiscardDoc.Visible = False
        Me.btnSignIt.Visible = False
        Me.btnAcceptResult.Visible = False
        If Not c_task.IsReady Then
            If Not (c_chain Is Nothing) Then
                ' If this level is already signed, only the button matching the recorded answer
                ' shows, disabled, as a record: AnswerStatus 1 shows sign, 2 shows discard, other
                ' values show nothing. An unsigned level offers both buttons.
                If c_doc.GetLevelIsSigned(c_chain.Level) Then
                    If c_chain.AnswerStatus = 1 Then
                        Me.btnSignIt.Visible = True
                        Me.btnSignIt.Enabled = False
                    ElseIf c_chain.AnswerStatus = 2 Then
                        Me.btnDiscardDoc.Visible = True
                        Me.btnDiscardDoc.Enabled = False
                    End If
                Else
                    Me.btnDiscardDoc.Visible = True
                    Me.btnSignIt.Visible = True
                End If
            Else
                Me.btnDiscardDoc.Visible = False
                Me.btnSignIt.Visible = False
            End If
        Else
            ' For a ready task, accepting the result is offered only until the task is completed.
            If Not c_task.IsCompleted Then
                Me.btnAcceptResult.Visible = True
            End If
        End If
    End Sub

    Private Sub LoadInfo()
        Me.RefreshLockStatus()
        ' Produces text such as "<type name> №15 от <short date> (рег. №42)".
        Me.lnkDocument.Text = c_doc.GetDefintion.Name & " №" & c_doc.Number & " от " & c_doc.Date.ToShortDateString & " (рег. №" & c_doc.ID & ")"
        Me.lblDesc.Text = c_doc.Comment

        Dim org As New shop.Organisation(c_doc.Firm, Nothing)
        Me.lblOrg.Text = org.Name
    End Sub

    Private Sub lnkDocument_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkDocument.Click
        c_doc.Open()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSignIt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSignIt.Click
        ' The chain is reloaded and the level checked again, because it may have been signed since
        ' the buttons were shown; then the user is warned and the buttons refreshed instead of
        ' signing twice.
        c_chain.Reload()
        If c_doc.GetLevelIsSigned(c_chain.Level) Then
            UI.Warning("Документ уже рассмотрен на вашем уровне", Nothing)

            Me.RefreshLockStatus()
        Else
            c_doc.Accept(c_chain, True)
        End If
    End Sub

    Private Sub btnDiscardDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDiscardDoc.Click
        c_chain.Reload()
        If c_doc.GetLevelIsSigned(c_chain.Level) Then
            UI.Warning("Документ уже рассмотрен на вашем уровне", Nothing)

            Me.RefreshLockStatus()
        Else
            Dim frm As New frmTaskSignDiscardReason

            ' Discards only when the reason dialog returns OK, using its memo as the reason; the
            ' dialog is disposed either way.
            If frm.ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
                c_doc.Discard(c_chain, frm.txtMemo.Text, True)
            End If
            frm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Acceptance at one chain step keeps the form open and redraws the sign flow, whereas full
    ''' document acceptance closes the form.
    ''' </summary>
    Private Sub c_doc_DocumentChainAccepted(ByVal e As ext.Documents.DocumentAcceptArgs) Handles c_doc.DocumentChainAccepted
        Me.RefreshLockStatus()
        Me.SignFlowControl1.SetDocument(c_doc)
    End Sub

    Private Sub c_doc_DocumentAccepted(ByVal e As ext.Documents.DocumentAcceptArgs) Handles c_doc.DocumentAccepted
        Me.RefreshLockStatus()
        Me.Close()
    End Sub

    Private Sub btnAcceptResult_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcceptResult.Click
        ' Buttons are refreshed only when CloseTask reports success.
        If c_task.CloseTask Then
            Me.RefreshLockStatus()
        End If
    End Sub

    Private Sub c_doc_DocumentDiscarded(ByVal e As ext.Documents.DocumentDiscardArgs) Handles c_doc.DocumentDiscarded
        Me.RefreshLockStatus()
    End Sub
End Class
