' A modal dialog that edits one DevisionManagers record. Edit stores the record, fills the form
' through LoadInfo and shows it, returning True only when the dialog ends with OK. Clicking the
' manager link picks a manager in another dialog and attaches it to the record. OK requires a
' manager, writes the dates and role back, saves, and closes with OK only when saving succeeds.
' Otherwise it shows the session's last exception.
Imports taa.ui
Public Class frmDevisionManager
    ''' <summary>
    ''' Record being edited. Edit sets it before LoadInfo runs, and every handler reads it.
    ''' </summary>
    Private c_man As DevisionManagers

    Friend Function Edit(ByVal devisionManagers As DevisionManagers) As Boolean
        c_man = devisionManagers
        LoadInfo()
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub RefreshManager()
        ' An empty manager string means no manager is chosen yet, so a placeholder label is shown
        ' instead of a lookup.
        If c_man.Manager = "" Then
            lnkManager.Text = "Не выбран"
        Else
            lnkManager.Text = soldaro.pos.ManagersService.Managers(c_man.Manager).Name
        End If
    End Sub
    Private Sub LoadRoles()
        Dim rdr As services.SessionReader = Program.Session.ExecuteReader("select * from [dbo].[DevisionManagersRoles] order by [dmrTitle]")
        While rdr.Read
            Dim r As New DevisionManagersRoles(rdr)
            cmbRole.Items.Add(r)
            ' Preselects the role whose ID matches the record's stored role.
            If r.ID = c_man.Role Then cmbRole.SelectedItem = r
        End While
        rdr.Close()
        ' If no loaded role matched, the first role is selected.
        If cmbRole.SelectedIndex = -1 Then cmbRole.SelectedIndex = 0
    End Sub

    Private Sub LoadInfo()
        RefreshManager()
        LoadRoles()

        Dim item As DevisionManagers = c_man

        Dim c_division As New Devision(item.Deivision)
        Dim c_warehouse As New Warehouse(c_division.Warehouse, Nothing)

        lblDevision.Text = c_warehouse.Name & " / " & c_division.Name
        calBegin.Value = item.Begins
        calEnd.Value = item.Ends
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnOK.Click
        If c_man.Manager = "" Then
            UI.Warning("Не выбран сотрудник")
            Exit Sub
        End If

        With c_man
            ' The round trip through ToShortDateString drops the time part, so 14:30 on a day
            ' becomes midnight of that day.
            .Begins = CDate(calBegin.Value.ToShortDateString)
            .Ends = CDate(calEnd.Value.ToShortDateString)
            ' SelectedItem is typed Object, so ID is resolved late-bound on the role object.
            .Role = CInt(cmbRole.SelectedItem.ID)

            If .Save() Then
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                UI.Error(Program.Session.LastException)
            End If
        End With
    End Sub

    Private Sub lnkManager_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles lnkManager.Click
        Dim m As soldaro.pos.Manager = New soldaro.pos.frmManagerSelect().SelectManager
        ' The link is not refreshed if selection was cancelled or CreateManager returned False.
        If m Is Nothing OrElse Not c_man.CreateManager(m) Then Exit Sub

        RefreshManager()
    End Sub
End Class
