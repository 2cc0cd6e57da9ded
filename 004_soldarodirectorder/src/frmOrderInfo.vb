' Shows one direct order in a modal dialog and lets the user change its contract or edit its
' client. ShowInfo loads the order into the shared ord field, fills the labels through LoadInfo
' and returns whether the dialog closed with OK. The link handlers then work on that same ord, or
' on the Client object stored in the client link's Tag.
Imports taa.ui
Public Class frmOrderInfo
  Private c_orderid As Integer
  Private ord As DirectOrder
  Public Function ShowInfo(ByVal id As Integer) As Boolean
    c_orderid = id
    ord = New DirectOrder(c_orderid)
    LoadInfo()
    Return ShowDialog() = Windows.Forms.DialogResult.OK
  End Function
  Private Sub LoadInfo()
    ' The contract link is enabled only when the right's value is the exact string "True".
    lnkContract.Enabled = soldaro.pos.Rights.GetRight("direct_allowchangecontract") = "True"
    With ord
      ' With no linked contact, the Tag stays empty, so clicking the client link does nothing.
      If .ContactID > 0 Then
        Dim cl As New soldaro.shop.Client(.ContactID)
        With lnkClient
          .Text = cl.FullName & ", " & cl.Phone
          .Tag = cl
        End With
      Else
        lnkClient.Text = .Contacts & ", " & .Phone
      End If
      Label10.Text = .ID
      Label12.Text = .CRC
    End With
    Dim ct As New soldaro.shop.Contract(ord.Contract)
    lnkContract.Text = ct.GetDefinition.Name & " №" & ct.ID
    Dim cli As New soldaro.shop.Client(ct.Client)
    Label8.Text = cli.Name
    ' Only contract types in AssignedToNalOrCard are paid per order, so the unpaid flag applies to
    ' them alone.
    If publicdata.AssignedToNalOrCard.Contains(ct.Type) Then
      lblNotFullPay.Text = If(ord.NotPayed, "Да", "Нет")
      Label5.Text = "По заказу"
    Else
      lblNotFullPay.Text = "Не применяется"
      Label5.Text = "Общий поток (по договору)"
    End If

  End Sub
  Private Sub lnkContract_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkContract.LinkClicked
    Dim ct = New soldaro.shop.frmSelectContract().SelectContract()
    If ct IsNot Nothing Then
      With ord
        .Contract = ct.ID
        Dim pc = .CanPay
        ' CanPay follows the new contract: it is True only for a Retail contract.
        If ct.Type = soldaro.shop.Contract.Types.Retail Then
          .CanPay = True
        Else
          .CanPay = False
        End If

        Dim clearPay As Boolean = False
        ' Only a switch from payable to non-payable asks the user; if they decline, Reload
        ' discards the Contract and CanPay changes.
        If pc And Not .CanPay Then
          If UI.QuestionImportant("Новый договор не подразумевает ведения расчетов. При смене договора вся информация о платежах будет аннулирована. Продолжить?") Then
            ' Payments are deleted only after the order with the new contract has been saved.
            clearPay = True
          Else
            .Reload()
            Exit Sub
          End If
        End If

        If .Save Then
          If clearPay Then
            publicdata.Session.Execute("delete from [dbo].[DirectMoney] where [dimEntry] in (select dieID from [dbo].[DirectOrderEntry] where [dieOrder] = " & .ID & ")", False)
            ' Execute reports failure through LastException rather than throwing, and the contract
            ' link text is updated anyway.
            If Not publicdata.Session.LastException Is Nothing Then
              UI.Error(publicdata.Session.LastException)
            End If
          End If
          lnkContract.Text = ct.GetDefinition.Name & " №" & ct.ID
        End If
      End With
    End If
  End Sub
  Private Sub lnkClient_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClient.LinkClicked
    If Not sender.Tag Is Nothing Then
      Dim cl As soldaro.shop.Client = sender.Tag
      If cl.Edit() Then
        lnkClient.Text = cl.FullName & ", " & cl.Phone
      End If
    End If
  End Sub
End Class
