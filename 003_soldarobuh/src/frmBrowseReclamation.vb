''' <summary>Picks an open (not discarded) reclamation sent to the vendor under a contract.</summary>
Public Class frmBrowseReclamation
    Inherits frmBuhList
    ''' <summary>
    ''' c_contract feeds the query in LoadItems; c_res is set only in OpenItem, so it stays Nothing
    ''' unless a row was double-clicked.
    ''' </summary>
    Private c_contract As Integer, c_res As soldaro.shop.Reclamations

    Public Function SelectReclamation(contract As Integer) As soldaro.shop.Reclamations
        c_contract = contract
        Text = "Рекламации по договору №" & contract
        ' Only OpenItem closes the dialog with OK, and it sets c_res first; closing any other way
        ' returns Nothing.
        Return If(ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK, c_res, Nothing)
    End Function
    Protected Overrides Sub LoadItems()
        ' Rows with a discard mark are left out, newest first, so the ID column heads each row as
        ' LoadGrid expects.
        LoadGrid("select recID, recDate, recName, recCount, recPrice from [dbo].[Reclamations] where [recVendorContract] = " & c_contract & " and [recDiscard] is null order by [recID] desc",
                 "recID|№", "recDate|Дата", "recName|Товар", "recCount|Кол-во", "recPrice|Цена")
    End Sub
    Protected Overrides Sub OpenItem(id As Integer)
        c_res = New soldaro.shop.Reclamations(id)
        DialogResult = DialogResult.OK
    End Sub
End Class
