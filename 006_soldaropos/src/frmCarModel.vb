''' <summary>Edits a car model: its title and class.</summary>
Public Class frmCarModel
    Private c_model As CarModels

    Public Function Edit(model As CarModels) As Boolean
        c_model = model
        txtTitle.Text = model.Title
        ' The text item sits at index 0. The class with ID 0 is skipped, so it is not listed next
        ' to the text item.
        cmbClass.Items.Add("не указан")
        For Each c As CarClass In CarClass.GetClasses()
            If c.ID = 0 Then Continue For
            cmbClass.Items.Add(c)
            If c.ID = model.Class Then cmbClass.SelectedItem = c
        Next
        ' When no class matches model.Class, the text item is selected.
        If cmbClass.SelectedIndex < 0 Then cmbClass.SelectedIndex = 0
        Return ShowDialog(Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If txtTitle.Text.Trim = "" Then UI.Warning("Не указано наименование модели", Nothing) : Return
        c_model.Title = txtTitle.Text.Trim
        Dim cls = TryCast(cmbClass.SelectedItem, CarClass)
        ' Choosing the text item makes cls Nothing. Class then becomes 0 and ClassFix becomes
        ' False.
        c_model.Class = If(cls Is Nothing, 0, cls.ID)
        c_model.ClassFix = cls IsNot Nothing
        ' On a failed save the dialog stays open and shows the session's last exception.
        If c_model.Save(Nothing) Then DialogResult = DialogResult.OK Else UI.Error(Program.Session.LastException, Nothing)
    End Sub
End Class
