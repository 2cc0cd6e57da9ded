''' <summary>Safes: the open contracts of type ContractTypeSafe (144) with their balances.</summary>
Public Class frmSafes
    Inherits frmBuhList
    ''' <summary>
    ''' The button is made in code and put on the inherited toolbar when the form loads.
    ''' </summary>
    Private WithEvents btnNew As New ToolStripButton("Новый сейф")

    Private Sub frmSafes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Сейфы"
        toolPrimary.Items.Add(btnNew)
    End Sub
    Protected Overrides Sub LoadItems()
        ' The left join keeps safes that have no balance row; LoadGrid turns their NULL balance
        ' into an empty cell.
        LoadGrid("select contID, contTitle, pioBalance from [dbo].[Contract] left join [dbo].[shop_ContractBalance] on [pioContract] = [contID] where [contType] = 144 and [contClosed] is null order by [contTitle]",
                 "contID|№", "contTitle|Сейф", "pioBalance|Остаток")
    End Sub
    Protected Overrides Sub OpenItem(id As Integer)
        ' The list reloads only when Edit reports a save, so a changed title shows.
        If New soldaro.shop.Contract(id).Edit() Then LoadItems()
    End Sub
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Dim c As New soldaro.shop.Contract(0)
        ' Type 144 makes the new contract a safe, so it appears in this list once saved.
        c.Type = 144
        If c.Edit() Then LoadItems()
    End Sub
End Class
