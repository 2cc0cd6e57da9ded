' Fills a grid with the ware movements tied to one link key, then shows the form as a modal dialog
' over the primary window. ShowMovings runs one joined query, adds one grid row per record, closes
' the reader, and only then opens the dialog.
Imports soldaro.services

Public Class frmOrderContextShowWareMovings

    Public Sub ShowMovings(ByVal link As Guid)
        ' The joins add the good, division and warehouse names to each movement, and rows come
        ' back sorted by good name.
        Dim rdr = Program.Session.ExecuteReader("select * from WareIO" & vbCrLf &
                                                "inner join Goods on tvCode = [wioGood]" & vbCrLf &
                                                "inner join Devision on otdID = wioDevision" & vbCrLf &
                                                "inner join Warehouse on whID = otdWarehouse" & vbCrLf &
                                                "where wioLink = '" & link.ToString() & "' order by tvName", False, Nothing)

        Try
        While rdr.Read()
            Dim rw = grdItems.DataRows.AddNew()
            rw.Cells("itmCode").Value = CType(rdr("tvCode"), Integer)
            rw.Cells("itmName").Value = CType(rdr("tvName"), String)
            rw.Cells("itmCount").Value = CType(rdr("wioCount"), Double)
            rw.Cells("itmPrice").Value = CType(rdr("wioPrice"), Double)
            ' Each row's sum is price times count, so a price of 2.5 and a count of 4 gives 10.
            rw.Cells("itmSum").Value = CType(rdr("wioPrice") * rdr("wioCount"), Double)
            rw.Cells("itmDevision").Value = CType(rdr("whName"), String)
            rw.Cells("itmOtd").Value = CType(rdr("otdName"), String)
            rw.EndEdit()
        End While
        Finally
            ' Closing the reader here means it is released even when a cast in the loop throws.
            rdr.Close()
        End Try

        Me.ShowDialog(soldaro.pos.Program.PrimaryWindow)
    End Sub

End Class
