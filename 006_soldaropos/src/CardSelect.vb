Imports soldaro.services
Imports soldaro.services.mdlSQL
Imports Xceed.Grid

''' <summary>
''' Lists cards in a grid filtered by search text and reports which card the user picks. DoSearch
''' turns the text into one condition over warehouse name, card ID, card number, client name and
''' phone, stores it in the filter array, and reloads the grid from dbo.card_List ordered by card
''' ID. Double-clicking any of seven cells raises CardSelected with the card ID kept in the row's
''' Tag.
''' </summary>
Public Class CardSelect

    Private c_filter() As String = {""}

    Private Sub SetFilter()
    End Sub

    Public Sub DoSearch(text As String)
        c_filter(0) = GetSearchConditionByMultyField(text, "whName,cardID,cardNumber,clName,clPhone")
        LoadItems()
    End Sub

    Private Sub LoadItems()
        SetFilter()
        Dim reader As SessionReader = Program.Session.ExecuteReader("select * from dbo.card_List " & GetFilter(c_filter) & " order by cardID", False, Nothing)

        grdItems.BeginInit()
        Try
        grdItems.DataRows.Clear()
        While reader.Read
            Dim dr As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            ' SelectIt reads this stored card ID back when a cell in the row is double-clicked.
            CType(dr, Xceed.Grid.GridElement).Tag = reader("cardID")
            dr.Cells.Item("itmID").Value = CType(reader("cardID"), Int32)
            ' Card numbers of zero or less leave the cell blank, as do zero balances below.
            If reader("cardNumber") > 0 Then dr.Cells.Item("itmNumber").Value = CType(reader("cardNumber"), Int32)
            If Not IsDBNull(reader("whID")) Then dr.Cells("itmDev").Value = CType(reader("whName"), String)
            dr.Cells("itmClient").Value = CType(reader("clName"), String)
            dr.Cells("itmPhone").Value = CType(reader("clPhone"), String)
            If reader("balance") <> 0 Then dr.Cells("itmFree").Value = CType(reader("balance"), Double)
            If reader("current") <> 0 Then dr.Cells("itmBalanceCur").Value = CType(reader("current"), Double)
            dr.EndEdit()
        End While
        Finally
        ' Runs even if a read fails, so the reader is closed and the grid leaves init mode.
        reader.Close()
        grdItems.EndInit()
        End Try
    End Sub

    Public Event CardSelected(sender As Object, cardid As Int32)

    Private Sub SelectIt(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column17.DoubleClick
        RaiseEvent CardSelected(Me, CType(sender.ParentRow.Tag, Int32))
    End Sub

End Class
