' A modal dialog edits one PersonalVacancy in place: Edit keeps the object, copies its fields into
' the controls and shows the form, returning True only when it closes with OK. Picking a division
' through the link writes the new ID to the vacancy at once, before OK is pressed. On OK, the
' control values are copied back and Save persists them.
Imports taa.ui

Public Class frmVacansi

    Private c_vac As PersonalVacancy

    Public Function Edit(v As PersonalVacancy) As Boolean
        c_vac = v
        LoadInfo()
        Return ShowDialog() = Windows.Forms.DialogResult.OK
    End Function

    Private Sub RefreshDevision()
        ' A division ID of zero or below counts as unset, and the label shows placeholder text.
        If c_vac.Devision > 0 Then
            Dim dev As New shop.Devision(c_vac.Devision, Nothing)
            Dim wh As New pos.Warehouse(dev.Warehouse, Nothing)
            ' The label reads as the warehouse name, a slash, then the division name.
            lnkDevision.Text = wh.Name & " / " & dev.Name
        Else
            lnkDevision.Text = "не указан"
        End If
    End Sub

    Private Sub lnkDevision_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDevision.LinkClicked
        Dim dev As shop.Devision = New shop.frmDevisionSelect().SelectDevision(Nothing)
        ' Nothing means the selection was cancelled, so the vacancy keeps its division.
        If dev Is Nothing Then Return
        c_vac.Devision = dev.ID
        RefreshDevision()
    End Sub

    Private Sub LoadInfo()
        With c_vac
            txtTitle.Text = .Title
            chkActive.Checked = .Active
            numZPFrom.Value = .ZPFrom
            numZPTo.Value = .ZPTo
            ' Mode is used directly as the combo index, so its values must follow the order of the
            ' combo's items.
            cmbWorkMode.SelectedIndex = .Mode
            txtTasks.Text = .Tasks
            txtMust.Text = .Must
            txtConditions.Text = .Conditions
            txtComment.Text = .Comment
        End With
        RefreshDevision()
    End Sub

    Private Function SetData() As Boolean
        With c_vac
            .Title = txtTitle.Text
            .Active = chkActive.Checked
            .ZPFrom = numZPFrom.Value
            .ZPTo = numZPTo.Value
            .Mode = cmbWorkMode.SelectedIndex
            .Tasks = txtTasks.Text
            .Must = txtMust.Text
            .Conditions = txtConditions.Text
            .Comment = txtComment.Text
        End With
        Return True
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Not SetData() Then Return
        With c_vac
            If .Save(Nothing) Then
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                UI.Error("Не удалось сохранить изменения", Nothing)
            End If
        End With
    End Sub

End Class
