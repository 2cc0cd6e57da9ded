''' <summary>
''' Dialog that creates a work order of a type: client, contract, car and master at the current
''' division, plus the type's own part (GetCreateExtender) when it has one.
''' </summary>
Public Class frmCreateNaryadDefault
    Private c_type As WorkNaryadType
    Private c_client As Client
    Private c_car As soldaro.pos.Cars
    Protected c_extender As Control

    Public ReadOnly Property ResultNaryad As WorkNaryad

    Public Function CreateNaryad(ntype As Integer) As Boolean
        c_type = WorkNaryadType.Types(CStr(ntype))
        Text = "Новый заказ-наряд: " & c_type.Name
        ctrlClients.Init()
        ctrlCont.chkOnlyMyContracts.Checked = False
        ctrlCont.Init()
        CtrlMasterSelect1.LoadMasters(DevisionServices.CurrentDevision.ID)
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub SetClient(cl As Client)
        c_client = cl
        ctrlCont.SetClient(cl)
        ctrlCar.SetClient(cl)
        tabPages.SelectedTab = tapContract
    End Sub

    Private Sub ctrlClients_ClientSelected() Handles ctrlClients.ClientSelected
        If ctrlClients.SelectedClient IsNot Nothing Then SetClient(ctrlClients.SelectedClient)
    End Sub

    ' As the order wizard does on its Next, a client only marked in the list is taken on leaving
    ' the client page; with none marked, the page stays.
    Private Sub tabPages_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles tabPages.Selecting
        If c_client IsNot Nothing OrElse e.TabPage Is tapClient Then Return
        If ctrlClients.SelectedClient Is Nothing Then e.Cancel = True : Return
        c_client = ctrlClients.SelectedClient
        ctrlCont.SetClient(c_client)
        ctrlCar.SetClient(c_client)
    End Sub

    Private Sub ctrlClients_ClientCreated(newclient As Client) Handles ctrlClients.ClientCreated
        SetClient(newclient)
    End Sub

    Private Sub ctrlCont_Selected() Handles ctrlCont.ContractSelected
        tabPages.SelectedTab = tapCar
    End Sub

    Private Sub ctrlCont_ContractCreated(newcont As Contract) Handles ctrlCont.ContractCreated
        tabPages.SelectedTab = tapCar
    End Sub

    Private Sub SetCar(car As soldaro.pos.Cars)
        c_car = car
        pnlExtender.Controls.Clear()
        If c_type.ExtendedCreate AndAlso car IsNot Nothing Then
            c_extender = c_type.GetCreateExtender(car, ctrlCont.SelectedContract, c_client)
            c_extender.Dock = DockStyle.Top
            pnlExtender.Controls.Add(c_extender)
        End If
        tabPages.SelectedTab = tapMaster
    End Sub

    Private Sub ctrlCar_CarSelected() Handles ctrlCar.CarSelected
        SetCar(ctrlCar.SelectedCar)
    End Sub

    Private Sub ctrlCar_CarCreated(newcar As soldaro.pos.Cars) Handles ctrlCar.CarCreated
        SetCar(newcar)
    End Sub

    ''' <summary>The type's part of the dialog fills in the new order before it is saved.</summary>
    Protected Overridable Function Prepare(n As WorkNaryad) As Boolean
        Return True
    End Function

    ''' <summary>Runs after the new order is saved and before it opens.</summary>
    Protected Overridable Sub Created(n As WorkNaryad)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' A car only marked in the list is the order's car, as the wizard reads ctrlCar.SelectedCar.
        If c_car Is Nothing AndAlso ctrlCar.SelectedCar IsNot Nothing Then SetCar(ctrlCar.SelectedCar)
        Dim cont = ctrlCont.SelectedContract
        If c_client Is Nothing OrElse cont Is Nothing OrElse c_car Is Nothing OrElse CtrlMasterSelect1.SelectedMaster = 0 Then
            taa.ui.UI.Warning("Укажите клиента, договор, автомобиль и ответственного мастера", Nothing)
            Return
        End If
        Dim n As New WorkNaryad(0, Nothing)
        With n
            .Type = c_type.ID
            .Car = c_car.ID
            .CarModification = c_car.Modification
            Dim scheme = New soldaro.pos.CarModification(c_car.Modification, Nothing).CarScheme
            If scheme = 0 Then scheme = New soldaro.pos.CarVariation(c_car.Variation, Nothing).CarScheme
            If scheme = 0 Then scheme = New soldaro.pos.CarModels(c_car.Model, Nothing).CarScheme
            .CarScheme = scheme
            .Contract = cont.ID
            .Payer = If(cont.Type = Contract.Types.Retail, c_client.ID, cont.Client)
            .Client = If(cont.Type = Contract.Types.Retail, c_client.ID, cont.Getter)
            .WorkAt = DevisionServices.CurrentDevision.ID
            .Manager = soldaro.pos.ManagersService.ManagerByID(CtrlMasterSelect1.SelectedMaster).UID
            .Source = 0
        End With
        If Not Prepare(n) Then Return
        If Not n.Save(Nothing) Then
            taa.ui.UI.Error("Ошибка при создании наряд-заказа: " & PublicData.Session.LastException?.Message, Nothing)
            Return
        End If
        _ResultNaryad = n
        Created(n)
        DialogResult = DialogResult.OK
        Close()
        n.OpenMe()
    End Sub
End Class
