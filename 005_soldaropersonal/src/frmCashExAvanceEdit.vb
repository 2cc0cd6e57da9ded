Imports taa.ui

''' <summary>An issued advance: its sum and comment stay editable, on the correction and its cash-out both, until the salary is paid out.</summary>
Public Class frmCashExAvanceEdit
    ''' <summary>
    ''' c_co is the advance's cash-out; c_cor is the payroll correction that its Link points to.
    ''' </summary>
    Private c_co As shop.CashOutputs, c_cor As FinanceZPCorrect

    Public Function Edit(co As shop.CashOutputs) As Boolean
        c_co = co
        c_cor = New FinanceZPCorrect(co.Link)
        ' IsNew means that no correction was found for that Link.
        If c_cor.IsNew Then
            UI.Error("Не найдена корректировка заработной платы, связанная с авансом", Nothing)
            Return False
        End If
        Dim fix As New shop.FinanceZPFixed(c_cor.Fix)
        lblManager.Text = ManagersService.ManagerByID(fix.Manager).FullName
        ' The correction stores the advance as a negative sum; the form shows it positive.
        numSumm.Value = -c_cor.Sum
        txtComment.Text = c_cor.Comment
        ' Once the accrual is paid out, OK is disabled and the advance can only be viewed.
        btnOK.Enabled = Not fix.IsOutputed
        Return ShowDialog() = DialogResult.OK
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' A zero or negative sum is ignored without a message.
        If numSumm.Value <= 0 Then Return
        c_cor.Sum = -numSumm.Value
        c_cor.Comment = txtComment.Text
        c_co.Summ = c_cor.Sum
        ' Both statements go in one ExecuteCollection call, so the correction and the cash-out are
        ' written with the same negative sum.
        Dim q As New Specialized.StringCollection From {c_cor.SaveSQL, c_co.SaveSQL}
        If PublicData.Session.ExecuteCollection(q, False) Then DialogResult = DialogResult.OK Else UI.Error(PublicData.Session.LastException, Nothing)
    End Sub
End Class
