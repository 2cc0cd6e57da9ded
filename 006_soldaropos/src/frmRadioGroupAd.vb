' Edits an ad group's title and active flag in a modal dialog. Edit fills the controls from the
' group. OK writes the values back and saves, so Edit returns true only when the save succeeded.
Imports taa.ui

Public Class frmRadioGroupAd
    Private c_ad As RadiosGroupAds

    Public Function Edit(radiosGroupAds As RadiosGroupAds) As Boolean
        c_ad = radiosGroupAds
        LoadInfo()
        Return Me.ShowDialog(PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()
        With c_ad
            txtTitle.Text = .Title
            chkActive.Checked = .Active
        End With
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' A blank or whitespace-only title is rejected before the group is changed.
        If txtTitle.Text.Trim = "" Then
            UI.Warning("Не указано наименование")
            Exit Sub
        End If

        With c_ad
            .Title = txtTitle.Text.Trim
            .Active = chkActive.Checked

            ' If the save fails, the dialog stays open, but the group already holds the new
            ' values.
            If .Save Then
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Error(Session.LastException)
            End If
        End With
    End Sub


End Class
