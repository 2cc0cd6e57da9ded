''' <summary>
''' Форма редактирования договора Поставки
''' </summary>
Public Class frmContractTypeInvoicePrimary

    ''' <summary>
    ''' Binds the contract to the child controls and shows the dialog; returns True only when the OK
    ''' handler saved it and closed with OK.
    ''' </summary>
    Public Function EditContract(c As Contract) As Boolean

        c_cont = c

        ' Only an unset Outputed date gets the current time.
        If c_cont.Outputed = Nothing Then
            c_cont.Outputed = Now
        End If

        CtrlPolitics1.Contract = c_cont
        CtrlContractAttachments1.SetContract(c_cont)
        CtrlDocumentsMode1.SetContract(c_cont)
        EdoConfig1.SetContract(c_cont)
        ClientContacts1.SetContract(c_cont)
        numPayDays.Value = c_cont.PayDays
        cmbRecMode.SelectedIndex = c_cont.GetEx("reclmode", 0)
        CtrlContractPrimary1.ContractData = c_cont

        Return ShowDialog(lordetra.ui.UI.PrimaryWindow) = Windows.Forms.DialogResult.OK

    End Function
    ''' <summary>
    ''' Assigned by EditContract, which must run before OK is clicked.
    ''' </summary>
    Private WithEvents c_cont As Contract

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        c_cont.PayDays = numPayDays.Value
        ' Zero pay days selects prepayment; any other count, e.g. 30, selects offset.
        If c_cont.PayDays = 0 Then
            c_cont.PayMode = Contract.PayModes.pmPrePay
        Else
            c_cont.PayMode = Contract.PayModes.pmOffset
        End If
        c_cont.SetEx("reclmode", cmbRecMode.SelectedIndex)
        ' If saving or signing fails the form stays open, so EditContract cannot return True.
        If (c_cont.Save) Then
            If Not c_cont.IsSigned Then
                If Not c_cont.SetSigned(True) Then Exit Sub
            End If
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

End Class
