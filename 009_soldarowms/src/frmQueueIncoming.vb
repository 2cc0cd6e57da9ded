' Shows a tree of towns, warehouses and divisions and uses it to drive a queue control in input
' mode. DoCollect builds the tree, sets the queue's mode and status, loads the items and only then
' clears c_loading. Node clicks change the queue's source, and the radio buttons change its
' status; each reloads the queue once loading is done.
Imports soldaro.shop
Imports soldaro.services

Public Class frmQueueIncoming
    ''' <summary>
    ''' Stays True until DoCollect finishes its first load, so event handlers skip reloading before
    ''' then.
    ''' </summary>
    Private c_loading As Boolean = True

    Public Sub DoCollect()
        BuildTree()
        ctrlQueue.SetMode(ctrlQueueEntry.QueueModes.qmInput)
        ctrlQueue.SwitchStatus(4)
        ctrlQueue.LoadItems()
        c_loading = False
    End Sub

    Private Sub BuildTree()
        ' Excludes the warehouse of the current division from the tree.
        Dim filter As String() = {"whID <> " & DevisionServices.CurrentDevision.Warehouse, ""}
        ' Only warehouses with an active division whose otdType is not 2 are returned, sorted by
        ' town and then warehouse, so matching rows arrive next to each other.
        Dim data As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[Warehouse] 
                                                                        inner join Towns on townID = whTown
                                                                        inner join Devision on otdWarehouse = whID and otdActive = 1 and otdType <> 2
                                                                       " & mdlSQL.GetFilter(filter) & " order by townOrder, townID, [whShotName], whID, otdName", True, Nothing)
        Dim nodeTown As TreeNode = Nothing
        ' Starts at -1 so the first row always creates a town node.
        Dim townID As Integer = -1

        Dim nodeWh As TreeNode = Nothing
        Dim whID As Integer = 0

        treeObjects.BeginUpdate()
        Do While data.Read
            ' A new town node is made only when townID changes, which depends on the sort order.
            If data("townID") <> townID Then
                townID = data("townID")
                Dim town As Towns = New Towns(data)
                Dim n As New TreeNode(town.Title)
                n.Tag = town
                nodeTown = n
                treeObjects.Nodes.Add(nodeTown)
            End If
            ' Warehouse nodes go under the latest town node.
            If whID <> data("whID") Then
                whID = data("whID")
                Dim wh As pos.Warehouse = New pos.Warehouse(data)
                Dim n As New TreeNode(data("whName"))
                n.Tag = wh
                nodeWh = n
                nodeTown.Nodes.Add(nodeWh)
            End If
            Dim devisionItem As Devision = New Devision(data)
            ' Each row adds one division leaf under the current warehouse.
            nodeWh.Nodes.Add(devisionItem.Name).Tag = devisionItem
        Loop
        data.Close()
        treeObjects.EndUpdate()
    End Sub

    ''' <summary>
    ''' Towns select their warehouses through a subquery, warehouses select their own ID, and
    ''' divisions limit the source divisions. Other tags return without reloading, and a click on
    ''' empty space clears the source.
    ''' </summary>
    Private Sub treeObjects_MouseUp(sender As Object, e As MouseEventArgs) Handles treeObjects.MouseUp
        Dim node As TreeNode = treeObjects.GetNodeAt(e.X, e.Y)
        If Not (node Is Nothing) Then
            If TypeOf node.Tag Is Towns Then
                ctrlQueue.SetLoadingSource("select whID from [dbo].[Warehouse] where [whTown] = " & node.Tag.ID)
            ElseIf TypeOf node.Tag Is pos.Warehouse Then
                ctrlQueue.SetLoadingSource(node.Tag.ID)
            ElseIf TypeOf node.Tag Is Devision Then
                ctrlQueue.SetAllowedSourceDevisions(node.Tag.ID)
            Else
                Return
            End If
        Else
            ctrlQueue.SetLoadingSource("")
        End If
        If c_loading Then Return
        ctrlQueue.LoadItems()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub rbtTransfer_CheckedChanged(sender As Object, e As EventArgs) Handles rbtComplete.CheckedChanged, rbtReturn.CheckedChanged, rbtAll.CheckedChanged, rbtTransfer.CheckedChanged
        ' Both the cleared and the newly checked button raise this event; only the checked one
        ' acts, passing its Tag as the status.
        If sender.Checked = False Then Return
        If c_loading Then Return
        ctrlQueue.SwitchStatus(sender.Tag)
        ctrlQueue.LoadItems()

    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ctrlQueue.LoadItems()
    End Sub
End Class
