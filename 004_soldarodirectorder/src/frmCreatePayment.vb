Imports taa.ui

Public Class frmCreatePayment

    ''' <summary>
    ''' Entry id kept for btnOK_Click, which builds the payment for it.
    ''' </summary>
    Private c_entry As Integer

    ''' <summary>
    ''' Returns True only after a saved payment; each failed check alerts and returns False without
    ''' showing the form.
    ''' </summary>
    Public Function AddPayment(ByVal id As Integer) As Boolean

        c_entry = id

        Dim c_e As New DirectOrderEntry(id, Nothing)
        Dim c_dord As New DirectOrder(c_e.Order, Nothing)
        Dim c_cntr As New shop.Contract(c_dord.Contract, Nothing)
        ' The entry leads to its order and then its contract, whose type must be in the allowed
        ' set.
        If Not publicdata.AssignedToNalOrCard.Contains(c_cntr.Type) Then
            UI.Alert("Данный вид заказа не допускает управление платежами", Nothing)
            Return False
        End If
        If shop.DevisionServices.CurrentDevision.SaleContract = 0 Then
            UI.Alert("С этого рабочего места нет возможности принимать оплату", Nothing)
            Return False
        End If

        ' The scalar is both the ceiling and the default amount; zero means nothing remains to
        ' pay.
        numSumm.Maximum = CType(publicdata.Session.ExecuteScalar("select dbo.direct_maxpaymentsum(" & c_entry & ")", False, Nothing), Decimal)
        numSumm.Value = numSumm.Maximum

        If numSumm.Maximum = 0 Then
            UI.Alert("Данный заказ полностью оплачен", Nothing)
            Return False
        End If

        LoadInfo()

        Return ShowDialog() = DialogResult.OK
    End Function

    Private Sub LoadInfo()
        ' Shows the sale contract of the current division, the one the earlier check requires to
        ' be set.
        Dim cntr As shop.Contract = shop.DevisionServices.CurrentDevision.GetSaleContract()
        Label5.Text = cntr.Title & " (договор №" & cntr.ID & ")"
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim cmds As System.Collections.Specialized.StringCollection = frmRunOrderWizard.AddPaymentSQL(c_entry, CDbl(numSumm.Value), "Товары под заказ: оплата по заказу №" & c_entry, txtComment.Text)
        ' A null or empty command list runs nothing and leaves the dialog open.
        If Not cmds Is Nothing Then
            If cmds.Count > 0 Then
                If publicdata.Session.ExecuteCollection(cmds, False) Then
                    DialogResult = DialogResult.OK : Close()
                Else
                    ' On failure the form stays open for another try.
                    UI.Error(publicdata.Session.LastException, Nothing)
                End If
            End If
        End If
    End Sub
End Class
