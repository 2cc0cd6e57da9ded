' Shows a modal editor for one monitor content item. Edit keeps the item, fills the controls, and
' returns True only when OK led to a successful save. Edits are written back into the same item
' object before Save is called.
Imports soldaro.services
Imports taa.ui

Public Class frmMonitorContent

    Private c_cont As MonitorsGroupAds

    Public Function Edit(c As MonitorsGroupAds) As Boolean
        c_cont = c
        LoadInfo()
        Return Me.ShowDialog(Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub LoadInfo()
        With c_cont
            txtTitle.Text = .Title
            ' Durations below 1 are not pushed into the spinner, which then keeps its previous
            ' value.
            If .Duration >= 1 Then
                numDuration.Value = .Duration
            End If
            ' Only image items have an editable duration, and other types keep their stored
            ' duration on save.
            numDuration.Enabled = .Type = MonitorsGroupAds.ContentTypes.Image
            picPreview.ImageLocation = WebHosts.Map("http://content.example/services/pos-monitor/content/") & .GUID.ToString & "_thumb.jpg"
        End With
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If txtTitle.Text = "" Then
            UI.Warning("Не указано наименование элемента", Nothing)
        Else
            With c_cont
                .Title = txtTitle.Text
                If .Type = MonitorsGroupAds.ContentTypes.Image Then
                    .Duration = numDuration.Value
                End If
                If .Save(Nothing) Then
                    Me.DialogResult = DialogResult.OK
                    Me.Close()
                Else
                    UI.Error(Program.Session.LastException, Nothing)
                End If
            End With
        End If
    End Sub
End Class
