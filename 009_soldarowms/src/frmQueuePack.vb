' Fills drop-down menus with active warehouses whose divisions are destinations of status-6 queue
' entries sourced from the current division, attaching each warehouse object to its menu item's
' Tag.
Imports soldaro.services
Imports soldaro.shop

Public Class frmQueuePack
    Private c_box As Integer = 0

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LoadDevs(mnu As ToolStripDropDownButton)
        Dim filters(1) As String
        filters(0) = "whActive = 1"
        ' Both filters are combined by mdlSQL.GetFilter, and the current division ID is formatted
        ' straight into the subquery.
        filters(1) = String.Format("whID in (select otdWarehouse from [dbo].[WMSQueueIO]" & vbCrLf &
               "inner join Devision on otdID = queueResultDestination" & vbCrLf &
               "where queueSourceWH = {0} and queueStatus = 6)", DevisionServices.CurrentDevision.ID)
        Program.Session.ExecuteReader("select * from warehouse " & mdlSQL.GetFilter(filters) & " order by whName",
            Sub(e)
                If e.IsOk Then
                    ' The menu is cleared only when the query succeeds, so a failed read leaves
                    ' the previous items in place.
                    mnu.DropDownItems.Clear()
                    Do While e.Reader.Read()
                        Dim itm As New pos.Warehouse(e.Reader)
                        With mnu.DropDownItems.Add(itm.Name)
                            .Tag = itm
                        End With
                    Loop
                End If
            End Sub, 60)

    End Sub

    Private Sub btnAddBox_DropDownOpening(sender As Object, e As EventArgs) Handles btnAddBox.DropDownOpening
        ' The menu is rebuilt on every opening, so it reflects the queue's current state.
        LoadDevs(sender)
    End Sub

    Private Sub mnuNoBox_DropDownOpening(sender As Object, e As EventArgs) Handles mnuNoBox.DropDownOpening
        LoadDevs(sender)
    End Sub

    Private Sub LoadItems()

    End Sub
End Class
