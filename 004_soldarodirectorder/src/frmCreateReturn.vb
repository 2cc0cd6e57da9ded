' A modal dialog that records a money return against a direct order entry. AddPayment loads the
' entry, its order and contract, and shows the form only if this workstation has a sale contract
' and the entry has a returnable sum. On OK the sum is checked again and a payment SQL batch is
' built for the negated amount. For card contracts the bank card return runs before that batch,
' and the dialog closes with OK only once the batch succeeds.
Imports soldaro.shop
Public Class frmCreateReturn
    Private c_entry As Integer
    Private en As DirectOrderEntry
    Private ord As DirectOrder
    Private cont As soldaro.shop.Contract
    ''' <summary>
    ''' Set once the card return succeeds, so a retry does not repeat it. Cleared on each AddPayment
    ''' call.
    ''' </summary>
    Private cardReturned As Boolean

    Public Function AddPayment(ByVal id As Integer) As Boolean
        c_entry = id
        cardReturned = False
        numSumm.Enabled = True
        en = New DirectOrderEntry(id)
        ord = New DirectOrder(en.Order)
        cont = New soldaro.shop.Contract(ord.Contract)

        Dim div = DevisionServices.CurrentDevision
        If div.SaleContract = 0 Then
            taa.ui.UI.Alert("С этого рабочего места нет возможности принимать оплату")
            Return False
        End If

        ' The database function gives the largest returnable sum, and the amount starts at that
        ' full value.
        numSumm.Maximum = CDec(publicdata.Session.ExecuteScalar("select dbo.[direct_maxreturnsum](" & c_entry & ")"))
        numSumm.Value = numSumm.Maximum

        ' A zero maximum means nothing can be returned, so the form is never shown.
        If numSumm.Maximum = 0 Then
            taa.ui.UI.Alert("У данного заказа нет средств, которые можно вернуть.")
            Return False
        End If

        LoadInfo()
        Return (ShowDialog() = Windows.Forms.DialogResult.OK)
    End Function

    Private Sub LoadInfo()
        Dim _cont = soldaro.shop.DevisionServices.CurrentDevision.GetSaleContract()
        Label5.Text = String.Format("{0} (договор №{1})", _cont.Title, _cont.ID)

        lbCardInfo.Visible = cont.Type = soldaro.shop.Contract.Types.Cards

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The limit is read again at confirm time instead of trusting the spin box maximum.
        Dim v As Double = CDbl(publicdata.Session.ExecuteScalar("select dbo.[direct_maxreturnsum](" & c_entry & ")"))
        If Convert.ToDouble(numSumm.Value) > v Then
            taa.ui.UI.Alert("Сумма возврата превышает допустимую сумму (" & FormatNumber(v, 2) & ")")
        Else
            Dim sq As Collections.Specialized.StringCollection

            Dim comm_sum As Double = soldaro.directorder.frmRunOrderWizard.GetAcqCommision(ord)
            If cont.Type = soldaro.shop.Contract.Types.Cards Then
                ' The amount is negated so the payment is recorded as a return. The card variant
                ' also takes the acquiring commission for the order.
                sq = soldaro.directorder.frmRunOrderWizard.AddCardPaymentSQL(c_entry, Convert.ToDouble(-numSumm.Value), txtComment.Text, "", ord, comm_sum)
            Else
                sq = soldaro.directorder.frmRunOrderWizard.AddPaymentSQL(c_entry, Convert.ToDouble(-numSumm.Value), txtComment.Text, "")
            End If

            ' If the batch is Nothing or empty, nothing runs and the dialog stays open.
            If Not sq Is Nothing AndAlso sq.Count > 0 Then
                If cont.Type = soldaro.shop.Contract.Types.Cards AndAlso Not cardReturned Then
                    Dim cardOk As Boolean = False
                    Try
                        cardOk = soldaro.directorder.frmRunOrderWizard.DoCardReturn(ord, en, Convert.ToDouble(numSumm.Value))
                    Catch ex As Exception
                        taa.ui.UI.Error(ex.Message)
                    End Try
                    ' On failure or an exception the SQL is skipped and the dialog stays open for
                    ' another try.
                    If Not cardOk Then
                        taa.ui.UI.Error("Операция возрата по банковской карте не удалась!")
                        Exit Sub
                    End If
                    ' Once the card return has gone through, a retry only runs the SQL batch
                    ' for the same amount.
                    cardReturned = True
                    numSumm.Enabled = False
                End If

                If publicdata.Session.ExecuteCollection(sq) Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                Else
                    ' If the batch fails, a card return that already went through stays flagged,
                    ' and the amount stays locked.
                    taa.ui.UI.Error(publicdata.Session.LastException)
                End If
            End If
        End If

    End Sub

End Class
