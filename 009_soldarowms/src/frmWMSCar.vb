' Edits one WMSCars record in a modal dialog. Edit stores the record, fills the controls from it
' and shows the form over the primary window. OK copies every control back into the same object
' and calls Save. The driver picker writes the chosen manager's ID straight into the record and
' refreshes the driver label.
Imports soldaro.pos, taa.ui
Public Class frmWMSCar
    Dim c_car As WMSCars
    ''' <summary>
    ''' Returns True only when a successful save closed the form with OK. Cancelling returns False.
    ''' </summary>
    Public Function Edit(c As WMSCars) As Boolean
        c_car = c
        LoadInfo()
        Return (ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK)
    End Function

    Private Sub RefreshDriver()
        ' An ID of zero or less means no driver, so the label shows the not-specified text instead
        ' of looking up a manager.
        If c_car.MainDriver > 0 Then
            lblDriver.Text = ManagersService.ManagerByID(c_car.MainDriver).FullName
        Else
            lblDriver.Text = "не указан"
        End If
    End Sub

    Private Sub LoadInfo()
        With c_car
            txtTitle.Text = .Title
            txtGPS.Text = .GPSID
            numWidth.Value = .Width
            numHeight.Value = .Height
            numDepth.Value = .Depth
            numWeight.Value = .Weight
            chkLarge.Checked = .CanLarge
            numSpeed.Value = .AvgSpeed
            numCost.Value = .KMCost
            chkActive.Checked = .Active
            txtComment.Text = .Comment
        End With
        RefreshDriver()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With c_car
            .Title = txtTitle.Text
            .GPSID = txtGPS.Text
            .Width = numWidth.Value
            .Height = numHeight.Value
            .Depth = numDepth.Value
            .Weight = numWeight.Value
            .CanLarge = chkLarge.Checked
            .AvgSpeed = numSpeed.Value
            .KMCost = numCost.Value
            .Active = chkActive.Checked
            .Comment = txtComment.Text

            ' If Save fails, the session's last exception is shown and the form stays open for
            ' another try.
            If .Save() Then
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                taa.ui.UI.Error(Program.Session.LastException)
            End If
        End With
    End Sub

    Private Sub numHeight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight.ValueChanged, numWidth.ValueChanged, numDepth.ValueChanged
        ' The three sizes multiply and are divided by 1,000,000 (cm³ to m³). For example,
        ' 200×100×150 gives "3.00 м3".
        lblVolume.Text = FormatNumber(CDbl(numWidth.Value * numHeight.Value * numDepth.Value) / 1000000, 2) & " м3"
    End Sub

    Private Sub frmWMSCar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub HyperlinkLabelControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HyperlinkLabelControl1.Click
        Dim dlg As New frmManagerSelect
        Dim m = dlg.SelectManager
        If m IsNot Nothing Then
            ' The driver is assigned to the record as soon as it is picked, before OK is pressed.
            c_car.MainDriver = m.ID
            RefreshDriver()
        End If
    End Sub
End Class
