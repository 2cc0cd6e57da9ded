' Dialog for editing a correction type's title and active flag: Edit loads the object's values
' into the controls and shows the form modally, and OK writes the values back to the object and
' saves it.
Imports taa.ui
Public Class frmCorrectType
    Private c_ct As FinanceZPCorrectType

    Public Function Edit(ByVal ct As FinanceZPCorrectType) As Boolean
        c_ct = ct
        LoadInfo()
        Return Me.ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub LoadInfo()
        services.TextServices.AddTextServices(txtTitle)
        With c_ct
            txtTitle.Text = .Title
            chkActive.Checked = .Active
        End With
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' An empty title stops the save and leaves the dialog open for correction.
        If txtTitle.Text = "" Then
            UI.Warning("Не указано наименование вида корректировки", Nothing)
            Exit Sub
        End If
        With c_ct
            .Title = txtTitle.Text
            .Active = chkActive.Checked
            ' If the save fails, the form stays open, but the object already holds the edited
            ' values.
            If .Save Then
                DialogResult = DialogResult.OK
                Me.Close()
            Else
                UI.Error(PublicData.Session.LastException, Nothing)
            End If
        End With
    End Sub
End Class
