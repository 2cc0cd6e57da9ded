' Edits one bank payment, a client return, in a modal dialog. Edit stores the BankIO and fills the
' controls, and then the user's edits are written straight into that object while c_loading is
' off. The account and contract links pick related records. Save and Accept both check the input
' and the payment key before storing it. Accepted and UnAccepted events from the payment switch
' the controls between editable and read-only.
Imports lordetra.ui

Public Class frmBankIOClientReturn
    ''' <summary>
    ''' Returns True only when btnSave_Click stored the payment and set DialogResult to OK; closing
    ''' the dialog any other way returns False.
    ''' </summary>
    Public Function Edit(ByVal bio As BankIO) As Boolean
        c_bio = bio
        LoadInfo()

        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    ''' <summary>
    ''' Обновляет состояние блокировки элементов управления
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefresfLock()
        ' Accept and Unaccept buttons swap with IsAccepted, so only the action that applies to the
        ' current state is shown.
        btnAccept.Visible = Not c_bio.IsAccepted
        btnUnAccept.Visible = c_bio.IsAccepted
        txtInNum.ReadOnly = c_bio.IsAccepted
        calDate.Enabled = Not c_bio.IsAccepted
        calBankDate.Enabled = Not c_bio.IsAccepted

        ' Both links follow calDate.Enabled, so they lock together with the fields whenever the
        ' payment is accepted.
        lnkRS.Enabled = calDate.Enabled
        lnkClient.Enabled = calDate.Enabled

        numSumm.Enabled = Not c_bio.IsAccepted

        txtDescription.ReadOnly = c_bio.IsAccepted
    End Sub

    ''' <summary>
    '''  Обновляет ссылку контрагента и контракта из документа
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefreshContragent()
        ' A Contract of 0 or less means no contract is chosen. The client is reached through the
        ' contract, so no client is shown without one.
        If c_bio.Contract > 0 Then
            Dim lContract As New Contract(c_bio.Contract, Nothing)
            Dim lClient As New Client(lContract.Client, Nothing)
            lnkClient.Text = lClient.Name & ", ИНН: " & lClient.INN & _
                          ", Договор: " & lContract.ID & _
                          " от " & lContract.Date.ToShortDateString & _
                          " (" & lContract.GetDefinition.Name & ")"
        Else
            lnkClient.Text = "Не указан"
        End If
    End Sub

    ''' <summary>
    ''' Обновляет ссылку на расчетный счет
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefreshRS()
        ' The same rule as for the contract: an RS of 0 or less shows "Не указан".
        If c_bio.RS > 0 Then
            Dim lRS As New OrganisationRS(c_bio.RS, Nothing)
            Dim lFirm As New Organisation(lRS.Firm, Nothing)
            lnkRS.Text = lFirm.Name & ", " & lRS.Name & ", " & lRS.Number
        Else
            lnkRS.Text = "Не указан"
        End If
    End Sub

    ''' <summary>
    ''' WithEvents lets the form react to changes, acceptance and unacceptance raised by the payment
    ''' itself.
    ''' </summary>
    Private WithEvents c_bio As BankIO
    ''' <summary>
    ''' Starts True so the change handlers ignore the values LoadInfo puts into the controls.
    ''' Otherwise loading would write them straight back into c_bio.
    ''' </summary>
    Private c_loading As Boolean = True


    ''' <summary>
    ''' Загружает информацию платежа в элементы управления
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadInfo()
        ' Ссылки
        RefreshContragent()
        RefreshRS()
        RefresfLock()
        With c_bio
            txtInNum.Text = .InNumber

            calDate.Value = .Date
            calBankDate.Value = .BankDate
            ' The sum is stored with the opposite sign to the one shown. A stored Summ of -1500
            ' shows as 1500, and SetData and numSumm_ValueChanged negate it back.
            numSumm.Value = -.Summ
            txtDescription.Text = .Description
            txtCRC.Text = .CRC
        End With

        ' The payer panel is filled only when the extended value cb_iscb is exactly the string
        ' "True". In every other case the panel is hidden and the form shrinks to fit.
        If Not c_bio.GetEx("cb_iscb", "") = "True" Then
            Panel1.Hide()
            Me.Height = 363
        Else
            txtPayer.Text = c_bio.GetEx("cb_src", "")
            txtINN.Text = c_bio.GetEx("cb_inn", "")
            txtKPP.Text = c_bio.GetEx("cb_kpp", "")
        End If

        ' Cleared only after every control is filled, so from here on the handlers mirror user
        ' edits into c_bio.
        c_loading = False
    End Sub

    Private Sub lnkRS_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRS.LinkClicked
        Dim lfrmFirms As New frmFirms

        Dim lRS As OrganisationRS = lfrmFirms.SelectRS()

        If Not lRS Is Nothing Then
            c_bio.RS = lRS.ID

            ' A new account is saved at once, unlike a new contract, which waits for Save or
            ' Accept.
            If c_bio.Save(Nothing) Then
                RefreshRS()
            Else
                UI.Error("Изменения не сохранены:" & Program.Session.LastException.Message, Nothing)
            End If
        End If
    End Sub

    Private Sub lnkClient_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClient.LinkClicked
        Dim lWhere As String = ""
        For Each ltp As ContractType In Program.ContractTypes
            If ltp.ContractApplication = ContractType.ContractApplications.caRealisation Or _
               ltp.ContractApplication = ContractType.ContractApplications.caRealisationManual Then
                ' Builds a comma-separated list of the realisation contract type IDs. Types 3 and
                ' 7 would give "3, 7", so the condition becomes "contType in (3, 7)".
                lWhere &= (If(lWhere = "", "", ", ")) & ltp.ID
            End If
        Next

        If lWhere <> "" Then
            Dim lSelector As New frmSelectContract

            lSelector.SetCondition("contType in (" & lWhere & ")")

            Dim lContract As Contract = lSelector.SelectContract()

            If Not lContract Is Nothing Then
                With c_bio
                    .Contract = lContract.ID
                    ' An account already set on the payment is kept. The contract's account is
                    ' used only when none is chosen yet.
                    If .RS = 0 Then
                        .RS = lContract.RS
                        RefreshRS()
                    End If
                    RefreshContragent()
                End With
            End If
        Else
            UI.Warning("Нет доступных видов контрактов", Nothing)
        End If
    End Sub

    Private Function SetData() As Boolean
        ' Проверка
        Dim lError As Boolean = False
        errProv.Clear()
        If txtInNum.TextLength = 0 Then
            errProv.SetError(txtInNum, "Не указан входящий номер платежа")
            lError = True
        End If

        ' An RS of 0 means no account, which is the same test RefreshRS uses.
        If c_bio.RS = 0 Then
            errProv.SetError(lnkRS, "Не указан расчетный счет")
            lError = True
        End If


        ' All checks run before returning, so every missing field gets its error mark at once.
        If lError Then
            Return False
        End If

        txtInNum.Focus()

        With c_bio
            .InNumber = txtInNum.Text
            .Date = calDate.Value
            .BankDate = calBankDate.Value
            .Summ = -numSumm.Value
            .Description = txtDescription.Text
        End With
        ' The CRC is embedded as a literal with single quotes doubled, while the payment ID is
        ' passed as parameter @p0. The CRC here already reflects the values just copied in,
        ' because txtCRC follows IsChanged.
        Dim lCount As Integer = Program.Session.QueryValue("select count(*) from [dbo].[BankIO] where [bioCRC] = '" & Replace(c_bio.CRC, "'", "''") & "' and [bioID] <> @p0", c_bio.ID)
        ' The payment's own row is left out, so any match is a duplicate.
        If lCount > 0 Then
            errProv.SetError(txtCRC, "Обнаружен повторяющийся ключ платежа, проверьте дубликаты. Если все верно обратитесь к администратору")
            Return False
        End If
        Return True
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If SetData() Then
            If c_bio.Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Warning("Не удалось сохранить изменения", Nothing)
            End If
        End If
    End Sub

    Private Sub c_bio_Accepted(ByVal d As BankIO) Handles c_bio.Accepted
        RefresfLock()
    End Sub

    Private Sub c_bio_Created(ByVal sender As Object) Handles c_bio.Created

    End Sub

    Private Sub c_bio_IsChanged(ByVal sender As Object, ByVal prop As String) Handles c_bio.IsChanged
        ' Any property change can alter the payment key, so the read-only CRC box is refreshed on
        ' every change.
        txtCRC.Text = c_bio.CRC
    End Sub

    Private Sub txtInNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInNum.TextChanged
        If c_loading Then
            Exit Sub
        End If
        c_bio.InNumber = txtInNum.Text
    End Sub


    Private Sub calDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calDate.ValueChanged
        If c_loading Then
            Exit Sub
        End If
        c_bio.Date = calDate.Value
    End Sub

    Private Sub numSumm_ValueChanged(sender As Object, e As EventArgs) Handles numSumm.ValueChanged
        If c_loading Then
            Exit Sub
        End If

        c_bio.Summ = -numSumm.Value
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        If c_loading Then
            Exit Sub
        End If
        c_bio.Description = txtDescription.Text
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnAccept_Click(sender As Object, e As EventArgs) Handles btnAccept.Click
        If SetData() Then
            If c_bio.Save(Nothing) Then
                ' Accept runs only after validation and a successful save. Locking the controls
                ' happens through the Accepted event, not here, and the dialog stays open.
                Dim lres As FinanceDocumentType.BankIOCompleteResult = c_bio.Accept(False)

                If Not lres.IsOK Then
                    soldaro.pos.frmCompleteErrors.ShowErrors(lres.Exceptions)
                End If
            End If
        End If
    End Sub

    Private Sub btnUnAccept_Click(sender As Object, e As EventArgs) Handles btnUnAccept.Click
        ' Unaccepting skips validation and saving and acts on the payment as it is.
        Dim lres As FinanceDocumentType.BankIOCompleteResult = c_bio.UnAccept()

        If Not lres.IsOK Then
            soldaro.pos.frmCompleteErrors.ShowErrors(lres.Exceptions)
        End If
    End Sub


    Private Sub c_bio_UnAccepted(ByVal d As soldaro.shop.BankIO) Handles c_bio.UnAccepted
        RefresfLock()
    End Sub
End Class
