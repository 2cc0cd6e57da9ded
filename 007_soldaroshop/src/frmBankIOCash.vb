' Edits one bank payment document (BankIO) in a modal dialog. Edit stores the document, LoadInfo
' copies its fields into the controls, and the change handlers write edits back to the document
' once loading is over. SetData checks the input and copies it into the document before every
' save. Accept and UnAccept events from the document re-run RefresfLock, which locks or unlocks
' the editing controls. The document's CRC is shown in txtCRC and refreshed whenever the document
' reports a change.
Imports lordetra.ui

Public Class frmBankIOCash
    Private WithEvents c_bio As BankIO
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Returns True only when the dialog ends with OK, which only a successful save sets; closing
    ''' after Accept or UnAccept returns False.
    ''' </summary>
    Public Function Edit(ByVal bio As BankIO) As Boolean
        c_bio = bio
        LoadInfo()
        Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function
    ''' <summary>
    ''' Once the document is accepted, the fields go read-only and only the un-accept button is
    ''' shown. The account link follows calDate's state. Runs on load and after each Accepted or
    ''' UnAccepted event.
    ''' </summary>
    Private Sub RefresfLock()
        btnAccept.Visible = Not c_bio.IsAccepted
        btnUnAccept.Visible = c_bio.IsAccepted
        txtInNum.ReadOnly = c_bio.IsAccepted
        calDate.Enabled = Not c_bio.IsAccepted
        calBankDate.Enabled = Not c_bio.IsAccepted
        lnkRS.Enabled = calDate.Enabled
        numSumm.Enabled = Not c_bio.IsAccepted
        txtDescription.ReadOnly = c_bio.IsAccepted
    End Sub
    ''' <summary>
    ''' Loads the account and its firm by ID on every call and shows them as "firm, account name,
    ''' number"; an RS of zero or less shows the placeholder text.
    ''' </summary>
    Private Sub RefreshRS()
        If c_bio.RS > 0 Then
            Dim c_rs As New OrganisationRS(c_bio.RS, Nothing)
            Dim c_firm As New Organisation(c_rs.Firm, Nothing)
            lnkRS.Text = c_firm.Name & ", " & c_rs.Name & ", " & c_rs.Number
        Else
            lnkRS.Text = "Не указан"
        End If
    End Sub
    Private Sub LoadInfo()
        RefreshRS()
        RefresfLock()
        With c_bio
            txtInNum.Text = .InNumber
            calDate.Value = .Date
            calBankDate.Value = .BankDate
            numSumm.Value = CDec(.Summ)
            txtDescription.Text = .Description
            txtCRC.Text = .CRC
        End With
        ' The extra value is compared as the text "True". When it is absent, the payer, INN and
        ' KPP panel is hidden and the form is shrunk to fit.
        If c_bio.GetEx("cb_iscb", "") <> "True" Then
            Panel1.Hide()
            Me.Height = 230
        Else
            txtPayer.Text = c_bio.GetEx("cb_src", "")
            txtINN.Text = c_bio.GetEx("cb_inn", "")
            txtKPP.Text = c_bio.GetEx("cb_kpp", "")
        End If
        ' Cleared last, so the change handlers ignore the events raised while the controls above
        ' are filled.
        c_loading = False
    End Sub
    Private Sub lnkRS_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRS.LinkClicked
        Dim frmF As New frmFirms
        Dim c_rs As OrganisationRS = frmF.SelectRS
        If Not c_rs Is Nothing Then
            c_bio.RS = c_rs.ID
            ' Choosing an account saves the document at once, without waiting for the Save button,
            ' once it passes the same checks; otherwise only the account is shown.
            If Not SetData() OrElse c_bio.Save(Nothing) Then
                RefreshRS()
            Else
                ' The error text is taken from the session's last exception.
                UI.Error("Изменения не сохранены:" & Program.Session.LastException.Message, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a comma list of the IDs of contract types used for realisation, either kind. For
    ''' example, IDs 3 and 7 give "contType in (3, 7)". The chosen contract's account is copied only
    ''' when the document has none yet.
    ''' </summary>
    Private Sub lnkClient_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim types As String = ""
        For Each ct As ContractType In Program.ContractTypes
            If ct.ContractApplication = ContractType.ContractApplications.caRealisation Or ct.ContractApplication = ContractType.ContractApplications.caRealisationManual Then
                types &= If(types = "", "", ", ") & CStr(ct.ID)
            End If
        Next
        If types <> "" Then
            Dim frm As New frmSelectContract
            frm.SetCondition("contType in (" & types & ")")
            Dim c_contract As Contract = frm.SelectContract()
            If Not c_contract Is Nothing Then
                With c_bio
                    .Contract = c_contract.ID
                    If .RS = 0 Then
                        .RS = c_contract.RS
                        RefreshRS()
                    End If
                End With
            End If
        Else
            UI.Warning("Нет доступных видов контрактов", Nothing)
        End If

    End Sub
    Private Function SetData() As Boolean
        Dim isError As Boolean = False
        errProv.Clear()
        If txtInNum.TextLength = 0 Then
            errProv.SetError(txtInNum, "Не указан входящий номер платежа")
            isError = True
        End If
        If c_bio.RS = 0 Then
            errProv.SetError(lnkRS, "Не указан расчетный счет")
            isError = True
        End If
        ' Both checks run before returning, so every missing field is flagged at once.
        If isError Then Return False
        ' Moving focus and pumping messages lets a value still being typed in another control,
        ' such as numSumm, be committed before it is read below.
        txtInNum.Focus()
        Application.DoEvents()
        Dim cnt As Integer
        With c_bio
            .InNumber = txtInNum.Text
            .Date = calDate.Value
            .BankDate = calBankDate.Value
            .Summ = Convert.ToDouble(numSumm.Value)
            .Description = txtDescription.Text
        End With
        ' @p0 is bound to the document's ID. The CRC is read after the assignments above, which
        ' raise IsChanged and so also refresh txtCRC.
        cnt = CInt(Program.Session.QueryValue("select count(*) from [dbo].[BankIO] where [bioCRC] = '" & Replace(c_bio.CRC, "'", "''") & "' and [bioID] <> @p0", c_bio.ID))
        ' The document's own row is left out of the count, so any match is another document.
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
    Private Sub c_bio_Accepted(ByVal d As soldaro.shop.BankIO) Handles c_bio.Accepted
        RefresfLock()
    End Sub
    Private Sub c_bio_Created(ByVal sender As Object) Handles c_bio.Created

    End Sub

    ''' <summary>
    ''' Any property change updates the displayed CRC, since it depends on the document's fields.
    ''' </summary>
    Private Sub c_bio_IsChanged(ByVal sender As Object, ByVal prop As String) Handles c_bio.IsChanged
        txtCRC.Text = c_bio.CRC
    End Sub

    Private Sub txtInNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInNum.TextChanged
        ' Skips events raised while LoadInfo fills the controls.
        If c_loading Then Return
        c_bio.InNumber = txtInNum.Text
    End Sub

    Private Sub calDate_ValueChanged(sender As Object, e As EventArgs) Handles calDate.ValueChanged
        If c_loading Then Return
        c_bio.Date = calDate.Value
    End Sub

    Private Sub numSumm_ValueChanged(sender As Object, e As EventArgs) Handles numSumm.ValueChanged
        If c_loading Then Return
        c_bio.Summ = Convert.ToDouble(numSumm.Value)
    End Sub

    Private Sub txtDescription_TextChanged(sender As Object, e As EventArgs) Handles txtDescription.TextChanged
        If c_loading Then Return
        c_bio.Description = txtDescription.Text
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        ' Accepting first validates and saves, then calls Accept(False). The controls are relocked
        ' by the Accepted event, not here, and any failures are listed in the errors window.
        If SetData() Then
            If c_bio.Save(Nothing) Then
                Dim res As FinanceDocumentType.BankIOCompleteResult = c_bio.Accept(False)
                If Not res.IsOK Then
                    soldaro.pos.frmCompleteErrors.ShowErrors(res.Exceptions)
                End If
            End If
        End If
    End Sub
    Private Sub btnUnAccept_Click(sender As Object, e As EventArgs) Handles btnUnAccept.Click
        ' Un-accepting skips validation and saving; the controls unlock through the UnAccepted
        ' event.
        Dim res As FinanceDocumentType.BankIOCompleteResult = c_bio.UnAccept()
        If Not res.IsOK Then
            soldaro.pos.frmCompleteErrors.ShowErrors(res.Exceptions)
        End If
    End Sub
    Private Sub c_bio_UnAccepted(ByVal d As soldaro.shop.BankIO) Handles c_bio.UnAccepted
        RefresfLock()
    End Sub
End Class
