' Edits one bank payment record in a modal dialog and shows the amount as the opposite of its
' stored sign. Edit binds the record and fills the controls through LoadInfo. After loading,
' change handlers write edits straight back into the record. The record's own events refresh the
' key box and the lock state. Save and Accept both go through SetData, which validates the input,
' copies it into the record and rejects a duplicate key before anything is stored.
Imports lordetra.ui

Public Class frmBankIOVendorPayment

    ''' <summary>
    ''' c_bio must be set before LoadInfo, because every refresh routine reads it. The result is
    ''' True only if the dialog ends with OK, which btnSave_Click sets after a successful save.
    ''' </summary>
    Public Function Edit(ByVal bio As BankIO) As Boolean
        c_bio = bio
        LoadInfo()
        Return (Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK)
    End Function

    Private WithEvents c_bio As BankIO
    ''' <summary>
    ''' Stays True until LoadInfo finishes, so that filling the controls does not make the change
    ''' handlers write the same values back into the record.
    ''' </summary>
    Private c_loading As Boolean = True

    ''' <summary>
    ''' Shows either the accept or the unaccept button and locks the editable fields once the record
    ''' is accepted. Both links follow calDate.Enabled, so they lock together with the date.
    ''' </summary>
    Private Sub RefresfLock()
        btnAccept.Visible = Not c_bio.IsAccepted
        btnUnAccept.Visible = c_bio.IsAccepted

        txtInNum.ReadOnly = c_bio.IsAccepted
        calDate.Enabled = Not c_bio.IsAccepted
        calBankDate.Enabled = Not c_bio.IsAccepted
        lnkRS.Enabled = calDate.Enabled
        lnkClient.Enabled = calDate.Enabled
        numSumm.Enabled = Not c_bio.IsAccepted
        txtDescription.ReadOnly = c_bio.IsAccepted

    End Sub

    ''' <summary>
    ''' A Contract value of zero or less shows the "not set" text. Otherwise the label combines the
    ''' contract's client name and INN with the contract number, date and definition name.
    ''' </summary>
    Private Sub RefreshContragent()
        If c_bio.Contract > 0 Then
            Dim contract As New Contract(c_bio.Contract, Nothing)
            Dim client As New Client(contract.Client, Nothing)

            lnkClient.Text = client.Name & ", ИНН: " & client.INN & ", Договор: " & contract.ID & " от " & contract.Date.ToShortDateString & " (" & contract.GetDefinition.Name & ")"
        Else
            lnkClient.Text = "Не указан"
        End If
    End Sub

    Private Sub RefreshRS()
        If c_bio.RS > 0 Then
            Dim rs As New OrganisationRS(c_bio.RS, Nothing)
            Dim firm As New Organisation(rs.Firm, Nothing)

            lnkRS.Text = firm.Name & ", " & rs.Name & ", " & rs.Number
        Else
            lnkRS.Text = "Не указан"
        End If
    End Sub


    ''' <summary>
    ''' If the extra value "cb_iscb" is not exactly the text "True", the payer panel is hidden and
    ''' the form shrinks to height 363. Otherwise the panel is filled with payer, INN and KPP.
    ''' </summary>
    Private Sub LoadInfo()
        RefreshContragent()
        RefreshRS()
        RefresfLock()
        With c_bio
            txtInNum.Text = .InNumber
            calDate.Value = .Date
            calBankDate.Value = .BankDate
            ' The stored sum has the opposite sign: Summ -1500 shows as 1500. SetData and
            ' numSumm_ValueChanged negate it back.
            numSumm.Value = -.Summ
            txtDescription.Text = .Description
            txtCRC.Text = .CRC
        End With

        If c_bio.GetEx("cb_iscb", "") <> "True" Then
            Panel1.Hide()
            Me.Height = 363
        Else
            txtPayer.Text = c_bio.GetEx("cb_src", "")
            txtINN.Text = c_bio.GetEx("cb_inn", "")
            txtKPP.Text = c_bio.GetEx("cb_kpp", "")
        End If

        c_loading = False
    End Sub

    ''' <summary>
    ''' The chosen account is saved at once. A contract chosen through lnkClient only changes the
    ''' record in memory until Save.
    ''' </summary>
    Private Sub lnkRS_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRS.LinkClicked
        Dim frm As New soldaro.shop.frmFirms
        Dim rs As OrganisationRS = frm.SelectRS

        If Not (rs Is Nothing) Then
            c_bio.RS = rs.ID

            If c_bio.Save(Nothing) Then
                RefreshRS()
            Else
                UI.Error("Изменения не сохранены:" & Program.Session.LastException.Message, Nothing)
            End If


        End If
    End Sub

    Private Sub lnkClient_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClient.LinkClicked
        Dim frm As New soldaro.shop.frmSelectContract

        Dim contract As Contract = frm.SelectContract

        If Not (contract Is Nothing) Then

            With c_bio
                .Contract = contract.ID
                ' The contract's account is taken only when none is set yet, so an account the
                ' user already picked is kept.
                If .RS = 0 Then
                    .RS = contract.RS

                    RefreshRS()
                End If
                RefreshContragent()
            End With

        End If


    End Sub

    ''' <summary>
    ''' Both required-field errors are shown together before returning False. The record is changed
    ''' only after they pass, and it is never saved here.
    ''' </summary>
    Private Function SetData() As Boolean
        Dim hasErrors As Boolean = False
        errProv.Clear()

        If txtInNum.TextLength = 0 Then
            errProv.SetError(txtInNum, "Не указан входящий номер платежа")
            hasErrors = True
        End If

        If c_bio.RS = 0 Then
            errProv.SetError(lnkRS, "Не указан расчетный счет")
            hasErrors = True
        End If

        If hasErrors Then Return False

        ' Moving focus and pumping messages lets any pending control events run before the values
        ' are read.
        txtInNum.Focus()
        Application.DoEvents()

        With c_bio

            .BankDate = calBankDate.Value
            .InNumber = txtInNum.Text
            .Date = calDate.Value
            .Summ = -numSumm.Value
            .Description = txtDescription.Text
        End With

        ' The key is put into the SQL text with its single quotes doubled, and the record ID goes
        ' in as @p0.
        Dim cnt As Integer = Program.Session.QueryValue("select count(*) from [dbo].[BankIO] where [bioCRC] = '" & Replace(c_bio.CRC, "'", "''") & "' and [bioID] <> @p0", c_bio.ID)
        ' The payment's own row is left out, so any row with the same key is a duplicate.
        If cnt > 0 Then
            errProv.SetError(txtCRC, "Обнаружен повторяющийся ключ платежа, проверьте дубликаты. Если все верно обратитесь к администратору")
            Return False
        End If

        Return True
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If SetData() Then
            If c_bio.Save(Nothing) Then
                DialogResult = Windows.Forms.DialogResult.OK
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

    ''' <summary>
    ''' Fires on any property change, so the key box follows every edit.
    ''' </summary>
    Private Sub c_bio_IsChanged(ByVal sender As Object, ByVal prop As String) Handles c_bio.IsChanged
        txtCRC.Text = c_bio.CRC
    End Sub

    ''' <summary>
    ''' The in-number, date, sum and description handlers write live into the record. The bank date
    ''' has none and is copied only in SetData.
    ''' </summary>
    Private Sub txtInNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInNum.TextChanged
        If c_loading Then Exit Sub
        c_bio.InNumber = txtInNum.Text

    End Sub
    Private Sub calDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calDate.ValueChanged
        If c_loading Then Exit Sub
        c_bio.Date = calDate.Value
    End Sub
    Private Sub numSumm_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSumm.ValueChanged
        If c_loading Then Exit Sub
        c_bio.Summ = -numSumm.Value
    End Sub


    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        If c_loading Then Exit Sub
        c_bio.Description = txtDescription.Text
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Validates and saves, then accepts. The dialog stays open, and the Accepted event relocks the
    ''' fields.
    ''' </summary>
    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click

        If SetData() Then
            If c_bio.Save(Nothing) Then
                Dim res As FinanceDocumentType.BankIOCompleteResult = c_bio.Accept(False)
                If Not res.IsOK Then
                    soldaro.pos.frmCompleteErrors.ShowErrors(res.Exceptions)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Unaccepts without validating or saving the current edits.
    ''' </summary>
    Private Sub btnUnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnAccept.Click

        Dim res As FinanceDocumentType.BankIOCompleteResult = c_bio.UnAccept

        If Not res.IsOK Then
            soldaro.pos.frmCompleteErrors.ShowErrors(res.Exceptions)
        End If

    End Sub

    Private Sub c_bio_UnAccepted(ByVal d As BankIO) Handles c_bio.UnAccepted
        RefresfLock()
    End Sub

    Private Sub lnkBuilder_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBuilder.LinkClicked
        Using frm As New frmPaymentBaseBuilder
            frm.ShowDialog(UI.PrimaryWindow)
        End Using
    End Sub

End Class
