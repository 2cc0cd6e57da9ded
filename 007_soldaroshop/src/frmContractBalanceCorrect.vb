' Dialog for editing one MoneyIO balance record. Edit stores the record and calls LoadInfo, which
' copies its fields into the controls and opens its file container. Edit then shows the dialog
' modally. On OK, SetData writes the controls back and the record is saved. For a new contract
' record whose definition allows it, a matching internal entry is also saved.
Imports lordetra.ui

Public Class frmContractBalanceCorrect
    Private c_mio As MoneyIO
    Private c_cont As store.FileContainer

    ''' <summary>
    ''' Returns True only when btnOK_Click set DialogResult to OK after the record saved; any other
    ''' close gives False.
    ''' </summary>
    Public Function Edit(mio As MoneyIO)
        c_mio = mio
        LoadInfo()
        Return ShowDialog(ui.PrimaryWindow) = DialogResult.OK
    End Function
    Private Sub LoadInfo()
        With c_mio
            calDate.Value = .Date
            calPayDate.Value = .PayDate
            ' The internal checkbox is shown only for a new record with a contract above zero
            ' whose definition allows an internal balance.
            If .IsNew Then
                If c_mio.Contract > 0 Then
                    Dim c As New Contract(c_mio.Contract)
                    Dim cd = c.GetDefinition
                    If cd.CanInternalBalance Then
                        chkInternal.Visible = True
                        chkInternal.Checked = True
                    End If
                End If
            End If
            ' The sign goes to cmbMode and the magnitude to numSumm, so -500 gives index 1 and
            ' 500.
            If .Sum < 0 Then
                cmbMode.SelectedIndex = 1
            Else
                cmbMode.SelectedIndex = 0
            End If
            If Not .IsManual Then
                lblAtt.Hide()
            End If
            chkHideFromInternal.Checked = Not .IsInput
            chkHideFromOfficial.Checked = Not .State = MoneyIO.States.Executed
            numSumm.Value = Math.Abs(.Sum)
            txtDesc.Text = .Description
            c_cont = New store.FileContainer(c_mio.GUID, 10)
            StoreContainerControl1.LoadContainer(c_cont)
        End With
    End Sub
    Private Function SetData() As Boolean
        With c_mio
            .Date = calDate.Value
            .PayDate = calPayDate.Value
            ' Rebuilds the signed sum, so index 1 with 500 gives -500.
            .Sum = If(cmbMode.SelectedIndex = 0, 1, -1) * Math.Abs(numSumm.Value)
            ' A new record is saved active and as input; an edited one stays hidden from the
            ' balances its hide checkboxes show.
            .State = If(chkHideFromOfficial.Checked And Not .IsNew, .State, MoneyIO.States.Executed)
            .IsInput = .IsNew Or Not chkHideFromInternal.Checked
            .Description = txtDesc.Text
        End With
        ' Always True, so btnOK_Click always goes on to save.
        Return True
    End Function
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If SetData() Then
            If c_mio.Save Then
                If chkInternal.Checked And chkInternal.Visible Then
                    Dim iio As New MoneyIOInternal
                    With iio
                        ' The internal entry shares the record's GUID and copies the fields that
                        ' were just saved, sum sign included.
                        .GUID = c_mio.GUID
                        .Link = c_mio.Link
                        .Devision = c_mio.Devision
                        .Description = c_mio.Description
                        .Date = c_mio.Date
                        .Contract = c_mio.Contract
                        .Manual = c_mio.IsManual
                        .Summ = c_mio.Sum
                        If Not .Save() Then
                            ui.Error("Запись по официальному балансу успешно создана, но при создании внутренней проводки возникла ошибка")
                        End If
                    End With
                End If
                ' Reached even when the internal save fails, because the official record is
                ' already saved.
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                ' The dialog stays open, so the user can retry.
                ui.Error("Не удалось сохранить изменения: " & Program.Session.LastException.Message)
            End If
        End If
    End Sub

    Private Sub cmbLevel_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

End Class
