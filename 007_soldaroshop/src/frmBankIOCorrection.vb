' Edits one BankIO record in a modal dialog: Edit stores the record, LoadInfo fills the controls,
' and the caller gets True only when the dialog closes with OK. Once loading is done, date, sum
' and description edits go straight into the record, and SetData writes them again before Save.
' Picking an RS saves at once, while picking a contract changes only the in-memory record. Accept
' and UnAccept act on the record, and the form re-locks its controls when the record raises
' Accepted or UnAccepted.
Imports lordetra.ui

Public Class frmBankIOCorrection
    ''' <summary>
    ''' WithEvents lets the Accepted and UnAccepted handlers below follow whichever record Edit
    ''' assigns.
    ''' </summary>
    Private WithEvents c_bio As BankIO
    ''' <summary>
    ''' True until LoadInfo has filled the controls, so the change handlers don't write the
    ''' initial values back into c_bio.
    ''' </summary>
    Private c_loading As Boolean = True

    ''' <summary>
    ''' Handlers may already have changed the record in memory even when this returns False, because
    ''' only btnSave sets DialogResult to OK.
    ''' </summary>
    Public Function Edit(ByVal bio As BankIO) As Boolean
        c_bio = bio
        LoadInfo()
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    ''' <summary>
    ''' An accepted record hides Accept, shows UnAccept and locks the editors, and the two link
    ''' labels follow calDate's Enabled state.
    ''' </summary>
    Private Sub RefresfLock()
        btnAccept.Visible = Not c_bio.IsAccepted
        btnUnAccept.Visible = c_bio.IsAccepted
        cmbIO.Enabled = Not c_bio.IsAccepted
        calDate.Enabled = Not c_bio.IsAccepted
        lnkRS.Enabled = calDate.Enabled
        lnkClient.Enabled = calDate.Enabled
        numSumm.ReadOnly = c_bio.IsAccepted
        numSumm.Enabled = Not c_bio.IsAccepted
        txtDescription.ReadOnly = c_bio.IsAccepted
    End Sub

    Private Sub RefreshContragent()
        ' A Contract of zero or less counts as unset; otherwise the contract is loaded and then
        ' its client, to build the label.
        If c_bio.Contract > 0 Then
            Dim cntrct As Contract = New Contract(c_bio.Contract, Nothing)
            Dim clnt As Client = New Client(cntrct.Client, Nothing)
            lnkClient.Text = clnt.Name & ", ИНН: " & clnt.INN & ", Договор: " & cntrct.ID & " от " & cntrct.Date.ToShortDateString & " (" & cntrct.GetDefinition.Name & ")"
        Else
            lnkClient.Text = "Не указан"
        End If
    End Sub

    Private Sub RefreshRS()
        If c_bio.RS > 0 Then
            Dim rs As OrganisationRS = New OrganisationRS(c_bio.RS, Nothing)
            Dim firm As Organisation = New Organisation(rs.Firm, Nothing)
            lnkRS.Text = firm.Name & ", " & rs.Name & ", " & rs.Number
        Else
            lnkRS.Text = "Не указан"
        End If
    End Sub

    ''' <summary>
    ''' The labels and lock state are set first, and c_loading stays True while the values are
    ''' assigned, so the change handlers ignore them.
    ''' </summary>
    Private Sub LoadInfo()
        RefreshContragent()
        RefreshRS()
        RefresfLock()
        With c_bio
            calDate.Value = .Date
            numSumm.Value = Math.Abs(.Summ)
            ' The sign of Summ picks the direction: a Summ of -150 shows 150 with index 1, and 0
            ' or more shows index 0.
            If .Summ < 0 Then
                cmbIO.SelectedIndex = 1
            Else
                cmbIO.SelectedIndex = 0
            End If
            txtDescription.Text = .Description
        End With
        c_loading = False
    End Sub

    Private Sub lnkRS_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRS.LinkClicked
        Dim fFirm As frmFirms = New frmFirms
        Dim rs As OrganisationRS = fFirm.SelectRS
        If Not rs Is Nothing Then
            ' This change is saved at once; if Save fails, the previous RS is restored so the
            ' record does not keep an unsaved value.
            Dim oldRS = c_bio.RS
            c_bio.RS = rs.ID
            If c_bio.Save(Nothing) Then
                RefreshRS()
            Else
                c_bio.RS = oldRS
                UI.Warning("Не удалось сохранить изменения", Nothing)
            End If
        End If
    End Sub

    Private Sub lnkClient_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClient.LinkClicked
        Dim fcntr As frmSelectContract = New frmSelectContract
        Dim cntrct As Contract = fcntr.SelectContract
        If Not cntrct Is Nothing Then
            With c_bio
                .Contract = cntrct.ID
                ' The contract's RS is used only when none is set yet, so an RS chosen earlier is
                ' kept.
                If .RS = 0 Then
                    .RS = cntrct.RS
                    RefreshRS()
                End If
                RefreshContragent()
            End With
        End If
    End Sub

    ''' <summary>
    ''' The only check is a nonzero RS; errProv is cleared first so an old marker does not stay.
    ''' InNumber is blanked and BankDate is set equal to Date.
    ''' </summary>
    Private Function SetData() As Boolean
        Dim bError As Boolean = False
        errProv.Clear()
        If c_bio.RS = 0 Then
            errProv.SetError(lnkRS, "Не указан расчетный счет")
            bError = True
        End If
        If bError Then Return False
        With c_bio
            .InNumber = ""
            .Date = calDate.Value
            .BankDate = .Date
            ' Index 0 keeps the amount positive and any other index negates it: 200 with index 1
            ' becomes -200.
            .Summ = Convert.ToDouble(If(cmbIO.SelectedIndex = 0, Math.Abs(numSumm.Value), -Math.Abs(numSumm.Value)))
            .Description = txtDescription.Text
        End With
        Return True
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If SetData() Then
            ' A failed Save shows a warning and leaves the dialog open, so the user can retry.
            If c_bio.Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Warning("Не удалось сохранить изменения", Nothing)
            End If
        End If
    End Sub

    Private Sub calDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calDate.ValueChanged
        If c_loading Then Return
        c_bio.Date = calDate.Value
    End Sub

    Private Sub numSumm_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSumm.ValueChanged
        If c_loading Then Return
        c_bio.Summ = Convert.ToDouble(If(cmbIO.SelectedIndex = 0, Math.Abs(numSumm.Value), -Math.Abs(numSumm.Value)))
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        If c_loading Then Return
        c_bio.Description = txtDescription.Text
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        ' The controls are re-locked in c_bio_Accepted when the record raises Accepted, not
        ' directly here.
        c_bio.Accept(False)
    End Sub

    Private Sub c_bio_Accepted(ByVal bio As BankIO) Handles c_bio.Accepted
        RefresfLock()
    End Sub

    Private Sub btnUnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnAccept.Click
        c_bio.UnAccept()
    End Sub

    Private Sub c_bio_UnAccepted(ByVal bio As BankIO) Handles c_bio.UnAccepted
        RefresfLock()
    End Sub

End Class
