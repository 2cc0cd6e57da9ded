' Edits one BankIO payment record in a modal dialog. Edit stores the record and runs LoadInfo,
' which fills the controls while c_loading is True so the change handlers ignore those
' assignments, then clears the flag. After that, each edit to the number, date, sum or description
' is written straight into the record, and the record's IsChanged event refreshes the CRC box.
' Save and Accept both run SetData to validate and copy the fields before saving. The Accepted and
' UnAccepted events call RefresfLock to switch the controls between editable and read-only.
Imports lordetra.ui

Public Class frmBankIOPaymentFL
    WithEvents c_bio As BankIO
    Private c_loading As Boolean = True

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns True only when the dialog closes with OK, which only a successful save sets; closing
    ''' any other way returns False, even if a bank-account change was already saved through lnkRS.
    ''' </summary>
    Public Function Edit(ByVal bio As BankIO) As Boolean
        c_bio = bio
        LoadInfo()
        Return ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    ''' <summary>
    ''' Exactly one of the accept and unaccept buttons is visible. The two link labels copy
    ''' calDate.Enabled, so they lock and unlock together with the dates.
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

    Private Sub RefreshContragent()
        ' A contract ID of zero or less counts as not set. Otherwise the contract and its client
        ' are loaded by ID to build the label text from the client name, INN, contract ID,
        ' contract date and definition name.
        If c_bio.Contract > 0 Then
            Dim cntr As New Contract(c_bio.Contract, Nothing)
            Dim clnt As New Client(cntr.Client, Nothing)
            lnkClient.Text = clnt.Name & ", ИНН: " & clnt.INN & ", Договор: " & cntr.ID & " от " & cntr.Date.ToShortDateString & " (" & cntr.GetDefinition.Name & ")"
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
    ''' The links and lock state are set first and the field values after, all while c_loading is
    ''' still True.
    ''' </summary>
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
        ' The payer panel is shown only when the "cb_iscb" extended value is exactly the string
        ' "True". In every other case the panel is hidden and the form shrinks to a fixed height
        ' of 363.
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

    Private Sub lnkRS_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRS.LinkClicked
        Dim frm As New frmFirms
        ' If no account is picked, nothing changes. Unlike the other fields, a chosen account is
        ' saved at once; if the save fails, the session's last exception message is shown.
        Dim rs As OrganisationRS = frm.SelectRS
        If Not rs Is Nothing Then
            c_bio.RS = rs.ID
            If c_bio.Save(Nothing) Then
                RefreshRS()
            Else
                UI.Error("Изменения не сохранены:" & Program.Session.LastException.Message, Nothing)
            End If
        End If
    End Sub

    Private Sub lnkClient_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClient.LinkClicked
        Dim s As String = ""
        ' Collects the IDs of contract types whose application is realisation, manual realisation
        ' or works. For example, IDs 3 and 7 give "3, 7", which becomes an IN condition for the
        ' selection form.
        For Each ct As ContractType In Program.ContractTypes
            If ct.ContractApplication = ContractType.ContractApplications.caRealisation Or ct.ContractApplication = ContractType.ContractApplications.caRealisationManual Or ct.ContractApplication = ContractType.ContractApplications.caWorks Then
                s &= If(s = "", "", ", ") & ct.ID
            End If
        Next
        If s <> "" Then
            Dim frm As New frmSelectContract
            frm.SetCondition("contType in (" & s & ")")
            Dim ctr As Contract = frm.SelectContract
            If Not ctr Is Nothing Then
                With c_bio
                    .Contract = ctr.ID
                    ' The contract's bank account is copied only when none has been chosen yet, so
                    ' an explicit choice is kept. The contract itself is not saved here; it is
                    ' stored on the next Save or Accept.
                    If .RS = 0 Then
                        .RS = ctr.RS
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
        Dim isError As Boolean = False
        ' Focus moves and pending messages are processed before any value is read, so an edit
        ' still in progress in another control is finished first.
        errProv.Clear()
        txtInNum.Focus()
        Application.DoEvents()
        If txtInNum.TextLength = 0 Then
            errProv.SetError(txtInNum, "Не указан входящий номер платежа")
            isError = True
        End If
        ' Both checks run before returning, so a missing number and a missing account are flagged
        ' together.
        If c_bio.RS = 0 Then
            errProv.SetError(lnkRS, "Не указан расчетный счет")
            isError = True
        End If
        If isError Then Return False
        With c_bio
            .InNumber = txtInNum.Text
            .Date = calDate.Value
            .BankDate = calBankDate.Value
            .Summ = numSumm.Value
            .Description = txtDescription.Text
        End With
        ' The fields are copied into the record before this query, so the CRC checked is the
        ' record's current one.
        Dim cnt As Integer = Program.Session.QueryValue("select count(*) from [dbo].[BankIO] where [bioCRC] = '" & Replace(c_bio.CRC, "'", "''") & "' and [bioID] <> @p0", c_bio.ID)
        ' The record's own row is left out, so any match is another row with its key.
        If cnt > 0 Then
            errProv.SetError(txtCRC, "Обнаружен повторяющийся ключ платежа, проверьте дубликаты. Если все верно обратитесь к администратору")
            Return False
        End If
        Return True
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The dialog closes with OK only when both validation and the save succeed. A validation
        ' failure keeps the form open with its error marks.
        If SetData() Then
            If c_bio.Save(Nothing) Then
                Me.DialogResult = DialogResult.OK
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
        txtCRC.Text = c_bio.CRC
    End Sub

    Private Sub txtInNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInNum.TextChanged
        If c_loading Then Return
        c_bio.InNumber = txtInNum.Text
    End Sub

    Private Sub calDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calDate.ValueChanged, calBankDate.ValueChanged
        ' The minimum is set after the loading check, so a stored bank date before the payment date
        ' still loads; once either date is edited the bank date cannot precede the payment date.
        ' This handler serves both pickers but writes only Date.
        If c_loading Then Return
        calBankDate.MinDate = calDate.Value
        c_bio.Date = calDate.Value
    End Sub

    Private Sub numSumm_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSumm.ValueChanged
        If c_loading Then Return
        c_bio.Summ = numSumm.Value
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        If c_loading Then Return
        c_bio.Description = txtDescription.Text
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        ' The record is saved before it is accepted, so acceptance works on stored data. The lock
        ' state is refreshed through the Accepted event rather than here, and the dialog stays
        ' open either way.
        If SetData() Then
            If c_bio.Save(Nothing) Then
                Dim res As FinanceDocumentType.BankIOCompleteResult = c_bio.Accept(False)
                If Not res.IsOK Then
                    pos.frmCompleteErrors.ShowErrors(res.Exceptions)
                End If
            End If
        End If
    End Sub

    Private Sub btnUnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnAccept.Click
        ' Unaccepting skips validation and saving, and the controls unlock through the UnAccepted
        ' event.
        Dim res As FinanceDocumentType.BankIOCompleteResult = c_bio.UnAccept
        If Not res.IsOK Then
            pos.frmCompleteErrors.ShowErrors(res.Exceptions)
        End If
    End Sub

    Private Sub c_bio_UnAccepted(ByVal d As BankIO) Handles c_bio.UnAccepted
        RefresfLock()
    End Sub
End Class
