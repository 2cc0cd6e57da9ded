' Modal editor for one BankIO payment record: incoming number, document and bank dates, sum,
' description, settlement account and contract. Edit stores the record, LoadInfo fills the
' controls while c_loading blocks write-back, and ShowDialog then runs the form. After loading,
' each control change is written straight into c_bio, and its IsChanged event refreshes the
' displayed payment key. Saving and accepting both first pass SetData's required-field and
' duplicate-key checks; accepting and unaccepting then re-run RefresfLock through the record's
' events.
Imports lordetra.ui

Public Class frmBankIOVendorReturn
    ''' <summary>
    ''' Declared WithEvents so the Accepted, UnAccepted and IsChanged handlers below fire; Edit must
    ''' assign it before LoadInfo runs.
    ''' </summary>
    Private WithEvents c_bio As BankIO
    ''' <summary>
    ''' Stays True until the end of LoadInfo, so filling the controls does not trigger writes back
    ''' into c_bio.
    ''' </summary>
    Private c_loading As Boolean = True

    Public Function Edit(ByVal bio As BankIO) As Boolean
        c_bio = bio
        LoadInfo()

        ' Returns True only when btnSave_Click validated, saved and set DialogResult to OK;
        ' closing by other means gives False.
        Return Me.ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

#Region "Проведение"

    'Блокировки
    Private Sub RefresfLock()
        ' Exactly one of Accept and UnAccept is shown, and an accepted record locks every editable
        ' field; both links follow the date picker's state.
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

#End Region

    Private Sub RefreshContragent()
        ' An ID of zero or less means no contract; otherwise the contract is loaded first, then
        ' its client, to build the label.
        If c_bio.Contract > 0 Then
            Dim cont As New Contract(c_bio.Contract, Nothing)
            Dim clnt As New Client(cont.Client, Nothing)
            lnkClient.Text = clnt.Name & ", ИНН: " & clnt.INN & ", " &
                    "Договор: " & cont.ID & " от " & cont.Date.ToShortDateString & " (" & cont.GetDefinition.Name & ")"
        Else
            lnkClient.Text = "Не указан"
        End If
    End Sub

    Private Sub RefreshRS()
        ' Same pattern as the contract: an ID of zero or less shows the placeholder, otherwise the
        ' account and then its organisation are loaded.
        If c_bio.RS > 0 Then
            Dim rs As New OrganisationRS(c_bio.RS, Nothing)
            Dim org As New Organisation(rs.Firm, Nothing)
            lnkRS.Text = org.Name & ", " & rs.Name & ", " & rs.Number
        Else
            lnkRS.Text = "Не указан"
        End If
    End Sub

    Private Sub LoadInfo()
        RefreshContragent()
        RefreshRS()
        RefresfLock()

        With c_bio
            txtInNum.Text = .InNumber
            calDate.Value = .Date
            calBankDate.Value = .BankDate
            numSumm.Value = .Summ
            txtDescription.Text = .Description
            txtCRC.Text = .CRC
        End With

        ' Only the exact string "True" counts; any other value hides the extra panel and shrinks
        ' the form.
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


    Private Sub lnkRS_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkRS.LinkClicked
        Dim frmFrm As New frmFirms
        Dim rs As OrganisationRS = frmFrm.SelectRS()
        If rs Is Nothing Then Return

        ' Unlike the other fields, a new account is saved at once; if saving fails, c_bio still
        ' holds the new ID in memory.
        c_bio.RS = rs.ID
        If c_bio.Save(Nothing) Then
            RefreshRS()
        Else
            UI.Error("Изменения не сохранены:" & Program.Session.LastException.Message, Nothing)
        End If
    End Sub

    Private Sub lnkClient_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkClient.LinkClicked
        Dim cList As String = ""
        ' Builds a comma list of IDs of the realisation, manual realisation and works contract
        ' types, for example types 3 and 7 give "3, 7", which becomes the SQL filter for the
        ' picker.
        For Each [cType] As ContractType In Program.ContractTypes
            If [cType].ContractApplication = ContractType.ContractApplications.caRealisation Or
               [cType].ContractApplication = ContractType.ContractApplications.caRealisationManual Or
               [cType].ContractApplication = ContractType.ContractApplications.caWorks Then
                cList &= If(cList = "", "", ", ") & [cType].ID
            End If
        Next

        If cList <> "" Then
            Dim frmCont As New frmSelectContract
            frmCont.SetCondition("contType in (" & cList & ")")

            Dim cont As Contract = frmCont.SelectContract()
            If cont Is Nothing Then Exit Sub

            With c_bio
                ' The contract is only set in memory until Save; the account is taken from the
                ' contract only when none is chosen yet.
                .Contract = cont.ID
                If .RS = 0 Then
                    .RS = cont.RS
                    RefreshRS()
                End If
                RefreshContragent()
            End With
        Else
            UI.Warning("Нет доступных видов контрактов", Nothing)
        End If
    End Sub

    Private Function SetData() As Boolean
        Dim error_ As Boolean = False
        errProv.Clear()

        ' Moving focus and pumping messages lets pending change events of the control being edited
        ' run before values are read.
        txtInNum.Focus()
        Application.DoEvents()

        ' Both checks run before returning, so both error markers can show at once.
        If txtInNum.TextLength = 0 Then
            errProv.SetError(txtInNum, "Не указан входящий номер платежа")
            error_ = True
        End If

        If c_bio.RS = 0 Then
            errProv.SetError(lnkRS, "Не указан расчетный счет")
            error_ = True
        End If

        If error_ = True Then Return False

        ' Values are copied into the record only after the required fields pass.
        With c_bio
            .InNumber = txtInNum.Text
            .Date = calDate.Value
            .BankDate = calBankDate.Value
            .Summ = numSumm.Value
            .Description = txtDescription.Text
        End With

        ' Counts the other stored rows with this payment key; the document's own row is left out,
        ' so any match is a duplicate.
        Dim cnt As Integer = CInt(Program.Session.QueryValue("select count(*) from [dbo].[BankIO] where [bioCRC] = '" & Replace(c_bio.CRC, "'", "''") & "' and [bioID] <> @p0", c_bio.ID))
        ' A duplicate key marks the key box and blocks saving and accepting alike.
        If cnt > 0 Then
            errProv.SetError(txtCRC, "Обнаружен повторяющийся ключ платежа, проверьте дубликаты. Если все верно обратитесь к администратору")
            Return False
        End If

        Return True
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The form closes with OK only when validation and saving both succeed; otherwise it stays
        ' open.
        If SetData() Then
            If c_bio.Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Warning("Не удалось сохранить изменения", Nothing)
            End If
        End If
    End Sub

    Private Sub c_bio_Accepted(d As BankIO) Handles c_bio.Accepted
        RefresfLock()
    End Sub

    Private Sub c_bio_Created(sender As Object) Handles c_bio.Created

    End Sub

    Private Sub c_bio_IsChanged(sender As Object, prop As String) Handles c_bio.IsChanged
        ' Any property change refreshes the displayed key from the record.
        txtCRC.Text = c_bio.CRC
    End Sub

    Private Sub txtInNum_TextChanged(sender As Object, e As EventArgs) Handles txtInNum.TextChanged
        If c_loading Then Return
        ' Writes through to the record immediately once loading is done.
        c_bio.InNumber = txtInNum.Text
    End Sub

    Private Sub calDate_ValueChanged(sender As Object, e As EventArgs) Handles calDate.ValueChanged, calBankDate.ValueChanged
        ' Runs for both pickers and keeps the bank date from being earlier than the document date
        ' once either is edited. It sets no bound while loading, so a stored bank date before the
        ' document date still loads.
        If c_loading Then Return
        calBankDate.MinDate = calDate.Value
        c_bio.Date = calDate.Value
    End Sub

    Private Sub numSumm_ValueChanged(sender As Object, e As EventArgs) Handles numSumm.ValueChanged
        If c_loading Then Return
        c_bio.Summ = numSumm.Value
    End Sub

    Private Sub txtDescription_TextChanged(sender As Object, e As EventArgs) Handles txtDescription.TextChanged
        If c_loading Then Return
        c_bio.Description = txtDescription.Text
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnAccept_Click(sender As Object, e As EventArgs) Handles btnAccept.Click
        ' Accepting validates and saves first and leaves the form open; the Accepted event then
        ' re-locks the fields.
        If SetData() Then
            If c_bio.Save(Nothing) Then
                Dim cmpl As FinanceDocumentType.BankIOCompleteResult
                cmpl = c_bio.Accept(False)
                If Not cmpl.IsOK Then pos.frmCompleteErrors.ShowErrors(cmpl.Exceptions)
            End If
        End If
    End Sub

    Private Sub btnUnAccept_Click(sender As Object, e As EventArgs) Handles btnUnAccept.Click
        Dim cmpl As FinanceDocumentType.BankIOCompleteResult
        ' Unaccepting skips validation; failures are shown in the shared errors form.
        cmpl = c_bio.UnAccept()
        If Not cmpl.IsOK Then pos.frmCompleteErrors.ShowErrors(cmpl.Exceptions)
    End Sub

    Private Sub c_bio_UnAccepted(d As BankIO) Handles c_bio.UnAccepted
        RefresfLock()
    End Sub
End Class
