' Edits one bank payment record in a modal dialog. Edit stores the record, LoadInfo fills the
' controls, and the dialog's OK result becomes the return value. Until LoadInfo finishes, the
' c_loading flag keeps the change handlers from writing control values back into the record. After
' that, edits go straight into the record, and accepting saves it only once SetData finds no other
' payment with the same CRC key. The record's Accepted and UnAccepted events refresh the button
' pair, and its IsChanged event keeps the CRC box current.
Imports taa.ui

Public Class frmFinanceDocumentAliments
    Private WithEvents c_bio As shop.BankIO
    ''' <summary>
    ''' Stays True while LoadInfo fills the controls, so the change events those assignments raise
    ''' are ignored.
    ''' </summary>
    Private c_loading As Boolean = True

    ''' <summary>
    ''' Returns True only when something sets DialogResult to OK. Closing through btnClose returns
    ''' False.
    ''' </summary>
    Public Function Edit(ByVal bio As shop.BankIO) As Boolean
        c_bio = bio
        LoadInfo()
        Return (ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK)
    End Function


    ''' <summary>
    ''' Only one of the accept and un-accept buttons is visible at a time, chosen by the record's
    ''' accepted state.
    ''' </summary>
    Private Sub RefresfLock()
        Me.btnAccept.Visible = Not c_bio.IsAccepted
        Me.btnUnAccept.Visible = c_bio.IsAccepted
    End Sub

    Private Sub RefreshContragent()
    End Sub

    Private Sub RefreshRS()
        ' An RS of zero or less means no account is set. Otherwise the label shows the
        ' organisation name, the account name and the account number, loaded by ID.
        If c_bio.RS > 0 Then
            Dim rs As New shop.OrganisationRS(c_bio.RS, Nothing)
            Dim org As New shop.Organisation(rs.Firm, Nothing)
            Me.lnkRS.Text = org.Name & ", " & rs.Name & ", " & rs.Number
        Else
            Me.lnkRS.Text = "Не указан"
        End If

    End Sub
    Private Sub LoadInfo()
        Me.Text = c_bio.GetDefinition.Name
        RefreshContragent()
        RefreshRS()
        RefresfLock()

        With c_bio
            Me.txtInNum.Text = .InNumber
            calDate.Value = .Date
            calBankDate.Value = .BankDate
            ' The sign is flipped for display, so a Summ of -1500 shows as a positive 1500
            ' currency amount.
            Me.Label5.Text = FormatCurrency(-.Summ)
            Me.txtDescription.Text = .Description
            Me.txtCRC.Text = .CRC
        End With
        ' The extra payer fields are shown only when the stored flag is the exact text "True". A
        ' missing value defaults to "", which hides the panel and shrinks the form.
        If c_bio.GetEx("cb_iscb", "") <> "True" Then
            Panel1.Hide()
            Me.Height = 363
        Else
            txtPayer.Text = c_bio.GetEx("cb_src", "")
            txtINN.Text = c_bio.GetEx("cb_inn", "")
            txtKPP.Text = c_bio.GetEx("cb_kpp", "")
        End If

        ' The manager is looked up from the description text. When the lookup returns Nothing, the
        ' label shows the fallback text.
        Dim m As pos.Manager = FinanceDocumentAliments.GetManager(c_bio.Description)
        If m IsNot Nothing Then
            lnkManager.Text = String.Format("{0} (ИНН: {1}, {2})", m.Name, m.INN, m.ID)
        Else
            lnkManager.Text = "Не определен"
        End If

        ' This is cleared last so that none of the control assignments above are copied back into
        ' the record.
        c_loading = False
    End Sub

    Private Sub lnkRS_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRS.LinkClicked
        ' Nothing comes back when the selection is cancelled, and the record is left unchanged.
        Dim rs As shop.OrganisationRS = New shop.frmFirms().SelectRS
        If rs IsNot Nothing Then
            c_bio.RS = rs.ID
            ' The new account is saved at once, not when the dialog is accepted. If the save
            ' fails, the label is not refreshed and the session's last error is shown.
            If c_bio.Save(Nothing) Then
                RefreshRS()
            Else
                UI.Error("Изменения не сохранены:" & Database.Session.LastException.Message, Nothing)
            End If

        End If
    End Sub

    Private Sub lnkClient_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim types As String = ""
        For Each t As shop.ContractType In shop.Program.ContractTypes
            If (t.ContractApplication = shop.ContractType.ContractApplications.Other) Or _
                    (t.ContractApplication = shop.ContractType.ContractApplications.Revenue) Then
                ' Builds a comma-separated ID list for an SQL IN clause. For example, types 2 and
                ' 5 give "2, 5".
                types &= (If(types = "", "", ", ")) & t.ID
            End If
        Next
        If types <> "" Then
            Dim sel As New shop.frmSelectContract

            sel.SetCondition("contType in (" & types & ")")
            Dim cnt As shop.Contract = sel.SelectContract
            If cnt IsNot Nothing Then
                With c_bio
                    .Contract = cnt.ID
                    ' The contract's account is copied only when the payment has none yet, so an
                    ' account the user already chose is kept.
                    If .RS = 0 Then
                        .RS = cnt.RS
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
        errProv.Clear()

        Me.txtInNum.Focus()


        ' Single quotes in the CRC are doubled before it is placed in the SQL text. The record ID
        ' is passed as parameter @p0.
        Dim n As Integer = CInt(Database.Session.QueryValue("select count(*) from [dbo].[BankIO] where [bioCRC] = '" & Replace(c_bio.CRC, "'", "''") & "' and [bioID] <> @p0", c_bio.ID))
        ' The payment's own row is left out of the count, so any match is another document.
        If n > 0 Then
            ' The error marker is placed on the CRC box, and returning False stops the caller
            ' before any save.
            errProv.SetError(txtCRC, "Обнаружен повторяющийся ключ платежа, проверьте дубликаты. Если все верно обратитесь к администратору")
            Return False
        End If

        Return True
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If SetData() Then
            If c_bio.Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Warning("Не удалось сохранить изменения", Nothing)
            End If
        End If
    End Sub

    Private Sub c_bio_Accepted(ByVal d As shop.BankIO) Handles c_bio.Accepted
        RefresfLock()
    End Sub

    Private Sub c_bio_Created(ByVal sender As Object) Handles c_bio.Created

    End Sub

    Private Sub c_bio_IsChanged(ByVal sender As Object, ByVal prop As String) Handles c_bio.IsChanged
        ' Any property change can alter the CRC, so the box is reloaded on every change.
        txtCRC.Text = c_bio.CRC
    End Sub

    Private Sub txtInNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInNum.TextChanged
        If c_loading Then
            Exit Sub
        End If
        c_bio.InNumber = Me.txtInNum.Text
    End Sub

    Private Sub calDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calDate.ValueChanged
        If c_loading Then
            Exit Sub
        End If
        c_bio.Date = calDate.Value
    End Sub

    Private Sub numSumm_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If c_loading Then
            Exit Sub
        End If
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        If c_loading Then
            Exit Sub
        End If
        c_bio.Description = Me.txtDescription.Text
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        If SetData() Then
            If c_bio.Save(Nothing) Then
                ' Acceptance runs only after validation and a successful save. Failures from
                ' Accept are listed in a separate error window.
                Dim err As shop.FinanceDocumentType.BankIOCompleteResult = c_bio.Accept(False)
                If Not err.IsOK Then
                    pos.frmCompleteErrors.ShowErrors(err.Exceptions)
                End If
            End If
        End If
    End Sub

    Private Sub btnUnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnAccept.Click
        ' Un-accepting does not validate or save first.
        Dim err As shop.FinanceDocumentType.BankIOCompleteResult = c_bio.UnAccept()
        If Not err.IsOK Then
            pos.frmCompleteErrors.ShowErrors(err.Exceptions)
        End If
    End Sub

    Private Sub c_bio_UnAccepted(ByVal d As soldaro.shop.BankIO) Handles c_bio.UnAccepted
        RefresfLock()
    End Sub
End Class
