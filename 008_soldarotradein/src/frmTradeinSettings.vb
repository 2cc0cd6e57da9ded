''' <summary>
''' Lists the managers who currently hold the Tradein department-head role for active divisions and
''' warehouses, and lets the user tick which of them are stored in TradeinMsgSettings. LoadItems
''' reads the query into c_items as TradeinDirectors objects and adds one grid row per object, with
''' the object kept in the row's Tag. DrawRow fills the cells from that Tag. Clicking a tick cell
''' flips its value, and Save rewrites the table from the ticked rows.
''' </summary>
Public Class frmTradeinSettings
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmTradeinSettings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadItems()
    End Sub
    Private Sub DrawRow(r As Xceed.Grid.DataRow)
        ' The Tag must already hold a TradeinDirectors, so LoadItems sets it before calling this.
        Dim i As TradeinDirectors = CType(r.Tag, TradeinDirectors)
        With r
            .Cells.Item("itmSel").Value = i.selected
            .Cells.Item("itmWarehouse").Value = i.whName
            .Cells.Item("itmDevision").Value = i.devName
            .Cells.Item("itmManager").Value = i.mngName
            .Cells.Item("itmPhone").Value = i.mngPhone
        End With
    End Sub

    Private c_items As New Collection
    Private Sub LoadItems()

        ' The left join makes selected 1 only when a saved row matches warehouse, division and
        ' manager. The date filter keeps only role assignments that cover the moment the query
        ' runs.
        Dim sql = "
            SELECT distinct whID ,whName, devmDeivision, otdName, mngID, mngUID, mngName, mngPhone, case when [timsID] is NULL then 0 else 1 end selected
              FROM [de].[dbo].[DevisionManagers]
              inner Join Managers on  devmManager = mngUID
              inner Join DevisionManagersRoles on devmRole = dmrID
              inner Join Devision on  devmDeivision = otdID and otdActive = 1 
              inner join Warehouse on otdWarehouse = whID and whActive  = 1
			  left join TradeinMsgSettings on whID = [timsWarehouse] and devmDeivision= timsDevision and mngID= [timsManager]
              where dmrID = 39 and  -- руководитель отдела Tradein
             getdate() between devmBegins and devmEnds 
            "

        Dim r = program.Session.ExecuteReader(sql, False, Nothing)
        c_items.Clear()
        Dim i As New TradeinDirectors
        While r.Read
            With i
                .selected = r.Item("selected") = 1
                .devID = r.Item("devmDeivision")
                .devName = r.Item("otdName")

                .whID = r.Item("whID")
                .whName = r.Item("whName")
                .mngID = r.Item("mngID")
                .mngName = r.Item("mngName")
                .mngPhone = r.Item("mngPhone")
                c_items.Add(i)
            End With
            ' A new object is made after each Add; reusing one instance would leave every
            ' collection entry pointing to the last row read.
            i = New TradeinDirectors
        End While
        r.Close()
        ' BeginInit and EndInit bracket the clear and refill, so the grid is rebuilt as one
        ' update.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        GC.Collect()
        Dim row As Xceed.Grid.DataRow

        For Each itm As TradeinDirectors In c_items
            row = grdItems.DataRows.AddNew
            row.Tag = itm
            DrawRow(row)
        Next

        grdItems.EndInit()

    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        ' The whole table is deleted, then one INSERT is added per ticked row, all sent as one
        ' batch. If nothing is ticked, the table ends up empty.
        Dim sql As String = "DELETE FROM [dbo].[TradeinMsgSettings] "
        For Each i As Xceed.Grid.DataRow In grdItems.DataRows
            Dim ti = CType(i.Tag, TradeinDirectors)
            If i.Cells.Item("itmSel").Value Then
                ' сохранить директора
                sql &= vbCrLf & "INSERT INTO [dbo].[TradeinMsgSettings] ([timsWarehouse], [timsDevision] ,[timsManager])" & $" VALUES ({ti.whID}, {ti.devID}, {ti.mngID})"
            End If
        Next
        program.Session.Execute(sql, False, Nothing)
    End Sub

    Private Sub itmSel_Click(sender As Object, e As System.EventArgs) Handles itmSel.Click
        ' Sender is late-bound here, so its Value is read and negated at run time.
        sender.Value = Not sender.Value
    End Sub
End Class
