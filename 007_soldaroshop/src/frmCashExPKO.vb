' Edits one cash receipt order (a CashOutputs record) in a modal dialog, saves each field change
' to it as it happens, and can fiscalise it on an online cash register. Edit stores the record,
' LoadInfo fills the controls, and only then is the loading flag cleared so that change handlers
' start writing back. RefreshLockState decides what may be edited from the register link, the
' fiscal state and the completion state. Fiscalising sends a one-line prepayment cheque and, on
' success, locks the record and inserts a cash record carrying the register's reply. Accept and
' UnAccept raise AcceptChanged, which re-runs RefreshLockState.
Imports lordetra.ui

Public Class frmCashExPKO
    ''' <summary>
    ''' WithEvents lets c_co_AcceptChanged react when the record is accepted or unaccepted.
    ''' </summary>
    Private WithEvents c_co As CashOutputs
    ''' <summary>
    ''' Stays True until LoadInfo has run, so the sum, section, comment and cash-flow handlers
    ''' ignore the change events raised while the controls are filled.
    ''' </summary>
    Private c_loading As Boolean = True

    ''' <summary>
    ''' c_loading is cleared only after LoadInfo, so filling the controls triggers no saves.
    ''' </summary>
    Public Function Edit(ByVal co As CashOutputs) As Boolean
        c_co = co

        LoadInfo()

        c_loading = False

        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub RefreshClientContract()
        ' The "pkocont" extra value holds a contract ID, and 0 means none is set.
        If CDbl(c_co.GetEx("pkocont", 0)) > 0 Then
            Dim _cont As New Contract(CInt(c_co.GetEx("pkocont", 0)), Nothing)
            Dim _client As New Client(_cont.Client, Nothing)

            lnkContract.Text = String.Format("Договор №{0} от {1}, {2}", _cont.ID, _cont.Date.ToShortDateString, _client.Name)
        Else
            lnkContract.Text = "Не указан"
        End If
    End Sub

    Private Sub LoadDDS()
        ' Only entries of group 3 are offered, and the one whose ID equals the record's DDS is
        ' preselected; if none matches, nothing is selected.
        For Each _s As pos.DDSTypes In pos.DDSTypeGroups.GetEntrys(3)
            cmbDDS.Items.Add(_s)

            If _s.ID = c_co.DDS Then cmbDDS.SelectedItem = _s
        Next
    End Sub

    Private Sub LoadInfo()
        Dim _cash As Cash
        ' A KKM value above 0 links the order to a cash register; 0 means it is not tied to one.
        If c_co.KKM > 0 Then
            _cash = New Cash(c_co.KKM)
            lblKKM.Text = _cash.ToString
        Else
            lblKKM.Text = "Без ККМ"
        End If

        With c_co
            numSumm.Value = c_co.Summ
            txtComment.Text = c_co.Comment

            ' The "department" extra value defaults to 0 when the record has none.
            numSection.Value = c_co.GetEx("department", 0)
        End With

        RefreshDev()
        RefreshClientContract()

        LoadDDS()

        RefreshLockState()
    End Sub

    ''' <summary>
    ''' Everything is first hidden, disabled or made read-only, and each branch then turns back on
    ''' only what its state allows. With a register: not fiscalised shows only the fiscal button,
    ''' fiscalised but not completed shows Accept, completed shows UnAccept and printing. Without a
    ''' register, a completed order can only be unaccepted or printed, while an open one unlocks the
    ''' sum, comment, contract, division and cash-flow fields.
    ''' </summary>
    Private Sub RefreshLockState()
        Dim _fsc As Boolean = c_co.IsFiscalised

        btnAccept.Visible = False
        btnUnAccept.Visible = False

        btnFiscal.Enabled = False
        lnkDevision.Enabled = False
        lnkContract.Enabled = False
        cmbDDS.Enabled = False

        btnOrder.Enabled = False

        numSumm.Enabled = False
        numSection.Enabled = False
        txtComment.ReadOnly = True

        If c_co.KKM > 0 Then
            If _fsc Then
                If c_co.IsCompleted Then
                    btnUnAccept.Visible = True
                    btnOrder.Enabled = True
                Else
                    btnAccept.Visible = True
                End If
            Else
                btnFiscal.Enabled = True
            End If
        Else
            If c_co.IsCompleted Then
                btnUnAccept.Visible = True
                btnOrder.Enabled = True
            Else
                btnAccept.Visible = True

                lnkContract.Enabled = True
                lnkDevision.Enabled = True
                numSumm.Enabled = True
                txtComment.ReadOnly = False

                cmbDDS.Enabled = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' The record ID goes to the report as "pkoid". The report path is relative to the working
    ''' directory, and the form opens non-modally as an MDI child.
    ''' </summary>
    Private Sub PrintPKO()
        Dim _frm As New soldaro.services.Reporting.frmReport
        Dim _params As New Collection

        _params.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("pkoid", c_co.ID))

        With _frm
            .LoadReport(".\reports\repPKO.rpt", Session, _params)

            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' The comment uses the contract's InNumber when it is non-empty, otherwise its ID. For
    ''' example, ID 15 with an empty InNumber gives "Оплата по договору №15 от " plus the contract
    ''' date. Setting txtComment.Text also fires txtComment_TextChanged, which saves on its own
    ''' before the save below.
    ''' </summary>
    Private Sub lnkContract_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkContract.LinkClicked
        With New frmSelectContract
            Dim _cont As Contract = .SelectContract()

            If _cont IsNot Nothing Then
                txtComment.Text = "Оплата по договору №"
                If _cont.InNumber <> "" Then
                    txtComment.Text += _cont.InNumber
                Else
                    txtComment.Text &= _cont.ID
                End If
                txtComment.Text += " от " & _cont.Date.ToShortDateString

                With c_co
                    .SetEx("pkocont", _cont.ID)
                    .Comment = txtComment.Text
                    If Not .Save(Nothing) Then
                        UI.Error(Session.LastException, Nothing)
                    Else
                        RefreshClientContract()
                    End If
                End With

            End If
        End With
    End Sub

    ''' <summary>
    ''' Shows the title of the record's Contract, which lnkDevision_LinkClicked sets from the chosen
    ''' division's sale contract.
    ''' </summary>
    Private Sub RefreshDev()
        If c_co.Contract > 0 Then
            Dim _dev As New Contract(c_co.Contract, Nothing)

            lnkDevision.Text = _dev.Title
        Else
            lnkDevision.Text = "Не выбран"
        End If
    End Sub

    Private Sub lnkDevision_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDevision.LinkClicked
        With New frmDevisionSelect
            ' The first condition stays empty unless the "shop" scope limits the choice to the
            ' current division's warehouse; the other two keep only active divisions that have a
            ' sale contract.
            Dim _cnd(2) As String
            _cnd(0) = ""
            _cnd(1) = "otdSaleContract > 0"
            _cnd(2) = "otdActive = 1"

            ' The "self" scope refuses any division choice and leaves the record unchanged.
            If pos.Rights.GetRight("cash_scope") = "self" Then
                UI.Error("Вы можете формировать операции только по своему отделу", Nothing)

                Exit Sub
            ElseIf pos.Rights.GetRight("cash_scope") = "shop" Then
                _cnd(0) = "whID = " & DevisionServices.CurrentDevision.Warehouse
            End If

            Dim _dev As Devision = .SelectDevision(_cnd)

            If _dev IsNot Nothing Then
                With c_co
                    .Devision = _dev.ID
                    ' This contract later gives the settlement account whose firm must match the
                    ' register's firm when fiscalising.
                    .Contract = _dev.SaleContract
                    If Not .Save(Nothing) Then
                        UI.Error(Session.LastException, Nothing)
                    Else
                        RefreshDev()
                    End If
                End With
            End If
        End With
    End Sub

    Private Sub cmbDDS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDDS.SelectedIndexChanged
        If c_loading Then Exit Sub

        With c_co
            ' Runs only after loading, so the initial preselection in LoadDDS is not saved again.
            .DDS = cmbDDS.SelectedItem.ID

            If Not .Save(Nothing) Then UI.Error(Session.LastException, Nothing)
        End With
    End Sub

    Private Sub btnFiscal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFiscal.Click
        ' Reloading picks up a fiscalisation stored since the dialog opened, so the same order is
        ' not sent to the register twice.
        c_co.Reload()

        If c_co.IsFiscalised Then
            UI.Alert("Приходный кассовый ордер уже фискализирован", Nothing)

            RefreshLockState()

            Exit Sub
        End If

        Dim _cash As New Cash(c_co.KKM)
        Dim _kkmf As New Organisation(_cash.Firm, Nothing)
        Dim _cont As New Contract(c_co.Contract, Nothing)
        Dim _rs As New OrganisationRS(_cont.RS, Nothing)
        Dim _fir As New Organisation(_rs.Firm, Nothing)

        ' The register's firm must equal the firm owning the settlement account of the record's
        ' contract.
        If _rs.Firm <> _cash.Firm Then
            UI.Error(String.Format("ККМ принадлежит <b>{0}</b>. Фискализация ПКО принадлежащих <b>{1}</b> не допустима.", _kkmf.Name, _fir.Name), Nothing)
            Exit Sub
        End If

        ' The cheque and the records below carry the ПКО's ID, so a new one (made from a sale or a work order) is stored first.
        If c_co.IsNew AndAlso Not c_co.Save(Nothing) Then UI.Error(Session.LastException, Nothing) : Exit Sub

        Dim _chq As New device.client.OnlineKKM.Cheque
        With _chq
            .DocumentNumber = "Кассовая операция №" & c_co.ID
            .UserName = _cash.Kassir.Name
            .UserINN = _cash.Kassir.INN
            .NalogMode = _kkmf.NalogMode

            With .Items
                ' Exactly one item: quantity 1 at the order sum, marked as a 100% prepayment. The
                ' rate passed is 18 when the register firm's tax mode is ОСН and 0 otherwise, with
                ' БезНДС as the second argument; the section number becomes the item's department.
                .Add(New device.client.OnlineKKM.Cheque.Item() With { _
                    .Name = If(txtComment.Text = "", "Оплата по договору", txtComment.Text), _
                    .Count = 1, _
                    .Price = c_co.Summ, _
                    .NalogTax = device.client.OnlineKKM.GetNalogByRate(If(_kkmf.NalogMode = Organisation.NalogModes.ОСН, 18, 0), device.client.OnlineKKM.Cheque.Item.NalogTaxes.БезНДС), _
                    .Devision = numSection.Value, _
                    .ItemType = device.client.OnlineKKM.Cheque.Item.ItemTypes.ПредоплатаАванс, _
                    .PaymentMode = device.client.OnlineKKM.Cheque.Item.PaymentModes.Предоплата_100})
            End With

            ' One cash payment of the same sum, so the payment total equals the item total.
            .Payments.Add(New device.client.OnlineKKM.Cheque.Payment() With { _
                 .Type = device.client.OnlineKKM.Cheque.Payment.PaymentTypes.Деньги, _
                 .Sum = c_co.Summ})

            With New device.client.OnlineKKM(_cash.EntryPoint)
                Dim _res As device.client.OnlineKKM.OperationResult = .Sale(_chq)

                ' The lock update and the cash record insert are sent together through
                ' ExecuteCollection.
                If _res.IsOk Then
                    Dim _sql As New Specialized.StringCollection

                    _sql.Add("update [dbo].[CashOutputs] set outLocked = 1 where outID = " & c_co.ID)

                    Dim _sqw As New services.SQL.classSQLCollection
                    With _sqw
                        ' cshLink carries the order's GUID and ties the cash record to it.
                        .Add("cshLink", c_co.GUID, False)

                        ' Each value from the register reply is added only when non-empty, so
                        ' missing data leaves that column out of the insert.
                        If _res.Results("CheckDate") <> "" Then .Add("[cshDate]", CDate(_res.Results("CheckDate")), False)
                        .Add("[cshType]", 0, False)
                        .Add("[cshCash]", _cash.ID, False)
                        .Add("[cshSumm]", c_co.Summ, False)
                        .Add("[cshComment]", "ПКО №" & c_co.ID & " от " & c_co.CreateDate.ToShortDateString, False)

                        If _res.Results("Session") <> "" Then .Add("[cshSession]", CInt(_res.Results("Session")), False)
                        If _res.Results("DocNumber") <> "" Then .Add("[cshDocNumberAll]", CInt(_res.Results("DocNumber")), False)
                        If _res.Results("CheckInSession") <> "" Then .Add("[cshDocNumber]", CInt(_res.Results("CheckInSession")), False)
                        If _res.Results("RNKKT") <> "" Then .Add("[cshKKT]", _res.Results("RNKKT"), False)
                        If _res.Results("FN") <> "" Then .Add("[cshFP]", _res.Results("FN"), False)
                        If _res.Results("FiscalSign") <> "" Then .Add("[cshSign]", _res.Results("FiscalSign"), False)
                    End With

                    _sql.Add("insert into [dbo].[CashRecords] " & _sqw.InsertData)
                    Session.ExecuteCollection(_sql)

                    ' Execution failures surface only through Session.LastException.
                    If Session.LastException IsNot Nothing Then UI.Error(Session.LastException, Nothing)
                Else
                    UI.Error("Не удалось фискализировать приходный кассовый ордер", Nothing)
                End If
            End With
        End With

    End Sub

    ''' <summary>
    ''' Prints the order, then closes the dialog.
    ''' </summary>
    Private Sub btnOrder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOrder.Click
        PrintPKO()

        Close()
    End Sub

    Private Sub numSumm_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numSumm.ValueChanged
        If c_loading Then Exit Sub

        With c_co
            ' Each change is saved at once. On failure the error is shown but the control keeps
            ' the new value.
            .Summ = numSumm.Value

            If Not .Save(Nothing) Then UI.Error(Session.LastException, Nothing)
        End With

    End Sub

    Private Sub numSection_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSection.ValueChanged
        If c_loading Then Exit Sub

        With c_co
            .SetEx("department", numSection.Value)

            If Not .Save(Nothing) Then UI.Error(Session.LastException, Nothing)
        End With
    End Sub

    Private Sub txtComment_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComment.TextChanged
        If c_loading Then Exit Sub

        With c_co
            ' The comment is stored trimmed, while the box keeps what was typed.
            .Comment = txtComment.Text.Trim

            If Not .Save(Nothing) Then UI.Error(Session.LastException, Nothing)
        End With

    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        ' The controls are refreshed through the AcceptChanged event, not here.
        c_co.Accept()
    End Sub

    Private Sub btnUnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnAccept.Click
        c_co.UnAccept()
    End Sub


    Private Sub c_co_AcceptChanged() Handles c_co.AcceptChanged
        RefreshLockState()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

End Class
