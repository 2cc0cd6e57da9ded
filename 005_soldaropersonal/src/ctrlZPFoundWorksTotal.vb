' Edits a pay record holding a number and a warehouse ID under "whid". SetZPI binds the FinanceZP,
' and LoadInfo fills the value box and a combo of warehouses from Warehouse.GetWarehouses(False),
' preselecting the stored one.
Imports soldaro.shop

Public Class ctrlZPFoundWorksTotal
    Private c_zpi As FinanceZP

    Public Sub SetZPI(ByRef zpi As FinanceZP)
        c_zpi = zpi
        LoadInfo()
    End Sub

    Private Sub cmbWarrehouse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbWarrehouse.SelectedIndexChanged
        ' There is no loading guard, so the selections made inside LoadInfo already write whid
        ' back into the record.
        c_zpi.SetEx("whid", cmbWarrehouse.SelectedItem.ID)
    End Sub

    Private Sub LoadInfo()
        numValue.Value = c_zpi.Value
        Dim whid As String = c_zpi.GetEx("whid", "0")
        ' A blank stored value is turned into "0" so CInt below can parse it.
        If whid = "" Then whid = "0"
        For Each w As Warehouse In Warehouse.GetWarehouses(False)
            cmbWarrehouse.Items.Add(w)
            If CInt(whid) = w.ID Then cmbWarrehouse.SelectedItem = w
        Next
        ' When the stored ID is 0, blank or not in the list, the first warehouse is chosen, and
        ' the change handler saves its ID as whid.
        If cmbWarrehouse.SelectedIndex = -1 AndAlso cmbWarrehouse.Items.Count > 0 Then cmbWarrehouse.SelectedIndex = 0
    End Sub

    Private Sub numValue_ValueChanged(sender As Object, e As EventArgs) Handles numValue.ValueChanged
        c_zpi.Value = numValue.Value
    End Sub
End Class
