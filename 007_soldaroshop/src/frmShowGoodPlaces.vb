''' <summary>
''' Lists the shelf places assigned to one good within the current division's warehouse, then shows
''' them in a modal grid. ShowPlaces joins PlaceAssign to the shelf, to the shelf's parent section
''' and to Devision. It adds one grid row per record, ordered by division, section and shelf, and
''' closes the reader before the dialog opens.
''' </summary>
Public Class frmShowGoodPlaces
    Public Sub ShowPlaces(ByVal goodid As Integer)
        ' Rows are limited to the given good and to divisions whose warehouse matches
        ' DevisionServices.CurrentDevision.Warehouse.
        With Program.Session.ExecuteReader("select otdName, sec.plcTitle as [section], polka.plcTitle as [polka] from PlaceAssign" & vbNewLine &
                                           "inner join Places polka on polka.plcID = gplPlace" & vbNewLine &
                                           "inner join Places sec on sec.plcID = polka.plcParent" & vbNewLine &
                                           "inner join Devision on otdID = sec.plcDevision" & vbNewLine &
                                           "where gplGood = " & goodid & " and otdWarehouse = " & DevisionServices.CurrentDevision.Warehouse & vbNewLine &
                                           "order by otdName, sec.plcTitle, polka.plcTitle", False, Nothing)
            Try
            Do While .Read()
                Dim itm As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
                itm.Cells("itmDevision").Value = CStr(.Item("otdName"))
                itm.Cells("itmSection").Value = CInt(.Item("section"))
                itm.Cells("itmPolka").Value = CInt(.Item("polka"))
                itm.EndEdit()
            Loop
            Finally
            ' The reader is closed even if a read or conversion inside the loop throws.
            .Close()
            End Try
        End With

        ' The dialog opens only after the grid is filled, and still opens with an empty grid when
        ' no rows matched.
        Me.ShowDialog(soldaro.pos.Program.PrimaryWindow)
    End Sub
End Class
