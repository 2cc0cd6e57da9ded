''' <summary>
''' Modal editor for one ManagersAccess record: Edit loads the record into the controls, shows the
''' dialog and reports whether the record was saved. The user picks a shop, an optional division
''' under that shop, a security group and an optional end date, and the division list is reloaded
''' whenever the shop changes. On OK the choices are written back, with zero for no shop or division
''' and DateTime.MinValue for no end date, and the dialog closes only if Save succeeds.
''' </summary>
Public Class frmManagersAccess
    Private c_acc As ManagersAccess
    Public Function Edit(ByVal a As ManagersAccess) As Boolean
        c_acc = a
        LoadInfo()
        ' Returns True only when btnOK saved the record and set DialogResult to OK; closing the
        ' dialog any other way gives False.
        Return (ShowDialog() = Windows.Forms.DialogResult.OK)
    End Function
    Private Sub LoadInfo()
        With c_acc
            Dim m As New Manager(.Manager, Nothing)
            lblManager.Text = m.FullName

            Dim c As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[Warehouse] where whActive = 1 order by [whName]", False, Nothing)
            While c.Read
                Dim shop As New Warehouse(c)
                cmbShop.Items.Add(shop)
            End While
            c.Close()
            For Each sh As Warehouse In cmbShop.Items
                If sh.ID = .Shop Then
                    ' Selecting the shop before checking chkShop fires
                    ' cmbShop_SelectedIndexChanged, which fills the division list and checks
                    ' chkOtd if the stored division is there. chkShop_CheckedChanged then finds a
                    ' selection already made and leaves it as it is.
                    cmbShop.SelectedItem = sh
                    chkShop.Checked = True
                    Exit For
                End If
            Next
            For Each rl As SecurityGroup In Rights.SecurityGroups
                cmbRole.Items.Add(rl)
                If .Role = rl.ID Then
                    cmbRole.SelectedItem = rl
                End If
            Next
            ' A role ID that matches no group falls back to the first group.
            If cmbRole.SelectedIndex = -1 Then cmbRole.SelectedIndex = 0

            If (.Till = DateTime.MinValue) Then
                calTill.Checked = False
            Else
                calTill.Checked = True
                calTill.Value = .Till
            End If
        End With
    End Sub
    Private Sub chkShop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShop.CheckedChanged
        cmbShop.Enabled = chkShop.Checked
        chkOtd.Enabled = chkShop.Checked
        ' Choosing the first shop here also reloads the division list through
        ' cmbShop_SelectedIndexChanged.
        If chkShop.Checked And cmbShop.SelectedIndex = -1 Then cmbShop.SelectedIndex = 0

    End Sub

    Private Sub chkOtd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOtd.CheckedChanged
        cmbOtd.Enabled = chkOtd.Checked
        If chkOtd.Checked And cmbOtd.SelectedIndex = -1 And cmbOtd.Items.Count > 0 Then cmbOtd.SelectedIndex = 0

    End Sub

    Private Sub cmbShop_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbShop.SelectedIndexChanged
        Dim sh As Warehouse = CType(cmbShop.SelectedItem, Warehouse)
        Dim c As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[Devision] where [otdWarehouse] = " & sh.ID & " and [otdActive] = 1 order by [otdName]", False, Nothing)
        cmbOtd.Items.Clear()
        While c.Read
            Dim d As New Devision(c)
            cmbOtd.Items.Add(d)
            ' The record's stored division is restored only when it belongs to the newly selected
            ' shop.
            If d.ID = c_acc.Devision Then
                chkOtd.Checked = True
                cmbOtd.SelectedItem = d
            End If
        End While
        c.Close()
        If chkOtd.Checked And cmbOtd.SelectedIndex = -1 And cmbOtd.Items.Count > 0 Then cmbOtd.SelectedIndex = 0
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With c_acc
            If chkShop.Checked Then
                .Shop = CInt(cmbShop.SelectedItem.ID)
                If chkOtd.Checked Then
                    .Devision = CInt(cmbOtd.SelectedItem.ID)
                Else
                    .Devision = 0
                End If
            Else
                .Shop = 0
                .Devision = 0
            End If
            .Role = CInt(cmbRole.SelectedItem.ID)
            If calTill.Checked Then
                .Till = calTill.Value
            Else
                .Till = DateTime.MinValue
            End If
            If .Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                ' On failure the dialog stays open with the entered values, so the user can
                ' correct them and press OK again.
                lordetra.ui.UI.Error(Program.Session.LastException.Message, Nothing)
            End If
        End With
    End Sub
End Class
