Imports taa.ui

''' <summary>A candidate for a vacancy; ratings are in half-stars, 0 to 10.</summary>
Public Class frmPretendent
    Private c_pre As PersonalPretendent

    Public Function Edit(p As PersonalPretendent) As Boolean
        c_pre = p
        With p
            txtName.Text = .Name
            txtPhone.Text = .Phone
            ' A birth date not later than 1 January 1900 counts as unknown: the box is unchecked
            ' and the picker keeps its own value.
            dtBirth.Checked = .Birth > #1/1/1900#
            If dtBirth.Checked Then dtBirth.Value = .Birth
            numProf.Value = .RateProf
            numComm.Value = .RateComm
            numTotal.Value = .RateTotal
            txtComment.Text = .Comment
        End With
        Return ShowDialog() = DialogResult.OK
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' A name of only spaces is rejected, but the name is stored untrimmed.
        If txtName.Text.Trim = "" Then
            UI.Warning("Не указано имя претендента", Nothing)
            Return
        End If
        With c_pre
            .Name = txtName.Text
            .Phone = txtPhone.Text
            ' An unchecked box leaves the stored Birth as it was rather than clearing it.
            If dtBirth.Checked Then .Birth = dtBirth.Value.Date
            .RateProf = numProf.Value
            .RateComm = numComm.Value
            .RateTotal = numTotal.Value
            .Comment = txtComment.Text
            ' Only a successful save closes with OK; on failure the error is shown and the form
            ' stays open.
            If .Save(Nothing) Then DialogResult = DialogResult.OK Else UI.Error(PublicData.Session.LastException, Nothing)
        End With
    End Sub
End Class
