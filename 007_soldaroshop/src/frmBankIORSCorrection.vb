' Dialog that edits one BankIO record in place. Edit stores the record, LoadInfo fills the
' controls while c_loading is set, and the change handlers then write each edit straight into the
' record. Save and Accept both go through SetData, which checks that RS is set and copies the form
' values into the record. Accepting and unaccepting are delegated to the record, and its Accepted
' and UnAccepted events re-run RefresfLock. Choosing an RS through the link is saved at once,
' apart from the dialog result.
Imports soldaro.services.SQL
Imports soldaro.pos
Imports lordetra.basedic
Public Class frmBankIORSCorrection

    ''' <summary>
    ''' Declared WithEvents so that the Accepted and UnAccepted handlers at the end of the class
    ''' receive the record's events.
    ''' </summary>
    Private WithEvents c_bio As BankIO

    ''' <summary>
    ''' Stays True while LoadInfo fills the controls, so the change handlers below don't write
    ''' those values back into c_bio. It is cleared only after every field is set.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' The result is True only when btnSave_Click saves successfully and sets DialogResult.OK.
    ''' Closing the dialog any other way returns False.
    ''' </summary>
    Public Function Edit(ByVal bio As BankIO) As Boolean
        c_bio = bio

        LoadInfo()

        Return Me.ShowDialog(Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function
    ''' <summary>
    ''' Once the record is accepted, the direction, date, RS link, amount and description are
    ''' locked, and only one of the Accept and UnAccept buttons is shown.
    ''' </summary>
    Private Sub RefresfLock()
        btnAccept.Visible = Not c_bio.IsAccepted
        btnUnAccept.Visible = c_bio.IsAccepted

        cmbIO.Enabled = Not c_bio.IsAccepted
        calDate.Enabled = Not c_bio.IsAccepted
        lnkRS.Enabled = calDate.Enabled
        numSumm.ReadOnly = c_bio.IsAccepted
        numSumm.Enabled = Not c_bio.IsAccepted
        txtDescription.ReadOnly = c_bio.IsAccepted

    End Sub
    Private Sub RefreshRS()
        'теперь показываем расчетный счет
        If c_bio.RS > 0 Then
            Dim vRS As New OrganisationRS(c_bio.RS, Nothing)
            Dim vOrg As New Organisation(vRS.Firm, Nothing)
            lnkRS.Text = vOrg.Name & ", " & vRS.Name & ", " & vRS.Number
        Else
            lnkRS.Text = "Не указан"
        End If
    End Sub
    ''' <summary>
    ''' The amount control holds only the magnitude, and the sign is carried by cmbIO. For example,
    ''' a Summ of -150.5 shows as 150.5 with index 1, and 0 shows with index 0.
    ''' </summary>
    Private Sub LoadInfo()

        RefreshRS()
        RefresfLock()


        With c_bio
            calDate.Value = .Date
            numSumm.Value = CDec(Math.Abs(.Summ))
            If .Summ < 0.0R Then
                cmbIO.SelectedIndex = 1
            Else
                cmbIO.SelectedIndex = 0
            End If
            txtDescription.Text = .Description
        End With
        c_loading = False
    End Sub

    ''' <summary>
    ''' The record is saved as soon as an RS is picked. If the save fails, the old RS is put back so
    ''' the in-memory object still matches what was stored.
    ''' </summary>
    Private Sub lnkRS_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRS.LinkClicked
        Dim formFirms As New frmFirms
        Dim vRS As OrganisationRS = formFirms.SelectRS()
        If vRS IsNot Nothing Then
            Dim oldRS = c_bio.RS
            c_bio.RS = vRS.ID
            If c_bio.Save(Nothing) Then
                RefreshRS()
            Else
                c_bio.RS = oldRS
                lordetra.ui.UI.Warning("Не удалось сохранить изменения", Nothing)
            End If
        End If
    End Sub

    Private Sub lnkClient_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim formSelectContract As New frmSelectContract, vContract As Contract = formSelectContract.SelectContract
        If vContract IsNot Nothing Then
            With c_bio
                .Contract = vContract.ID
                If .RS = 0 Then
                    .RS = vContract.RS
                    RefreshRS()
                End If

            End With
        End If
    End Sub

    ''' <summary>
    ''' Validation runs before anything is copied, so a missing RS leaves the record untouched apart
    ''' from earlier handler edits. BankDate always mirrors Date, and InNumber is cleared.
    ''' </summary>
    Private Function SetData() As Boolean
        Dim hasError As Boolean = False

        errProv.Clear()

        If c_bio.RS = 0 Then
            errProv.SetError(lnkRS, "Не указан расчетный счет")
            hasError = True
        End If


        If hasError Then
            Return False
        End If

        With c_bio
            .InNumber = ""
            .Date = calDate.Value
            .BankDate = .Date
            ' Index 0 gives a positive amount and index 1 a negative one, so 150.5 with index 1
            ' becomes -150.5.
            .Summ = CDbl(If(cmbIO.SelectedIndex = 0, Math.Abs(numSumm.Value), -Math.Abs(numSumm.Value)))
            .Description = txtDescription.Text
        End With

        Return True
    End Function

    Private Sub btnSave_Click(sender As Object, e As System.EventArgs) Handles btnSave.Click

        If SetData() Then
            If c_bio.Save(Nothing) Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                lordetra.ui.UI.Warning("Не удалось сохранить изменения", Nothing)
            End If
        End If

    End Sub

    ''' <summary>
    ''' These handlers change only the in-memory record. Nothing is saved until Save or Accept runs.
    ''' </summary>
    Private Sub calDate_ValueChanged(sender As Object, e As System.EventArgs) Handles calDate.ValueChanged
        If c_loading Then Exit Sub
        c_bio.Date = calDate.Value
    End Sub

    Private Sub numSumm_ValueChanged(sender As Object, e As System.EventArgs) Handles numSumm.ValueChanged
        If c_loading Then Exit Sub
        c_bio.Summ = CDbl(If(cmbIO.SelectedIndex = 0, Math.Abs(numSumm.Value), -Math.Abs(numSumm.Value)))
    End Sub

    Private Sub txtDescription_TextChanged(sender As Object, e As System.EventArgs) Handles txtDescription.TextChanged
        If c_loading Then Exit Sub
        c_bio.Description = txtDescription.Text
    End Sub

    Private Sub btnClose_Click(sender As Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Accept is called only after a successful save, so the stored row holds the current form
    ''' values. The buttons and locks refresh through the Accepted event.
    ''' </summary>
    Private Sub btnAccept_Click(sender As Object, e As System.EventArgs) Handles btnAccept.Click
        If SetData() Then
            If c_bio.Save(Nothing) Then
                c_bio.Accept(False)
            End If
        End If
    End Sub

    Private Sub c_bio_Accepted(bio As BankIO) Handles c_bio.Accepted
        RefresfLock()
    End Sub

    Private Sub btnUnAccept_Click(sender As Object, e As System.EventArgs) Handles btnUnAccept.Click
        c_bio.UnAccept()
    End Sub

    Private Sub c_bio_UnAccepted(bio As BankIO) Handles c_bio.UnAccepted
        RefresfLock()
    End Sub
End Class
