' A modal editor for one BankIO payment record. Edit stores the record, fills the controls through
' LoadInfo and returns whether the dialog closed with OK. While c_loading is False, the change
' handlers copy edits straight into the record. SetData validates the form and copies it into the
' record again before Save, Accept or the duplicate-key query. The record's Accepted, UnAccepted
' and IsChanged events keep the locking and the key box in step with the record.
Imports System.Data.SqlClient
Imports lordetra.ui

Public Class frmBankIOPayment

    Private WithEvents c_bio As BankIO
    ''' <summary>
    ''' Stays True until LoadInfo finishes, so filling the controls does not echo their values back
    ''' into c_bio.
    ''' </summary>
    Private c_loading As Boolean = True

    ''' <summary>
    ''' Returns True only when btnSave closed the form. btnClose, Accept and UnAccept leave the
    ''' result other than OK.
    ''' </summary>
    Public Function Edit(ByVal bio As BankIO) As Boolean
        c_bio = bio
        LoadInfo()

        Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    ''' <summary>
    ''' Once the record is accepted, the field edits and both link pickers are locked, and only the
    ''' un-accept button is shown. The links follow calDate.Enabled rather than reading IsAccepted
    ''' again.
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
        ' A contract ID of zero or less means none is set. Otherwise the label reads as client
        ' name, INN, contract number, date and type name.
        If c_bio.Contract > 0 Then
            Dim contr As New Contract(c_bio.Contract, Nothing)
            With New Client(contr.Client, Nothing)
                lnkClient.Text = .Name + ", ИНН: " + .INN + ", Договор: " + CStr(contr.ID) + " от " + contr.Date.ToShortDateString + " (" + contr.GetDefinition.Name + ")"
            End With
        Else
            lnkClient.Text = "Не указан"
        End If
    End Sub

    Private Sub RefreshRS()

        ' An RS of zero or less shows the "not specified" text. Otherwise the label shows the
        ' firm, the account name and the account number.
        If c_bio.RS > 0 Then
            Dim ors As New OrganisationRS(c_bio.RS, Nothing)
            With New Organisation(ors.Firm, Nothing)
                lnkRS.Text = .Name + ", " + ors.Name + ", " + ors.Number
            End With
        Else
            lnkRS.Text = "Не указан"
        End If

    End Sub

    Private Sub LoadInfo()

        RefreshContragent()
        RefreshRS()
        ' The labels and locks are set before the fields are filled, while c_loading is still
        ' True.
        RefresfLock()

        With c_bio
            txtInNum.Text = .InNumber
            calDate.Value = .Date
            ' calBankDate.MinDate is raised to the document date only after loading, so a stored
            ' BankDate before Date still loads.
            calBankDate.Value = .BankDate

            numSumm.Value = CDec(.Summ)
            txtDescription.Text = .Description
            txtCRC.Text = .CRC
        End With

        ' The payer panel is shown only when the extra value is exactly the string "True". Any
        ' other value, including the empty default, hides the panel and shortens the form.
        If c_bio.GetEx("cb_iscb", "") <> "True" Then
            Panel1.Hide()
            Me.Height = 363
        Else
            txtPayer.Text = c_bio.GetEx("cb_src", "")
            txtINN.Text = c_bio.GetEx("cb_inn", "")
            txtKPP.Text = c_bio.GetEx("cb_kpp", "")
        End If

        ' From here on, control changes write through to c_bio.
        c_loading = False
    End Sub

    Private Sub lnkRS_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRS.LinkClicked
        With New frmFirms
            Dim rs As OrganisationRS = .SelectRS
            If Not rs Is Nothing Then
                ' Unlike the client link, choosing an account saves the record at once. If the
                ' save fails, the reported error is the session's last exception.
                c_bio.RS = rs.ID
                If c_bio.Save(Nothing) Then
                    RefreshRS()
                Else
                    UI.Error("Изменения не сохранены:" + Program.Session.LastException.Message, Nothing)
                End If
            End If
        End With
    End Sub

    Private Sub lnkClient_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClient.LinkClicked
        Dim str As String = ""
        ' Builds a comma list of the IDs of realisation, manual realisation and works contract
        ' types. For example, types 3 and 7 give the filter "contType in (3, 7)".
        For Each ct As ContractType In Program.ContractTypes
            If ct.ContractApplication = ContractType.ContractApplications.caRealisation Or
                ct.ContractApplication = ContractType.ContractApplications.caRealisationManual Or
                ct.ContractApplication = ContractType.ContractApplications.caWorks Then
                str += (If(str = "", "", ", ")) + CStr(ct.ID)
            End If
        Next
        If str = "" Then
            UI.Warning("Нет доступных видов контрактов", Nothing)
        Else
            With New frmSelectContract
                .SetCondition("contType in (" + str + ")")
                Dim ct As Contract = .SelectContract
                If Not ct Is Nothing Then
                    With c_bio
                        .Contract = ct.ID
                        ' A contract fills in the account only when none is chosen yet, so an
                        ' account the user picked stays as it is.
                        If .RS = 0 Then
                            .RS = ct.RS
                            RefreshRS()
                        End If
                        RefreshContragent()
                    End With
                End If
            End With
        End If
    End Sub

    Private Function SetData() As Boolean

        Dim isError As Boolean = False

        errProv.Clear()
        ' Focus leaves the control being edited and queued messages are processed, so pending
        ' edits reach their controls before they are read.
        txtInNum.Focus()

        Application.DoEvents()

        ' Both required checks run before returning, so every missing field is flagged together.
        If txtInNum.TextLength = 0 Then
            errProv.SetError(txtInNum, "Не указан входящий номер платежа")
            isError = True
        End If

        If c_bio.RS = 0 Then
            errProv.SetError(lnkRS, "Не указан расчетный счет")
            isError = True
        End If

        If isError Then
            Return False

        Else

            Dim cnt As Integer

            ' The values are copied into c_bio before the key check, so the query uses the CRC of
            ' the edited record. BankDate reaches the record only here.
            With c_bio
                .InNumber = txtInNum.Text
                .Date = calDate.Value
                .BankDate = calBankDate.Value

                .Summ = CDbl(numSumm.Value)
                .Description = txtDescription.Text

            End With

            ' Duplicate check on the payment key. The document's own saved row is left out, so any
            ' match is another document.
            cnt = CInt(Program.Session.QueryValue("select count(*) from [dbo].[BankIO] where [bioCRC] = '" + Replace(c_bio.CRC, "'", "''") + "' and [bioID] <> @p0", c_bio.ID))
            If cnt > 0 Then
                errProv.SetError(txtCRC, "Обнаружен повторяющийся ключ платежа, проверьте дубликаты. Если все верно обратитесь к администратору")
                Return False
            End If

            Return True

        End If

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

    ''' <summary>
    ''' Accepting and un-accepting refresh the locks through these events rather than in the button
    ''' handlers.
    ''' </summary>
    Private Sub c_bio_Accepted(ByVal d As BankIO) Handles c_bio.Accepted
        RefresfLock()
    End Sub

    Private Sub c_bio_Created(ByVal sender As Object) Handles c_bio.Created
    End Sub

    Private Sub c_bio_IsChanged(ByVal sender As Object, ByVal prop As String) Handles c_bio.IsChanged
        ' The key box is reread after every property change reported by the record, so it follows
        ' edits made by the write-through handlers.
        txtCRC.Text = c_bio.CRC
    End Sub

    Private Sub txtInNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInNum.TextChanged
        If Not c_loading Then
            c_bio.InNumber = txtInNum.Text
        End If
    End Sub

    ''' <summary>
    ''' Handles both date pickers. Either change raises the bank date's minimum to the document date
    ''' and writes only Date into the record.
    ''' </summary>
    Private Sub calDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calDate.ValueChanged, calBankDate.ValueChanged
        If Not c_loading Then
            calBankDate.MinDate = calDate.Value
            c_bio.Date = calDate.Value
        End If

    End Sub

    Private Sub numSumm_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSumm.ValueChanged
        If Not c_loading Then
            c_bio.Summ = CDbl(numSumm.Value)
        End If
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        If Not c_loading Then
            c_bio.Description = txtDescription.Text
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        ' The record is validated and saved before Accept, so acceptance works on the stored
        ' values. The dialog stays open, and its result stays other than OK.
        If SetData() Then
            If c_bio.Save(Nothing) Then
                Dim r As FinanceDocumentType.BankIOCompleteResult = c_bio.Accept(False)
                If Not r.IsOK Then
                    soldaro.pos.frmCompleteErrors.ShowErrors(r.Exceptions)
                End If
            End If
        End If
    End Sub

    Private Sub btnUnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnAccept.Click
        ' Un-accepting skips validation and saving. On failure, the collected exceptions are shown
        ' in the shared error form.
        Dim r As FinanceDocumentType.BankIOCompleteResult = c_bio.UnAccept()
        If Not r.IsOK Then
            soldaro.pos.frmCompleteErrors.ShowErrors(r.Exceptions)
        End If
    End Sub

    Private Sub c_bio_UnAccepted(ByVal d As BankIO) Handles c_bio.UnAccepted
        RefresfLock()
    End Sub

End Class
