''' <summary>
''' Part of the new-order dialog of a maintenance (TO) order: the TO step of the car's regulation.
''' </summary>
Public Class ctrlNaryadTypeTOExtender
    Public Sub SetCar(car As soldaro.pos.Cars)
        cmbTO.Items.Clear()
        Dim reglament = New soldaro.pos.CarModification(car.Modification, Nothing).Reglament
        If reglament = 0 Then
            lblReglament.Text = "Для модификации автомобиля не задан регламент ТО"
            Return
        End If
        lblReglament.Text = CStr(PublicData.Session.QueryValue("select [wrgTitle] from [dbo].[WorkReglament] where [wrgID] = @p0", reglament))
        Dim r = PublicData.Session.QueryReader("select * from [dbo].[WorkReglamentTOs] where [wrtoReglament] = @p0 order by [wrtoRun], [wrtoMonths]", reglament)
        While r.Read
            cmbTO.Items.Add(New WorkReglamentTOs(r))
        End While
        r.Close()
        cmbTO.DisplayMember = "Name"
    End Sub

    Public ReadOnly Property SelectedTO As WorkReglamentTOs
        Get
            Return cmbTO.SelectedItem
        End Get
    End Property

    ''' <summary>Marks the new order with the chosen TO step; False when none is chosen.</summary>
    Public Function Apply(n As WorkNaryad) As Boolean
        If SelectedTO Is Nothing Then Return False
        n.SetEx("toid", CStr(SelectedTO.ID))
        n.SetEx("toname", SelectedTO.Name)
        Return True
    End Function
End Class
