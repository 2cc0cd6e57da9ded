' A wizard form records a vehicle bought in from a client and then creates a trade-in document for
' it. Each page's PageValidating handler checks its inputs only when moving forward. The VIN page
' loads a free trade-in record or a known car into the later fields, and the seller page loads
' that client's open contracts and sets which buy modes are allowed. The payment page either
' creates the document at once (mode 4) or leaves it to the contract page, which needs a
' double-clicked contract first. The module fields carry the VIN, the trade-in record, the client
' and the contract between pages.
Imports DevExpress.XtraWizard
Imports soldaro.pos
Imports soldaro.shop
Imports Xceed.Grid
Imports soldaro.autoservice
Imports soldaro.services
Imports lordetra.ui

Public Class frmInvoiceWizard
    ''' <summary>
    ''' Set on every keystroke in txtVIN and read by the VIN page's validation, so the format check
    ''' is never run twice.
    ''' </summary>
    Dim c_validVIN As Boolean = False
    Dim c_vin As String = ""
    ''' <summary>
    ''' Holds the free trade-in record found for the VIN, or Nothing. CreateDocument then updates
    ''' this record instead of creating a new one.
    ''' </summary>
    Dim c_ticar As TradeinAutomobile = Nothing
    Dim c_client As Client = Nothing
    ''' <summary>
    ''' Stays 0 unless a contract row is double-clicked, so a mode 4 document is saved with contract
    ''' 0.
    ''' </summary>
    Dim c_contract As Integer = 0

    Private Sub txtVIN_TextChanged(sender As Object, e As EventArgs) Handles txtVIN.TextChanged
        c_validVIN = soldaro.pos.AutomobileServices.ValidateVIN(txtVIN.Text)
        ' The label shows the current length with the verdict, e.g. "17 - OK".
        lblVINCheck.Text = txtVIN.Text.Length & " - " & If(c_validVIN, "OK", "Не верный формат")
    End Sub

    Private Sub WipVIN_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipVIN.PageValidating
        ' Going back never blocks, so the user can return to a page with invalid input.
        If (Not e.Direction = Direction.Forward) Then Exit Sub
        If Not c_validVIN Then
            With e
                .ErrorText = "VIN/FRAME указан в неверном формате. Проверьте правильность ввода и повторите попытку."
                .ErrorIconType = MessageBoxIcon.Exclamation
                .Valid = False
            End With
        Else
            c_vin = txtVIN.Text.Trim
            c_ticar = TradeinAutomobile.GetFree(c_vin)
            ' With no free trade-in record, the car table is used instead. A new VIN starts the
            ' model picker empty, while a known car fills model, year and document name.
            If c_ticar Is Nothing Then
                Dim _autoindb = New Cars(c_vin)
                If _autoindb.IsNew Then
                    ctrlModel.Startup()
                Else
                    ctrlModel.SetModification(_autoindb.Modification)
                    numYear.Value = _autoindb.Year
                    txtDocName.Text = _autoindb.DocName
                    If _autoindb.Client > 0 Then
                        With CtrlClientSelect1
                            ' The client list is narrowed to the car's owner only for this load,
                            ' and the condition is then cleared so later searches are not
                            ' filtered.
                            .SetCondition("clID = " & _autoindb.Client)
                            .LoadClients()
                            .SetCondition("")
                        End With
                    End If

                End If
            Else
                ' An existing free trade-in record fills every page, prices included, so resuming
                ' a record reuses the values entered before.
                With c_ticar
                    ctrlModel.SetModification(.Complectation)
                    txtDocName.Text = .DocName
                    txtPTS.Text = .PTS
                    calPTSDate.Value = .PTSDate
                    numYear.Value = .Year
                    txtColor.Text = .Color
                    calBuy.Value = .BuyDate
                    numSum.Value = .BuyCost
                    numSalePrice.Value = .SalePrice
                    numLost.Value = .DirectLost
                    numRun.Value = .Run
                    txtGosNumber.Text = .GosNumber

                    chkNoPay.Checked = .NoPay
                    ' An empty plate ticks "no number", which disables the plate box. A non-empty
                    ' plate leaves the box as it was.
                    If .GosNumber = "" Then chkNoNum.Checked = True
                    txtEngine.Text = .EngineNumber
                End With
            End If
        End If
    End Sub

    Private Sub WipModel_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipModel.PageValidating
        ' The checks run in order and only the first failing one sets ErrorText. Example: in 2024,
        ' year 1970 gives 54 > 50, so it is rejected.
        If e.Direction = Direction.Forward Then
            If (ctrlModel.SelectedModification Is Nothing) Then
                e.ErrorText = "Не указана модель выкупаемого автомобиля"
            ElseIf (txtDocName.Text.Length < 5) Then
                e.ErrorText = "Не указано наименование марки и модели автомобиля по документам (ПТС/техпаспорт)"
            ElseIf (Today.Year - numYear.Value > 50) Then
                e.ErrorText = "Не верная дата производства автомобиля. Автомобиль не может быть старше 50 лет"
            ElseIf (txtColor.TextLength <= 2) Then
                e.ErrorText = "Не указан цвет автомобиля согласно ПТС"
            ElseIf (numRun.Value = 0) Then
                e.ErrorText = "Не указан пробег автомобиля"
            ElseIf Not (AutomobileServices.CheckGosNumber(txtGosNumber.Text) Or chkNoNum.Checked) Then
                e.ErrorText = "Не указан гос.номер"
            End If

            If (e.ErrorText <> "") Then
                e.Valid = False
                e.ErrorIconType = MessageBoxIcon.Exclamation
            End If
        End If
    End Sub

    Private Sub CtrlClientSelect1_ClientCreated(newclient As Client) Handles CtrlClientSelect1.ClientCreated
        c_client = newclient
        ' Both creating and choosing a client advance the wizard at once, so the seller page needs
        ' no Next click.
        wizPrimary.SetNextPage()
    End Sub

    Private Sub CtrlClientSelect1_ClientSelected() Handles CtrlClientSelect1.ClientSelected
        c_client = CtrlClientSelect1.SelectedClient
        wizPrimary.SetNextPage()
    End Sub

    Private Sub WipSeller_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipSeller.PageValidating
        If Not e.Direction = Direction.Forward Then Exit Sub
        ' Contracts can only be loaded once a client is set, because LoadContracts puts
        ' c_client.ID into its query.
        If c_client Is Nothing Then
            With e
                .Valid = False
                .ErrorText = "Не указан продавец транспортного средства"
                .ErrorIconType = MessageBoxIcon.Exclamation
            End With
        Else
            LoadContracts()
            ' Modes 1–3 are tied to an existing contract. With open contracts they follow the
            ' tin_vzach right. With none they are disabled, and mode 4 is preselected when
            ' tin_vikup allows it.
            If grdContracts.DataRows.Count > 0 Then
                rbtM1.Enabled = Rights.GetRight("tin_vzach") = "True"
                rbtM2.Enabled = Rights.GetRight("tin_vzach") = "True"
                rbtM3.Enabled = Rights.GetRight("tin_vzach") = "True"
            Else
                rbtM1.Enabled = False
                rbtM2.Enabled = False
                rbtM3.Enabled = False
                If Rights.GetRight("tin_vikup") = "True" Then rbtM4.Checked = True
            End If
        End If
    End Sub

    Private Sub TxtVIN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtVIN.KeyPress
        ' Enter in the VIN box is swallowed and moves the wizard on from the keyboard.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            wizPrimary.SetNextPage()
        End If
    End Sub

    Private Sub frmInvoiceWizard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AutomobileServices.GosNumberTextbox(txtGosNumber)
        AutomobileServices.VinTextbox(txtVIN)
        With CtrlClientSelect1
            .RemoveNoClient()
            .Init()
        End With
        ' The initial enabled state of each buy mode and of the pledge box comes from the user's
        ' rights, where a value counts only if it equals the string "True".
        rbtM4.Enabled = Rights.GetRight("tin_vikup") = "True"
        rbtM1.Enabled = Rights.GetRight("tin_vzach") = "True"
        rbtM2.Enabled = Rights.GetRight("tin_vzach") = "True"
        rbtM3.Enabled = Rights.GetRight("tin_vzach") = "True"
        chkZalog.Enabled = Rights.GetRight("tin_vcredit") = "True"
        LoadManagers()
    End Sub

    Private Sub ChkZalog_CheckedChanged(sender As Object, e As EventArgs) Handles chkZalog.CheckedChanged
        numZalog.Enabled = chkZalog.Checked
    End Sub

    ''' <summary>
    ''' The elapsed time since purchase is split into whole years and months. Example: 14 months
    ''' gives years = 1 and dif = 2, shown as "1 лет 2 мес.". Zero parts are left out, so a purchase
    ''' this month shows nothing.
    ''' </summary>
    Private Sub CalBuy_ValueChanged(sender As Object, e As EventArgs) Handles calBuy.ValueChanged
        Dim dif As Integer = DateDiff(DateInterval.Month, calBuy.Value, Today)
        Dim years As Integer = dif \ 12
        dif -= (years * 12)
        Dim str As String = ""
        If years > 0 Then str &= years & " лет "
        If dif > 0 Then str &= dif & " мес."
        lblDiff.Text = str
    End Sub

    Private Sub RbtM3_CheckedChanged(sender As Object, e As EventArgs) Handles rbtM3.CheckedChanged
        numDoplata.Enabled = rbtM3.Checked
    End Sub

    ''' <summary>
    ''' Lists managers of the current division, plus managers assigned to it through
    ''' DevisionManagers whose period covers the current server date, sorted by name. The items are
    ''' Manager objects, so CreateDocument reads SelectedItem.ID.
    ''' </summary>
    Private Sub LoadManagers()
        program.Session.ExecuteReader(
            String.Format("select * from Managers
where mngOtdel = {0} or mngUID in (select devmManager from DevisionManagers where [devmDeivision] = {0} and getdate() between devmBegins and devmEnds)
order by mngName", DevisionServices.CurrentDevice.Devision),
            Sub(e As services.Session.ReaderArgs)
                If e.IsOk Then
                    While e.Reader.Read
                        cmbManager.Items.Add(New Manager(e.Reader))
                    End While
                End If
            End Sub, 60)
    End Sub

    Private Sub WipPays_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipPays.PageValidating
        ' Every check below runs and each failure overwrites ErrorText, so when several fail, the
        ' message of the last one in this order is shown.
        If e.Direction <> Direction.Forward Then Exit Sub
        If chkZalog.Checked And numZalog.Value = 0 Then
            e.ErrorText = "Не указана сумма обязательств по залоговому автомобилю"
        End If
        If rbtM3.Checked And numDoplata.Value = 0 Then
            e.ErrorText = "Не указана сумма нашей доплаты"
        End If
        If Not rbtM1.Checked And Not rbtM2.Checked And Not rbtM3.Checked And Not rbtM4.Checked Then
            e.ErrorText = "Не указан режим выкупа"
        End If
        If numSum.Value = 0 Then
            e.ErrorText = "Не верная сумма выкупа"
        End If
        If cmbManager.SelectedIndex = -1 Then
            e.ErrorText = "Не выбран сотрудник осуществившик оценку стоимости авто"
        End If
        ' Comparing short date strings tests for the same calendar day, so a purchase dated today
        ' is rejected.
        If calBuy.Value.ToShortDateString = Today.ToShortDateString Then
            e.ErrorText = "Не верная дата покупки текущим владельцем"
        End If
        ' The sale price must be at least 110% of buy cost plus direct losses. Example: sum 100000
        ' and losses 10000 need at least 121000, so 120000 fails.
        If numSalePrice.Value < (numSum.Value + numLost.Value) * 1.1 Then
            e.ErrorText = "Розничная наценка выкупаемого автомобиля не может быть ниже 10% (с учетом прямых убытков)"
        End If
        If e.ErrorText <> "" Then
            e.Valid = False
            e.ErrorIconType = MessageBoxIcon.Exclamation
        Else
            ' Contract modes create nothing here, because the contract page does that after a
            ' contract is chosen. Mode 4 creates the document now, and a failure keeps the wizard
            ' on this page.
            If rbtM1.Checked Or rbtM2.Checked Or rbtM3.Checked Then
                'Contract
            Else
                If Not CreateDocument() Then e.Valid = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the grid with the client's open contracts (contClosed is null) of types 32, 141 and
    ''' 142, newest first. Each row's Tag keeps contID for SelCont, and on a failed read the
    ''' session's last exception is shown.
    ''' </summary>
    Private Sub LoadContracts()
        program.Session.ExecuteReader(
            String.Format("select * from [dbo].[shop_Contracts] where contGetter = {0} and contClosed is null and contType in (32, 141, 142) order by contID desc", c_client.ID),
            Sub(e As services.Session.ReaderArgs)
                If e.IsOk Then
                    ' Clearing inside BeginInit/EndInit replaces any rows from an earlier visit to
                    ' the seller page.
                    grdContracts.BeginInit()
                    grdContracts.DataRows.Clear()
                    While e.Reader.Read
                        Dim drow As DataRow = grdContracts.DataRows.AddNew
                        drow.Tag = e.Reader("contID")
                        drow.Cells("itmID").Value = CInt(e.Reader("contID"))
                        drow.Cells("itmDate").Value = CDate(e.Reader("contDate"))
                        drow.Cells("itmName").Value = CStr(e.Reader("contTitle"))
                        drow.Cells("itmGetter").Value = CStr(e.Reader("getName"))
                        drow.EndEdit()
                    End While
                    grdContracts.EndInit()
                Else
                    UI.Error(program.Session.LastException, Nothing)
                End If
            End Sub, 60)
    End Sub

    ''' <summary>
    ''' Saves the trade-in record first, then a trade-in WareDocument pointing to it through
    ''' "autoid", then one entry describing the car. Returns False when the model path, the record
    ''' or the entry cannot be saved, so the calling page stays open.
    ''' </summary>
    Private Function CreateDocument() As Boolean
        ' The chosen make, model and modification are stored locally first, as the car card does. A car
        ' already known by its VIN was shown from the local rows (SetModification, no Startup), which need no storing.
        If c_ticar Is Nothing AndAlso New Cars(c_vin).IsNew AndAlso Not ctrlModel.CreatePath() Then UI.Error(program.Session.LastException, Nothing) : Return False
        Dim _tino As TradeinAutomobile = c_ticar
        If _tino Is Nothing Then _tino = New TradeinAutomobile(0)
        With _tino
            .VIN = txtVIN.Text
            .Client = c_client.ID
            .Complectation = ctrlModel.SelectedModification.ID
            .DocName = txtDocName.Text
            .PTS = txtPTS.Text
            .PTSDate = calPTSDate.Value.ToShortDateString
            .Year = numYear.Value
            .Color = txtColor.Text
            .BuyDate = calBuy.Value
            .BuyCost = numSum.Value
            .BuyManager = cmbManager.SelectedItem.ID
            .SalePrice = numSalePrice.Value
            .Run = numRun.Value
            .GosNumber = txtGosNumber.Text
            .EngineNumber = txtEngine.Text

            .NoPay = chkNoPay.Checked

            ' Radio buttons map to BuyMode 0–3. Only mode 2 stores the extra payment in BuyReturn.
            If rbtM1.Checked Then
                .BuyMode = 0
            ElseIf rbtM2.Checked Then
                .BuyMode = 1
            ElseIf rbtM3.Checked Then
                .BuyMode = 2
                .BuyReturn = numDoplata.Value
            ElseIf rbtM4.Checked Then
                .BuyMode = 3
            End If
            ' With the pledge box unticked, CreditDebt is written as 0, so a value left in
            ' numZalog is not kept.
            If chkZalog.Checked Then
                .CreditDebt = numZalog.Value
            Else
                .CreditDebt = 0
            End If

            .DirectLost = numLost.Value

            If Not .Save Then
                UI.Error(program.Session.LastException, Nothing)
                Return False
            End If
        End With

        Dim _tidoc = New WareDocument(0, Nothing)
        With _tidoc
            .Type = Document.DocumentTypes.wdtTradeIn
            .Date = Now
            .Contract = c_contract
            .Client = c_client.ID
            .Comment = _tino.DocName & ", " & _tino.VIN
            ' The document and its entry both carry the saved record's ID, so the record must be
            ' saved before this point to have its ID.
            .SetEx("autoid", _tino.ID)

            If .Save(Nothing) Then
                Dim _tientry = New WareDocumentsEntry(0)
                With _tientry
                    .Owner = _tidoc
                    .Document = _tidoc.ID
                    ' The entry has a single item priced at the buy cost, and its text gathers
                    ' VIN, engine, colour and PTS.
                    .Code = 500029
                    .Count = 1
                    .Price = numSum.Value
                    .Name = "Автомобиль " & _tino.DocName & ", VIN " & _tino.VIN & ", двигатель №" & _tino.EngineNumber &
                            ", цвет " & _tino.Color & ", ПТС " & _tino.PTS & " от " & _tino.PTSDate.ToShortDateString
                    .Price = _tino.BuyCost
                    .ExSet("autoid", _tino.ID)
                    .ExSet("vin", _tino.VIN)
                    .ExSet("engine", _tino.EngineNumber)
                    .ExSet("docname", _tino.DocName)
                    ' The model's display text and ID are copied into the entry's extra fields
                    ' next to the VIN and year.
                    Dim _model As New CarModification(_tino.Complectation, Nothing)
                    .ExSet("model", _model.ToString)
                    .ExSet("modelid", _model.ID)
                    .ExSet("year", _tino.Year)
                End With
                If Not _tidoc.AddItem(_tientry) Then
                    UI.Error(program.Session.LastException, Nothing)
                    Return False
                End If
                ' On success the wizard closes with OK and only then opens the new document.
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
                _tidoc.OpenMe()
            Else
                UI.Error(program.Session.LastException, Nothing)
            End If
        End With
        Return True
    End Function

    ''' <summary>
    ''' A double-click on any of the row's four cells picks that row's contract, read late-bound
    ''' from the cell's ParentRow.Tag, and moves on.
    ''' </summary>
    Private Sub SelCont(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick
        c_contract = sender.ParentRow.Tag
        wizPrimary.SetNextPage()
    End Sub

    Private Sub wipComplete_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipComplete.PageValidating
        If Not e.Direction = Direction.Forward Then Exit Sub
        ' A contract is required here. With one chosen, the document is created, and a failure
        ' keeps the page open.
        If c_contract = 0 Then
            e.Valid = False
            e.ErrorText = "Укажите договор"
            e.ErrorIconType = MessageBoxIcon.Exclamation
        Else
            If Not CreateDocument() Then e.Valid = False
        End If
    End Sub

    Private Sub txtGosNumber_TextChanged(sender As Object, e As EventArgs) Handles txtGosNumber.TextChanged
        ' The label shows "OK" when "no number" is ticked even if the plate text is invalid, which
        ' matches the rule on the model page.
        If AutomobileServices.CheckGosNumber(txtGosNumber.Text) Or chkNoNum.Checked Then
            With lblNumberValidate
                .ForeColor = SystemColors.ControlText
                .Text = "OK"
            End With
        Else
            With lblNumberValidate
                .ForeColor = Color.OrangeRed
                .Text = "Не верный формат номера"
            End With
        End If
    End Sub

    Private Sub chkNoNum_CheckedChanged(sender As Object, e As EventArgs) Handles chkNoNum.CheckedChanged
        txtGosNumber.Enabled = Not chkNoNum.Checked
    End Sub

    Private Sub chkNoPay_CheckedChanged(sender As Object, e As EventArgs) Handles chkNoPay.CheckedChanged
        ' Ticking chkNoPay clears the pledge sum and turns mode 4 off. Unticking enables the sum
        ' box whether or not the pledge box is ticked, and gives mode 4 back only with the
        ' tin_vikup right.
        If chkNoPay.Checked Then
            numZalog.Value = 0
            numZalog.Enabled = chkZalog.Checked
            rbtM4.Checked = False
            rbtM4.Enabled = False
        Else
            numZalog.Enabled = True
            rbtM4.Enabled = Rights.GetRight("tin_vikup") = "True"
        End If
    End Sub
End Class
