' Lets the user pick a bonus contract for the report and shows it on the link.
Imports soldaro.shop
Public Class frmCreditBonusReport
    Private c_contract As Contract


    Private Sub lnkCredit_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCredit.LinkClicked
        Dim frm As New frmSelectContract
        frm.SetCondition("contEx.value('(data/bonuscontract)[1]', 'int') > 0")
        Dim res = frm.SelectContract()
        ' When no contract is returned, the previous choice and link text stay.
        If Not res Is Nothing Then
            c_contract = res
            lnkCredit.Text = c_contract.GetDefinition().Name & " " & c_contract.ID & " от " & c_contract.Date.ToShortDateString
        End If
    End Sub
End Class
