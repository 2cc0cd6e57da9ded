' Shows the discounts on one order entry as grid rows in a modal dialog, filling the grid before
' it opens.
Imports soldaro.pos

Public Class frmOrderEntryDiscounts
    Private c_oe As OrderEntry
    Private c_full As Boolean = False

    Public Overloads Sub ShowDiscounts(ByVal oe As OrderEntry, ByVal full As Boolean)
        c_oe = oe
        c_full = full
        ' Rows are added before ShowDialog, which blocks until the dialog closes.
        LoadItems()
        ShowDialog(Program.PrimaryWindow)
    End Sub
    Private Sub LoadItems()
        For Each oed As OrderDiscountsEntrys In c_oe.Discounts
            Dim od As OrderDiscounts = c_oe.Parent.GetDiscount(oed.Parent)
            With grdItems
                With .DataRows.AddNew
                    .Cells("itmID").Value = od.ID
                    .Cells("itmDate").Value = od.Date
                    ' With full set, the per-unit sum is multiplied by the entry count: a sum of
                    ' 2.50 with count 4 shows 10.00.
                    .Cells("itmSum").Value = oed.Sum * If(c_full, c_oe.Count, 1)
                    .Cells("itmDescription").Value = od.Description
                    .Cells("itmType").Value = od.GetDefinition.Name
                    .Cells("itmAuthor").Value = CType(ManagersService.Managers.Item(od.Author), Manager).Name
                    ' A Devision of zero or less leaves the division cell empty.
                    If od.Devision > 0 Then .Cells("itmDev").Value = Devisions.Item(od.Devision).Name
                    .EndEdit()
                End With
            End With
        Next
    End Sub
End Class
