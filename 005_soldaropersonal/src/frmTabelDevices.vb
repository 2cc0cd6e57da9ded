Imports taa.ui

''' <summary>The time-clock devices: pick one to edit it, "Добавить" starts a new one.</summary>
Public Class frmTabelDevices
    ''' <summary>
    ''' The device shown in the edit fields: either the object taken from the list or a fresh
    ''' TabelDevice(0). Save and Delete act on this object.
    ''' </summary>
    Private c_dev As TabelDevice

    Private Sub LoadItems()
        lstItems.Items.Clear()
        ' Each row becomes a TabelDevice object, so the selected list item is itself the device
        ' that ShowDevice and Save work on.
        Dim r = PublicData.Session.ExecuteReader("select * from [dbo].[TabelDevice] order by [tdvTitle]", False, Nothing)
        While r.Read
            lstItems.Items.Add(New TabelDevice(r))
        End While
        r.Close()
        ' Every reload ends with an empty new device in the form, so after a save or delete the
        ' fields are cleared and Delete is off.
        ShowDevice(New TabelDevice(0))
    End Sub

    Private Sub ShowDevice(d As TabelDevice)
        c_dev = d
        ' The number can be typed only for a new device. An existing device keeps its number
        ' because Save and Delete find its row by it.
        numID.Enabled = d.IsNew
        numID.Value = d.ID
        txtTitle.Text = d.Title
        txtSerial.Text = d.Serial
        txtIP.Text = d.IP
        numPort.Value = d.Port
        btnDelete.Enabled = Not d.IsNew
    End Sub

    Private Sub frmTabelDevices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadItems()
    End Sub

    Private Sub lstItems_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstItems.SelectedIndexChanged
        ' ClearSelected in btnAdd_Click raises this event with no selection, and the check keeps
        ' that case from replacing the new device.
        If lstItems.SelectedItem IsNot Nothing Then ShowDevice(lstItems.SelectedItem)
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        lstItems.ClearSelected()
        ShowDevice(New TabelDevice(0))
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' A number of 0 is refused because TabelDevice(0) is what a new, unsaved device is built
        ' from.
        If txtTitle.Text.Trim = "" OrElse numID.Value = 0 Then
            UI.Warning("Укажите номер и наименование устройства", Nothing)
            Return
        End If
        With c_dev
            .ID = numID.Value
            .Title = txtTitle.Text
            .Serial = txtSerial.Text
            .IP = txtIP.Text
            .Port = numPort.Value
            ' Both success and failure are judged by Save's result. On success the list is
            ' reloaded, which drops the old objects.
            If .Save(Nothing) Then LoadItems() Else UI.Error(PublicData.Session.LastException, Nothing)
        End With
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If Not UI.Question("Удалить устройство «" & c_dev.Title & "»?", Nothing) Then Return
        ' Success is judged by LastException, because this call gives no result that is checked.
        PublicData.Session.QueryExecute("delete from [dbo].[TabelDevice] where [tdvID] = @p0", c_dev.ID)
        If PublicData.Session.LastException Is Nothing Then LoadItems() Else UI.Error(PublicData.Session.LastException, Nothing)
    End Sub
End Class
