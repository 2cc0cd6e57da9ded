''' <summary>
''' Dialog for a "Подмена" document, in which the owner picks a colleague, the colleague's day off
''' and one of their own days off. Each pick is written into the document's extended fields and
''' saved right away. Edit fills the sign chain, loads colleagues and dates, and sets the lock state
''' before showing the form modally. The c_loading flag keeps the selection handlers from saving
''' while the combos are being filled. Once the document is started, the pickers and the sign button
''' are locked.
''' </summary>
Public Class frmDocumentPersonalReplace
    Private WithEvents c_doc As soldaro.documents.ext.Documents
    ''' <summary>
    ''' Starts True so that selection events raised while Edit fills the combos, before the Load
    ''' event, skip saving. Load sets it to False.
    ''' </summary>
    Private c_loading As Boolean = True
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Public Function Edit(ByVal doc As documents.ext.Documents) As Boolean
        Me.c_doc = doc
        ' The chain must be filled before its count is checked. With no chains, the chain tab is
        ' hidden instead of bound.
        Me.c_doc.FillChain()
        If Me.c_doc.Chains.Count > 0 Then
            Me.SignFlowControl1.SetDocument(Me.c_doc)
        Else
            Me.tapChain.PageVisible = False
        End If
        Me.LoadInfo()
        Me.RefreshLockState()
        Try
            ' Returns True only for an OK result. The form is disposed in Finally even if
            ' ShowDialog throws, so an instance serves one Edit call.
            Return (Me.ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK)
        Finally
            Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Everything is locked first and unlocked only while the document is not started, so the four
    ''' controls always share one state.
    ''' </summary>
    Private Sub RefreshLockState()
        Me.cmbManager.Enabled = False
        Me.cmbMngWe.Enabled = False
        Me.cmbMyWe.Enabled = False
        Me.btnSigned.Enabled = False
        If Not Me.c_doc.IsStarted Then
            Me.btnSigned.Enabled = True
            Me.cmbManager.Enabled = True
            Me.cmbMngWe.Enabled = True
            Me.cmbMyWe.Enabled = True
        End If
    End Sub
    Private Sub LoadCollegs()
        ' Apostrophes in the owner are doubled so the value stays one SQL string literal, e.g. a'b
        ' is sent as 'a''b'.
        Dim reader = program.Session.ExecuteReader(String.Format("exec dbo.doc_22_LoadColleges '{0}'", Me.c_doc.Owner.Replace("'", "''")), False, Nothing)
        Do While reader.Read
            Dim link As New ManagerLink(reader)
            Me.cmbManager.Items.Add(link)
            If link.uid = Me.c_doc.GetEx("collega", "") Then
                Me.cmbManager.SelectedItem = link
            End If
        Loop
        reader.Close()
        ' If no stored colleague matched, the first colleague is stored and saved, so a colleague
        ' is set whenever any exists.
        If Me.cmbManager.SelectedIndex = -1 And Me.cmbManager.Items.Count > 0 Then
            With Me.c_doc
                .SetEx("collega", Me.cmbManager.Items(0).uid)
                .Save(Nothing)
            End With
            Me.cmbManager.SelectedItem = Me.cmbManager.Items(0)
        End If
    End Sub
    Private Sub RefreshTitle()
        Dim text As String = ""
        ' Builds "owner и colleague на date", e.g. "A и B на d". That text goes to the "reason"
        ' field, and the comment gets the "Подмена " prefix.
        text = pos.ManagersService.Managers.Item(Me.c_doc.Owner).Name
        If Me.c_doc.GetEx("collega", "") <> "" Then
            text = text & " и " & pos.ManagersService.Managers.Item(Me.c_doc.GetEx("collega", "")).Name
        End If
        If Me.c_doc.GetEx("mngwe", "") <> "" Then : text = text & " на " & Me.c_doc.GetEx("mngwe", "") : End If
        Dim rsn = text
        text = "Подмена " & text
        ' Saves only when the comment text changes, so an unchanged selection does not cause
        ' another save.
        If Me.c_doc.Comment <> text Then
            With Me.c_doc
                .SetEx("reason", rsn)

                .Comment = text
                If Not .Save(Nothing) Then
                    lordetra.ui.UI.Error(program.Session.LastException, Nothing)
                End If
            End With
        End If
    End Sub
    Private Sub LoadDates()
        Dim reader = program.Session.ExecuteReader(String.Format("exec [dbo].[doc_22_LoadDates] {0}", Me.c_doc.ID), False, Nothing)
        Dim me_post As pos.Manager = pos.ManagersService.Managers.Item(Me.c_doc.Owner)
        ' Clearing the combos can raise SelectedIndexChanged, so loading is forced on during the
        ' clear and the previous value is restored afterwards.
        Dim wasLoading = Me.c_loading
        Me.c_loading = True
        Me.cmbMyWe.Items.Clear()
        Me.cmbMngWe.Items.Clear()
        Me.c_loading = wasLoading

        Do While reader.Read
            ' Dates are compared as short-date strings with the stored ownwe and mngwe values, so
            ' both must use the same format. Rows whose wrtPost equals the owner's post ID go to
            ' the owner's list, and all others go to the colleague's list.
            Dim dt = CDate(reader.Item("wrtDate")).ToShortDateString
            If reader.Item("wrtPost") = me_post.ID Then
                'моя дата
                Me.cmbMyWe.Items.Add(dt)
                If Me.c_doc.GetEx("ownwe", "") = dt Then
                    Me.cmbMyWe.SelectedItem = dt
                End If
            Else
                'дата менеджера
                Me.cmbMngWe.Items.Add(dt)
                If Me.c_doc.GetEx("mngwe", "") = dt Then
                    Me.cmbMngWe.SelectedItem = dt
                End If

            End If
        Loop
        reader.Close()


        ' Once Accepted is no longer the default date, the stored dates are added back to the
        ' lists so they stay shown even if the query no longer returns them.
        If Me.c_doc.Accepted <> #12:00:00 AM# Then
            Me.cmbMyWe.Items.Add(Me.c_doc.GetEx("ownwe", ""))
            Me.cmbMyWe.SelectedItem = Me.c_doc.GetEx("ownwe", "")

            Me.cmbMngWe.Items.Add(Me.c_doc.GetEx("mngwe", ""))
            Me.cmbMngWe.SelectedItem = Me.c_doc.GetEx("mngwe", "")
        End If
    End Sub
    Private Sub LoadInfo()
        Me.lblMe.Text = pos.ManagersService.Managers.Item(Me.c_doc.Owner).Name
        Me.LoadCollegs()
        Me.LoadDates()
    End Sub

    Private Sub frmDocumentPersonalReplace_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.c_loading = False
    End Sub

    Private Sub cmbManager_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbManager.SelectedIndexChanged
        ' After the colleague is saved, the title is rebuilt and the date lists are reloaded for
        ' the document.
        If Me.c_loading Then Exit Sub
        With Me.c_doc
            .SetEx("collega", Me.cmbManager.SelectedItem.uid)
            If Not .Save(Nothing) Then
                lordetra.ui.UI.Error(program.Session.LastException, Nothing)
            Else
                Me.RefreshTitle()
                Me.LoadDates()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Combo item holding a colleague's uid and name; ToString makes the name the shown text.
    ''' </summary>
    Private Class ManagerLink
        Public uid, name As String
        Public Sub New(ByVal reader As services.SessionReader)
            Me.uid = reader.Item("mngUID")
            Me.name = reader.Item("mngName")
        End Sub
        Public Overrides Function ToString() As String
            Return Me.name
        End Function
    End Class

    Private Sub btnSigned_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSigned.Click
        ' All three picks are required, and the first missing one in this order is reported.
        If Me.cmbManager.SelectedIndex = -1 Then
            lordetra.ui.UI.Error("Не выбран сотрудник для подмены", Nothing)
            Exit Sub
        ElseIf Me.cmbMngWe.SelectedIndex = -1 Then
            lordetra.ui.UI.Error("Не выбрана дата выходного сотрудника подмены", Nothing)
            Exit Sub
        ElseIf Me.cmbMyWe.SelectedIndex = -1 Then
            lordetra.ui.UI.Error("Не выбран ваш выходной, которым вы подмениваетесь", Nothing)
            Exit Sub
        End If
        Me.c_doc.StartDocument(True)
    End Sub

    Private Sub cmbMyWe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMyWe.SelectedIndexChanged
        If Me.c_loading Then Exit Sub
        With Me.c_doc
            ' Stores the selected date string. Only the title depends on it, so the dates are not
            ' reloaded.
            .SetEx("ownwe", Me.cmbMyWe.SelectedItem)
            If Not .Save(Nothing) Then
                lordetra.ui.UI.Error(program.Session.LastException, Nothing)
            Else
                Me.RefreshTitle()
            End If
        End With


    End Sub

    Private Sub cmbMngWe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMngWe.SelectedIndexChanged
        If Me.c_loading Then Exit Sub
        With Me.c_doc
            .SetEx("mngwe", Me.cmbMngWe.SelectedItem)
            If Not .Save(Nothing) Then
                lordetra.ui.UI.Error(program.Session.LastException, Nothing)
            Else
                Me.RefreshTitle()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Both document events only rerun RefreshLockState, which locks the pickers once IsStarted is
    ''' True.
    ''' </summary>
    Private Sub c_doc_DocumentStarted(ByVal sender As soldaro.documents.ext.Documents) Handles c_doc.DocumentStarted
        Me.RefreshLockState()
    End Sub

    Private Sub c_doc_DocumentAccepted(ByVal e As soldaro.documents.ext.Documents.DocumentAcceptArgs) Handles c_doc.DocumentAccepted
        Me.RefreshLockState()
    End Sub
End Class
