' Dialog for viewing and editing a write-off from a card account. Edit stores the operation,
' LoadInfo fills the controls, and the form is then shown modally. Each control's change handler
' writes its value back to the operation and saves at once, except while c_loading is still set.
' Events raised by the operation refresh the title and the lock state.
Imports lordetra.ui

Public Class frmCardOperationOut

    Public Function Edit(ByVal co As CardsOperations) As Boolean
        c_co = co
        LoadInfo()
        Return (ShowDialog(Program.PrimaryWindow) = Windows.Forms.DialogResult.OK)
    End Function

    Private Sub LoadInfo()
        soldaro.services.TextServices.AddTextServices(txtDesc)

        With c_co
            txtDesc.Text = .Description
            ' The sum is stored negative and shown positive: a stored -500 displays as 500, and
            ' numSum_ValueChanged negates it back.
            numSum.Value = -.Sum
            ' A new operation has no ID yet, so its title is set when CreatedNew fires.
            If Not .IsNew Then RefreshTitle()
            calDate.Value = .Date

            Dim c As New Cards(.Card)
            Dim cl As New Clients(c.Client)
            lblCard.Text = c.ID & If(c.Number > 0, " (" & c.Number & ")", "") & ", " & cl.FullName & ", " & cl.Phone
        End With

        RefreshLockState()

        ' Cleared only after every control is filled, so the value assignments above do not
        ' trigger saves.
        c_loading = False
    End Sub

    Private Sub RefreshTitle()
        Me.Text = "Списание со счета №" & c_co.ID
    End Sub

    Private Sub RefreshLockState()
        btnAccept.Visible = False
        btnUnAccept.Visible = False
        txtDesc.ReadOnly = True
        numSum.Enabled = False
        calDate.Enabled = False
        ' Without a completion value the fields are editable; once completed, only the undo button
        ' shows, enabled only when the "bon_opsunaccept" right equals "True".
        If c_co.Completed = Nothing Then
            btnAccept.Visible = True
            txtDesc.ReadOnly = False
            numSum.Enabled = True
            calDate.Enabled = True
        Else
            btnUnAccept.Visible = True
            btnUnAccept.Enabled = (Rights.GetRight("bon_opsunaccept") = "True")
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Returns OK even without changes, because edits are already saved as they happen.
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        txtDesc.Focus()
        ' Descriptions shorter than 10 characters block completion; the focus call leaves the
        ' caret in the field to fix.
        If txtDesc.TextLength < 10 Then UI.Error("Не задано описание операции") : Return
        c_co.Complete()
    End Sub

    Dim c_loading As Boolean = True
    Private Sub numSum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSum.ValueChanged
        If c_loading Then Return
        With c_co
            .Sum = -numSum.Value
            If Not .Save() Then UI.Error(Program.Session.LastException)
        End With
    End Sub

    Private Sub txtDesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDesc.TextChanged
        If c_loading Then Return
        With c_co
            ' Only the first 200 characters are kept.
            .Description = Mid(txtDesc.Text, 1, 200)
            If Not .Save() Then UI.Error(Program.Session.LastException) : Return
        End With
    End Sub

    Dim WithEvents c_co As CardsOperations
    Private Sub c_co_CreatedNew() Handles c_co.CreatedNew
        RefreshTitle()
    End Sub

    Private Sub btnUnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnAccept.Click
        c_co.UnComplete()
    End Sub

    ''' <summary>
    ''' The lock state follows both Complete and UnComplete through this event, not through the
    ''' button handlers.
    ''' </summary>
    Private Sub c_co_CompletedChanged() Handles c_co.CompletedChanged
        RefreshLockState()
    End Sub

    Private Sub calDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calDate.ValueChanged
        If c_loading Then Return
        With c_co
            ' Stored as a short date string, so any time part is dropped.
            .Date = calDate.Value.ToShortDateString
            If Not .Save() Then UI.Error(Program.Session.LastException)
        End With
    End Sub


End Class
