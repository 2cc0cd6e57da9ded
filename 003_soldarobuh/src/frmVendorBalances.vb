''' <summary>
''' Settlements with vendors: the debts booked on supply contracts that fall due from today on,
''' in due-date order, with each contract's balance.
''' </summary>
Public Class frmVendorBalances
    Inherits frmBuhList

    Private Sub frmVendorBalances_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Расчеты с поставщиками"
    End Sub
    Protected Overrides Sub LoadItems()
        ' IDs of every contract type used for invoices, joined with commas into the IN list.
        Dim types = String.Join(",", From t As soldaro.shop.ContractType In soldaro.shop.Program.ContractTypes
                                     Where t.ContractApplication = soldaro.shop.ContractType.ContractApplications.caInvoices Select t.ID)
        ' Without such types the filter becomes "in (NULL)", which matches no row, instead of the
        ' invalid "in ()".
        If types = "" Then types = "NULL"
        ' Only incoming rows (pioIsInput = 1) due today or later, ordered by due date and then by
        ' contract; the balance join is left, so contracts with no balance row still show.
        LoadGrid("select contID, clName, pioPayDate, pioSum, b.pioBalance, m.pioDescription from [dbo].[MoneyIO] m" &
                 " inner join [dbo].[Contract] on [contID] = m.[pioContract] inner join [dbo].[Clients] on [clID] = [contClient]" &
                 " left join [dbo].[shop_ContractBalance] b on b.[pioContract] = [contID]" &
                 " where [contType] in (" & types & ") and m.[pioIsInput] = 1 and m.[pioPayDate] >= " & soldaro.services.SQL.classSQLCollection.GetSQLLikeValue(Today) &
                 " order by m.[pioPayDate], [contID]",
                 "contID|Договор", "clName|Поставщик", "pioPayDate|Срок оплаты", "pioSum|Сумма", "pioBalance|Баланс договора", "pioDescription|Документ")
    End Sub
    ''' <summary>
    ''' The contract's movements open as a non-modal child of this list's MDI parent.
    ''' </summary>
    Protected Overrides Sub OpenItem(id As Integer)
        Dim f As New soldaro.shop.frmContractDetails
        f.ShowMovings(New soldaro.shop.Contract(id))
        f.MdiParent = MdiParent
        f.Show()
    End Sub
End Class
