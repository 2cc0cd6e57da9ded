' A wizard dialog that collects a client, a contract, a car, a place of work and a responsible
' employee, then saves a new WorkNaryad document from them and opens it. On forward movement, each
' page's PageValidating handler copies the control's choice into a c_ field or blocks the move
' with an error text, and it prepares the controls of the next page. On backward movement it
' clears the fields that depend on the page being left. Selection-control events either store the
' chosen object themselves or only advance the wizard and let the validating handler read the
' selection. Forward validation of the schedule page builds and saves the document and closes the
' form, which decides the result of CreateNaryad.
Imports soldaro.shop
Imports soldaro.pos
Imports soldaro.services
Imports System.Data.SqlClient
Imports taa.ui

''' <summary>
''' Диалог создания заказ наряда
''' </summary>
''' <remarks></remarks>
Public Class frmCreateNaryadDops
    Dim c_loading As Boolean = True
    ''' <summary>
    ''' Document type passed to CreateNaryad and written into the saved WorkNaryad's Type.
    ''' </summary>
    Dim c_type As Integer = 0

    Dim c_selectedclient As soldaro.shop.Client
    Dim c_selectedcar As soldaro.pos.Cars

    ''' <summary>
    ''' Set only after a successful save; stays Nothing when the dialog is cancelled or saving
    ''' fails.
    ''' </summary>
    Dim c_result As WorkNaryad


    Dim c_selectedcontract As soldaro.shop.Contract

    ''' <summary>
    ''' Division ID where work is done; 0 until the work-place page is passed forward, and reset to
    ''' 0 on moving back from it.
    ''' </summary>
    Dim c_workat As Integer = 0
    ''' <summary>
    ''' Starts as the current manager's UID; the schedule page replaces it with the chosen
    ''' employee's UID, or blanks it on moving back.
    ''' </summary>
    Dim c_master As String = ManagersService.CurrentManager.UID


    ''' <summary>
    ''' Открыть диалог создания новой заявки
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CreateNaryad(ntype As Integer) As Boolean
        c_type = ntype
        With ctrlClients
            .btnAdd.Visible = False
            .btnEdit.Visible = False
            .lnkNoClient.Visible = False
            ' Limits the list to clients that are the contGetter of at least one contract with
            ' contType 32 and no contClosed value, and hides the add and edit buttons, so only
            ' existing clients with such open contracts can be picked.
            .SetCondition("clID in (select [contGetter] from [dbo].[Contract] where contType = 32 and contClosed is null)")
            ctrlClients.Init()

        End With

        ' The chkOnlyMyContracts box is cleared before Init, so the contract list is first built
        ' without that filter.
        ctrlCont.chkOnlyMyContracts.Checked = False
        ctrlCont.Init()

        c_loading = False
        If Me.ShowDialog(Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub wipClient_PageValidating(sender As System.Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipClient.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            ' Валидация при переходе вперед
            If c_selectedclient Is Nothing Then
                Dim selected As soldaro.shop.Client = Me.ctrlClients.SelectedClient
                If selected IsNot Nothing Then
                    c_selectedclient = selected
                Else
                    ' Не указан клиент - не переходим дальше
                    e.Valid = False
                    e.ErrorIconType = MessageBoxIcon.Exclamation
                    e.ErrorText = "Укажите клиента, для которого формируется наряд-заказ"
                    Return
                End If
            End If

            ' The contract and car controls are pointed at the chosen client on each forward pass,
            ' so going back and picking another client refreshes both lists.
            With ctrlCont
                .AllowExtenedContracts = False
                .SetCondition("contType = 32")
                .btnAddContract.Visible = False
                .SetClient(c_selectedclient)

            End With
            With ctrlCar
                .btnCarAdd.Visible = False
                .SetClient(c_selectedclient)
            End With
        End If
    End Sub

    Private Sub wipContract_PageValidating(sender As System.Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipContract.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            ' A contract stored by ContractCreated is kept; ContractSelected only advances the
            ' page, so a contract picked from the list is read here from SelectedContract.
            If c_selectedcontract Is Nothing Then
                c_selectedcontract = Me.ctrlCont.SelectedContract
                If c_selectedcontract Is Nothing Then
                    ' Не указан договор - не переходим дальше
                    e.Valid = False
                    e.ErrorIconType = MessageBoxIcon.Exclamation
                    e.ErrorText = "Укажите договор по которому будут осуществляться работы"
                End If
            End If

        ElseIf e.Direction = DevExpress.XtraWizard.Direction.Backward Then
            ' Здесь нужно сбросить выбраный клиент
            c_selectedclient = Nothing
        End If
    End Sub

    Private Sub SelectClient(sender As Object, e As System.EventArgs)
        wizPrimary.SetNextPage()
    End Sub

#Region "построение документа"
    Public ReadOnly Property ResultNaryad As WorkNaryad
        Get
            ' Nothing until CreateNaryadResult has saved the document.
            Return c_result
        End Get
    End Property

    Private Sub CreateNaryadResult()
        Dim result As New WorkNaryad(0, Nothing)
        With result
            ' An unregistered car built on the car page has PreCar set and ID 0, so Car stays
            ' unset and only the model data below identifies the vehicle.
            If Not c_selectedcar.PreCar Then
                .Car = c_selectedcar.ID
            End If
            .CarModification = c_selectedcar.Modification
            .Type = Me.c_type
            Dim cartmp As New soldaro.pos.CarModification(c_selectedcar.Modification, Nothing)

            ' Получим ID схемы автомобиля
            If cartmp.CarScheme > 0 Then
                .CarScheme = cartmp.CarScheme
            Else
                ' в этом случае из исполнения
                Dim vartmp As New soldaro.pos.CarVariation(c_selectedcar.Variation, Nothing)
                If vartmp.CarScheme > 0 Then
                    .CarScheme = vartmp.CarScheme
                Else
                    ' берем схему самой модели, если и там она не определена, то и схемы НЯ не будет
                    Dim modeltmp As New soldaro.pos.CarModels(c_selectedcar.Model, Nothing)
                    .CarScheme = modeltmp.CarScheme
                End If
            End If

            .Contract = c_selectedcontract.ID
            ' For a type 0 contract the selected client is both payer and client; any other type,
            ' such as 32 used as the filter on the earlier pages, takes the payer from the
            ' contract's Client and the client from its Getter.
            If {0}.Contains(c_selectedcontract.Type) Then
                .Payer = c_selectedclient.ID
                .Client = c_selectedclient.ID
            Else
                .Payer = c_selectedcontract.Client
                .Client = c_selectedcontract.Getter
            End If

            .WorkAt = c_workat
            .Manager = c_master
            .Source = 0
            .DocBegin = DateTime.MinValue
            .DocEnds = DateTime.MinValue

            ' On success the document is kept for ResultNaryad and opened, and the dialog closes
            ' with OK. On failure the error is shown, with the session's last exception message
            ' appended when there is one, and the dialog closes with Cancel, so the wizard is not
            ' left open after a failed save.
            If .Save(Nothing) Then
                c_result = result
                .OpenMe()

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else

                Dim msg As String = ""
                If PublicData.Session.LastException IsNot Nothing Then
                    msg = String.Format(": {0}", PublicData.Session.LastException.Message)
                End If
                UI.Error(String.Format("Ошибка при создании наряд-заказа{0}", msg), Nothing)
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
            End If
        End With
    End Sub
#End Region

    Private Sub SelectCar(sender As Object, e As System.EventArgs)
        ' Reads sender.ParentRow.Tag late-bound, converts it to an integer car ID, loads that car
        ' and moves to the next page.
        c_selectedcar = New soldaro.pos.Cars(CInt(sender.ParentRow.Tag), Nothing)
        wizPrimary.SetNextPage()
    End Sub

    Private Sub LoadPlaces()
        treeWorkAt.Nodes.Clear()
        ' Active divisions of type 3 joined to their warehouses, ordered by warehouse short name
        ' and then by division name.
        Dim q As String = "select * from [dbo].[Warehouse] 
                                                                            inner join [dbo].[Devision] on otdWarehouse = whID 
                                                                            where otdActive = 1 and otdType = 3
                                                                            order by [whShotName], otdName"

        Dim r As SessionReader = PublicData.Session.ExecuteReader(q, True, Nothing)
        Dim w As TreeNode = Nothing
        Dim d As Integer = 0
        ' Rows are grouped into warehouse nodes by a change of whID: rows (wh 5, A), (wh 5, B),
        ' (wh 7, C) give node 5 with A and B and node 7 with C. A warehouse node is added to the
        ' tree only when the next warehouse begins, and the last one is added after the loop.
        While r.Read
            If r("whID") <> d Then
                d = r("whID")
                If w IsNot Nothing Then treeWorkAt.Nodes.Add(w)
                Dim wr As New soldaro.pos.Warehouse(r)
                Dim nodeW = New TreeNode(r("whName"))
                nodeW.Tag = wr
                w = nodeW
            End If
            Dim dv As New soldaro.shop.Devision(r)
            Dim nodeD = New TreeNode(dv.Name)
            ' Tags hold the loaded objects; wipWorkAt_PageValidating accepts only a node whose Tag
            ' is a Devision, so picking a warehouse node is rejected.
            nodeD.Tag = dv
            w.Nodes.Add(nodeD)
        End While
        r.Close()
        If w IsNot Nothing Then
            treeWorkAt.Nodes.Add(w)
        End If
        treeWorkAt.ExpandAll()
    End Sub

    Private Sub wipCar_PageValidating(sender As System.Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipCar.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            ' In unregistered mode a temporary car with ID 0 and PreCar set is built from the
            ' model selector's choice; it is not saved here.
            If chkUnregister.Checked Then
                If ModelSelect.SelectedModification Is Nothing Then
                    ' Выбирается модификация
                    e.Valid = False
                    e.ErrorIconType = MessageBoxIcon.Exclamation
                    e.ErrorText = "Укажите модель автомобиля клиента"
                    Return
                End If
                Me.ModelSelect.CreatePath()
                c_selectedcar = New Cars(0, Nothing) With {.PreCar = True}
                With c_selectedcar
                    .Modification = Me.ModelSelect.SelectedModification.ID
                    .Mark = Me.ModelSelect.SelectedMark.ID
                    .Model = Me.ModelSelect.SelectedModel.ID
                    .Variation = Me.ModelSelect.SelectedVariation.ID
                    .Title = .Modification.ToString()
                End With
            End If
            ' A registered car is taken from the car control unless CarCreated already stored one;
            ' CarSelected clears the field so that the current selection is read here.
            If ctrlCar.SelectedCar Is Nothing And c_selectedcar Is Nothing Then
                e.Valid = False
                e.ErrorIconType = MessageBoxIcon.Exclamation
                e.ErrorText = "Укажите автомобиль для которого будут осуществляться работы или зарегистрируйте новый"
                Return
            End If
            If c_selectedcar Is Nothing Then
                c_selectedcar = ctrlCar.SelectedCar
            End If
            If Not Me.chkUnregister.Checked Then
                frmSetCarGosNumber.SetGosNumber(c_selectedcar)
                ' A car with no owner (Client 0) may be assigned to the selected client and saved,
                ' and a failed save only warns while the wizard goes on. A car owned by another
                ' client needs explicit confirmation; refusing clears the car and keeps the page.
                If c_selectedcar.Client = 0 Then
                    If UI.Question(String.Format("Выбранный автомобиль не закреплен за клиентом. Указать <b>{0}</b> как владельца этого автомобиля?", c_selectedclient.Name), Nothing) Then
                        With c_selectedcar
                            .Client = c_selectedclient.ID
                            If Not .Save(Nothing) Then
                                UI.Warning(String.Format("Не удалось закрепить вырбраного клиента как собственника автомобиля: {0}", PublicData.Session.LastException?.Message), Nothing)
                            End If
                        End With
                    End If
                ElseIf c_selectedclient.ID <> c_selectedcar.Client Then

                    ' Автомобиль закреплен за иным клиентом
                    Dim getter As New soldaro.shop.Client(c_selectedcar.Client, Nothing)
                    If Not UI.QuestionImportant(String.Format("Выбранный автомобиль закреплен за другим клиентом (<b>{0}</b>, рег. №{1}). Вы действительно хотите продолжить?", getter.FullName, getter.ID), Nothing) Then
                        ' Отмена - отмена всего выбора
                        c_selectedcar = Nothing
                        e.Valid = False
                        Return
                    End If
                End If
            End If

            ' построение доступных мест работ
            Dim warehouse As New soldaro.pos.Warehouse(DevisionServices.CurrentDevision.Warehouse, Nothing)
            rbtDevThis.Text = String.Format("Работы будут выполняться в текущем подразделении ({0} / {1})", warehouse.Name, DevisionServices.CurrentDevision.Name)

            ' When the current division is not an autoservice, the current-division option is
            ' disabled and the other-place option is forced, which in turn enables the place tree.
            If DevisionServices.CurrentDevision.Type <> ShopDevisionTypes.Autoservice Then
                rbtDevThis.Checked = False
                rbtDevThis.Enabled = False
                rbtDevOther.Checked = True
            Else
                rbtDevThis.Enabled = True
            End If

            ' The place tree is rebuilt on each forward pass from the car page.
            LoadPlaces()
        ElseIf e.Direction = DevExpress.XtraWizard.Direction.Backward Then
            ' Going back to the contract page clears both car and contract; calling SetClient
            ' again refreshes the contract list for the same client.
            c_selectedcar = Nothing
            c_selectedcontract = Nothing

            Me.ctrlCont.SetClient(c_selectedclient)
        End If
    End Sub


    Private Sub frmCreateNaryad_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        TreeViewEx.AttachHighlighter(treeWorkAt)
    End Sub

    Private Sub rbtDevOther_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbtDevOther.CheckedChanged
        ' The place tree can be used only while a place other than the current division is chosen.
        treeWorkAt.Enabled = rbtDevOther.Checked
    End Sub

    Private Sub wipWorkAt_PageValidating(sender As System.Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipWorkAt.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            ' Either option must end with a division ID in c_workat and the master list loaded for
            ' that division; having no option checked, no node selected, or a warehouse node
            ' selected blocks the move.
            If Me.rbtDevThis.Checked Then
                c_workat = soldaro.shop.DevisionServices.CurrentDevision.ID
                Me.CtrlMasterSelect1.LoadMasters(c_workat)
            ElseIf Me.rbtDevOther.Checked Then
                Dim node As TreeNode = treeWorkAt.SelectedNode
                If node IsNot Nothing Then
                    If TypeOf node.Tag Is soldaro.shop.Devision Then
                        c_workat = node.Tag.ID
                        Me.CtrlMasterSelect1.LoadMasters(c_workat)
                    Else
                        ' Здесь не выбрано подразделение в котором будет производиться работа
                        e.Valid = False
                        e.ErrorIconType = MessageBoxIcon.Exclamation
                        e.ErrorText = "Укажите подразделение в котором будут выполняться работы"
                    End If
                Else
                    ' Здесь не выбрано подразделение в котором будет производиться работа
                    e.Valid = False
                    e.ErrorIconType = MessageBoxIcon.Exclamation
                    e.ErrorText = "Укажите подразделение в котором будут выполняться работы"
                End If
            Else
                ' Здесь не выбрано подразделение в котором будет производиться работа
                e.Valid = False
                e.ErrorIconType = MessageBoxIcon.Exclamation
                e.ErrorText = "Укажите подразделение в котором будут выполняться работы"
            End If
        Else
            ' Moving back resets the place and the car, so the car page re-reads its choice on the
            ' next forward move.
            c_workat = 0
            c_selectedcar = Nothing
        End If
    End Sub

    Private Sub BuildTotals()
        CreateNaryadResult()

    End Sub

    Private Sub wizPrimary_FinishClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles wizPrimary.FinishClick
    End Sub

    Private Sub SelectMaster(sender As Object, e As System.EventArgs)
        wizPrimary.SetNextPage()
    End Sub

    Private Sub ctrlClients_ClientSelected() Handles ctrlClients.ClientSelected
        ' Storing the client here means page validation keeps it instead of re-reading the grid.
        Me.c_selectedclient = Me.ctrlClients.SelectedClient
        Me.wizPrimary.SetNextPage()
    End Sub

    Private Sub ctrlClients_ClientCreated(newclient As soldaro.shop.Client) Handles ctrlClients.ClientCreated
        Me.c_selectedclient = newclient
        Me.wizPrimary.SetNextPage()
    End Sub

    Private Sub ctrlCont_ContractSelected() Handles ctrlCont.ContractSelected
        ' Only advances; the contract is read from the control during page validation.
        Me.wizPrimary.SetNextPage()
    End Sub

    Private Sub ctrlCont_ContractCreated(newcont As soldaro.shop.Contract) Handles ctrlCont.ContractCreated
        ' Stored directly, so page validation keeps the new contract instead of reading the list.
        Me.c_selectedcontract = newcont
        Me.wizPrimary.SetNextPage()
    End Sub

    Private Sub ctrlCar_CarCreated(newcar As soldaro.pos.Cars) Handles ctrlCar.CarCreated
        Me.c_selectedcar = newcar
        Me.wizPrimary.SetNextPage()
    End Sub

    Private Sub ctrlCar_CarSelected() Handles ctrlCar.CarSelected
        ' Cleared so that wipCar_PageValidating takes the control's current SelectedCar.
        Me.c_selectedcar = Nothing
        Me.wizPrimary.SetNextPage()
    End Sub


    Private Sub chkUnregister_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkUnregister.CheckedChanged
        ' Switches between the model selector and the car list; Startup runs each time the
        ' selector is shown.
        Me.ModelSelect.Visible = Me.chkUnregister.Checked
        ctrlCar.Visible = Not Me.chkUnregister.Checked
        If Me.chkUnregister.Checked Then ModelSelect.Startup()
    End Sub


    Private Sub wipSchedule_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipSchedule.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            ' Валидация при переходе вперед

            If Me.CtrlMasterSelect1.SelectedMaster = 0 Then
                ' Не указан ответственный сотрудник - не переходим дальше
                e.Valid = False
                e.ErrorIconType = MessageBoxIcon.Exclamation
                e.ErrorText = "Укажите ответственного сотрудника по текущему заказ-наряду"

                Return
            End If

            ' The chosen ID is turned into the manager's UID, which becomes the document's
            ' Manager; BuildTotals then saves the document and closes the dialog, making this the
            ' last step of the wizard.
            c_master = ManagersService.ManagerByID(Me.CtrlMasterSelect1.SelectedMaster).UID
            BuildTotals()

        Else
            ' Blank until the schedule page is passed forward again.
            c_master = ""
        End If
    End Sub

End Class
