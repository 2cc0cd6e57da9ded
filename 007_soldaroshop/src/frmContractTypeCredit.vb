' Edits a credit contract in a modal dialog. EditContract binds the contract to the child
' controls, fills the form through LoadInfo, and only then clears the loading flag. Picker forms
' launched from link labels write the account and client IDs straight into the contract. OK
' validates those IDs, copies the fields across, saves, and then marks the contract signed. A grid
' of credit programs is reloaded from the database after each add, edit or delete.
Imports soldaro.services
Imports lordetra.ui

Public Class frmContractTypeCredit
    ''' <summary>
    ''' WithEvents lets the Created event refresh the number label once the contract receives an ID.
    ''' </summary>
    Private WithEvents c_contract As Contract
    ''' <summary>
    ''' Stays True until LoadInfo finishes, so the index that LoadInfo sets on cmbDocsMode does not
    ''' go through its change handler.
    ''' </summary>
    Private c_loading As Boolean = True


    ''' <summary>
    ''' Returns True only when btnOK_Click has set DialogResult to OK, which requires both Save and
    ''' SetSigned to succeed.
    ''' </summary>
    Public Function EditContract(ByVal cont As Contract) As Boolean
        c_contract = cont
        CtrlContractAttachments1.SetContract(c_contract)
        CtrlDocumentsMode1.SetContract(c_contract)
        LoadInfo()
        c_loading = False
        Return ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub RefreshRS()
        ' An ID of 0 means no account is chosen, and CheckData rejects the same value.
        If c_contract.RS = 0 Then
            lnkRS.Text = "не указан"
        Else
            Dim r As New OrganisationRS(c_contract.RS, Nothing)
            Dim f As New Organisation(r.Firm, Nothing)
            lnkRS.Text = f.Name & " / " & r.Name
        End If
    End Sub

    Private Sub RefreshBank()
        If c_contract.Client = 0 Then
            lnkBank.Text = "Не указан"
        Else
            Dim c As New Client(c_contract.Client, Nothing)
            lnkBank.Text = c.Name
        End If
    End Sub

    Private Sub lnkRS_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRS.LinkClicked
        Dim f As New frmFirms
        Dim r As OrganisationRS = f.SelectRS
        If r IsNot Nothing Then
            ' Only the ID is stored in memory here; nothing is persisted until OK is pressed.
            c_contract.RS = r.ID
            RefreshRS()
        End If
    End Sub

    Private Sub lnkBank_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBank.LinkClicked
        Dim f As New frmClientList
        Dim c As Client = f.SelectClient
        If c IsNot Nothing Then
            c_contract.Client = c.ID
            RefreshBank()
        End If
    End Sub

    ''' <summary>
    ''' Fires, for example, when btnAdd saves a new contract before adding a program, so the new ID
    ''' appears on the form.
    ''' </summary>
    Private Sub c_contract_Created(ByVal sender As Object) Handles c_contract.Created
        lblNumber.Text = c_contract.ID
    End Sub

    ''' <summary>
    ''' Tests both IDs before returning, so every missing field is flagged at once; the result is
    ''' True only when both are nonzero.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim err As Boolean = False
        errprov.Clear()
        If c_contract.RS = 0 Then
            errprov.SetError(lnkRS, "Не указан номер связанного расчетного счета")
            err = True
        End If

        If c_contract.Client = 0 Then
            errprov.SetError(lnkBank, "Не указан банк-эквайер")
            err = True
        End If
        Return Not err
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not CheckData() Then Return
        With c_contract
            ' An unchecked end date is stored as Nothing, which LoadInfo reads back as "no end
            ' date".
            If calEnd.Checked Then
                .EndDate = calEnd.Value
            Else
                .EndDate = Nothing
            End If
            .Title = txtNumber.Text
            .InNumber = txtInNumber.Text
            .Date = calDate.Value

            If .Signed = Nothing Then .Outputed = Now

            .SetEx("payoffset", numPayOffset.Value)

            ' The dialog closes only when Save and then SetSigned both return True; only a failed
            ' Save shows a warning.
            If .Save(Nothing) Then
                If .SetSigned(True) Then
                    DialogResult = Windows.Forms.DialogResult.OK
                    Close()
                End If
            Else
                UI.Warning("Не удалось сохранить изменения в контракте", Nothing)
            End If
        End With
    End Sub

    Private Sub LockIfOrders()
        ' Once any completed orders exist, the bank, account, pay offset, date and docs mode are
        ' frozen, and Label12 is shown.
        If c_contract.GetCompletedOrdersCount > 0 Then
            lnkBank.Enabled = False
            lnkRS.Enabled = False
            numPayOffset.Enabled = False
            calDate.Enabled = False

            Label12.Visible = True

            cmbDocsMode.Enabled = False
        End If
    End Sub

    Private Sub LoadInfo()
        With c_contract
            lblNumber.Text = .ID
            txtInNumber.Text = .InNumber
            txtNumber.Text = .Title
            calDate.Value = .Date

            If .EndDate <> Nothing Then
                calEnd.Checked = True
                calEnd.Value = .EndDate
            Else
                calEnd.Checked = False
            End If

            disPrimary.Contract = c_contract

            ' A contract with no stored payoffset loads as 0.
            numPayOffset.Value = CDec(.GetEx("payoffset", 0))

            RefreshRS()
            RefreshBank()

            LockIfOrders()
            LoadPrograms()

            ' A new contract defaults to mode 1, and an existing one with no stored mode gets 0.
            ' Both defaults are written with SetEx directly, because the change handler ignores
            ' events while c_loading is True.
            If .IsNew Then
                cmbDocsMode.SelectedIndex = 1
                c_contract.SetEx("docmode", 1)
            Else
                If .GetEx("docmode", "") = "" Then
                    cmbDocsMode.SelectedIndex = 0
                    c_contract.SetEx("docmode", 0)
                Else
                    cmbDocsMode.SelectedIndex = .GetEx("docmode", 0)
                End If
            End If

        End With
        ScancopyRefresh()
    End Sub

    Private Sub LoadPrograms()
        ' An unsaved contract has no programs yet, so the grid is left untouched.
        If c_contract.IsNew Then Return


        Dim rdr As SessionReader = Session.ExecuteReader("select * from [dbo].[CreditPrograms] where crpContract = " & c_contract.ID, False, Nothing)

        ' Cleared first so that each reload replaces the rows rather than appending to them.
        grdPrograms.DataRows.Clear()

        Do While rdr.Read
            Dim row As Xceed.Grid.DataRow = grdPrograms.DataRows.AddNew
            Dim r As New CreditPrograms(rdr)

            ' EditProgram and btnDelete_Click read the program object back from the Tag.
            row.Tag = r

            row.Cells("itmTitle").Value = r.Title
            row.Cells("itmComission").Value = r.Comission
            row.Cells("itmMinPV").Value = r.MinPercent
            row.Cells("itmMaxSumm").Value = r.MaxSumm
            row.Cells("itmbegin").Value = r.Begin
            row.Cells("itmEnd").Value = r.End
            ' A Scope of -1 leaves the point cell empty; any other value becomes a string key into
            ' Program.PointTypes.
            If r.Scope <> -1 Then row.Cells("itmPoint").Value = Program.PointTypes(CStr(r.Scope)).Name

            row.EndEdit()
        Loop
        rdr.Close()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' A program needs the contract's ID, so an unsaved contract is saved first, which also
        ' raises Created.
        If c_contract.IsNew Then
            If Not c_contract.Save(Nothing) Then
                UI.Error("Не удалось сохранить контракт", Nothing)
                Return
            End If
        End If


        Dim p As New CreditPrograms(0, Nothing)
        p.Contract = c_contract.ID

        Dim f As New frmCreditProgram
        If f.EditProgram(p) Then LoadPrograms()
    End Sub

    Private Sub EditProgram(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick
        ' The sender is the double-clicked cell, and its parent row's Tag is read late-bound.
        Dim p As CreditPrograms = sender.ParentRow.Tag
        Dim f As New frmCreditProgram
        If f.EditProgram(p) Then LoadPrograms()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Only the first selected row is deleted.
        If grdPrograms.SelectedRows.Count = 0 Then Return
        Dim p As CreditPrograms = grdPrograms.SelectedRows(0).Tag
        If Not UI.QuestionImportant(String.Format("Вы действительно хотите удалить кредитную программу ""{0}""?", p.Title), Nothing) Then Return
        Session.Execute("credit_deleteprogram " & p.ID, False, Nothing)
        ' Failure is detected through Session.LastException, not through a return value.
        If Session.LastException IsNot Nothing Then
            UI.Error(Session.LastException.Message, Nothing)
        Else
            LoadPrograms()
        End If
    End Sub

    Private Sub cmbDocsMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDocsMode.SelectedIndexChanged
        ' Ignores the index that LoadInfo assigns programmatically.
        If c_loading Then Return
        c_contract.SetEx("docmode", cmbDocsMode.SelectedIndex)
    End Sub

    Private Sub ScancopyRefresh()
        ' Uses the same GUID and container number as lnkScanCopy_LinkClicked, so both see the same
        ' files.
        Dim fc As New store.FileContainer(c_contract.GUID, 3)
        If fc.Files.Count > 0 Then
            lnkScanCopy.Text = "Подписанная скан-копия (" & fc.Files.Count & " документ)"
        Else
            lnkScanCopy.Text = "Нет подписанной скан-копии договора"
        End If
        fc = Nothing
    End Sub

    Private Sub lnkScanCopy_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkScanCopy.LinkClicked
        Dim fc As New store.FileContainer(c_contract.GUID, 3)

        fc.Open()

        ' Recounts the files after Open returns, so the label reflects any scans added.
        ScancopyRefresh()
    End Sub
End Class
