' Shows the output (shipping) queue for the current division's warehouse, with a tree of the other
' destination warehouses to filter it. The Load handler builds the tree, prepares the queue and
' configures ctrlQueue, then clears c_loading. After that, each filter change (status radio
' buttons, a tree click) and the Refresh button call QueueServices.PrepareQueueToLoading for the
' current warehouse and then ctrlQueue.LoadItems. The tree selection narrows the queue by town,
' warehouse or division.
Imports soldaro.pos.GlobalBarcode
Imports soldaro.shop
Imports soldaro.services.mdlSQL
Imports soldaro.wms.ext
Imports soldaro.services
Imports soldaro.services.Reporting
Imports soldaro.exceed

Public Class frmOutput

    Private Delegate Sub OnBarcodeCallback(ByVal bd As BarcodeDataEventArgs)
    ''' <summary>
    ''' Stays True until frmOutput_Load finishes, so status or tree events raised during setup only
    ''' set the filter and skip the reload.
    ''' </summary>
    Dim c_loading As Boolean = True

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Re-invokes itself on the UI thread when called from another thread. On the UI thread it
    ''' returns without acting on the barcode.
    ''' </summary>
    Public Sub OnBarcode(ByVal bd As BarcodeDataEventArgs)
        If (Me.InvokeRequired) Then
            Dim cb As OnBarcodeCallback = New OnBarcodeCallback(AddressOf OnBarcode)
            Me.Invoke(cb, New Object() {bd})
        Else
            Return
        End If
        Return
    End Sub

    Private Sub frmOutput_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The tree is built before the queue is set up. While BeginUpdate is in effect, SetMode
        ' and OnlyWorked are applied together, and EndUpdate(True) then takes effect.
        BuildTree()
        QueueServices.PrepareQueueToLoading(DevisionServices.CurrentDevision.Warehouse)
        ctrlQueue.BeginUpdate()
        ctrlQueue.SetMode(ctrlQueueEntry.QueueModes.qmOutput)
        ctrlQueue.OnlyWorked(True)
        ctrlQueue.EndUpdate(True)
        c_loading = False
    End Sub

    Private Sub BuildTree()
        ' Leaves out the current division's own warehouse. The second, empty entry is passed to
        ' GetFilter as well.
        Dim parts As String() = {"whID <> " & DevisionServices.CurrentDevision.Warehouse, ""}
        ' The ordering keeps rows of one town, and then of one warehouse, next to each other,
        ' which the change checks in the loop rely on.
        Dim rdr As services.SessionReader = Session.ExecuteReader("select * from [dbo].[Warehouse] 
                                                                        inner join Towns on townID = whTown
                                                                        inner join Devision on otdWarehouse = whID and otdActive = 1 and otdType <> 2
                                                                       " & GetFilter(parts) & " order by townOrder, townID, [whShotName], whID, otdName", True, Nothing)
        Dim CurrentCity As TreeNode = Nothing
        Dim cityID As Integer = -1
        Dim CurrentWarehouse As TreeNode = Nothing
        Dim warehouseID As Integer = 0
        Me.treeObjects.BeginUpdate()
        Do While rdr.Read
            ' Groups by change of ID. For example, rows (town 1, wh 5, A), (1, 5, B), (1, 7, C)
            ' give one town node holding warehouse 5 with A and B, and warehouse 7 with C.
            If (rdr.Item("townID") <> cityID) Then
                cityID = rdr.Item("townID")
                Dim _city As New Towns(rdr)
                Dim newNode As New TreeNode(_city.Title)
                newNode.Tag = _city
                CurrentCity = newNode
                treeObjects.Nodes.Add(CurrentCity)
            End If
            If (warehouseID <> rdr.Item("whID")) Then
                warehouseID = rdr.Item("whID")
                Dim _warehouse As New pos.Warehouse(rdr)
                Dim newNode As New TreeNode(rdr.Item("whName"))
                newNode.Tag = _warehouse
                CurrentWarehouse = newNode
                CurrentCity.Nodes.Add(CurrentWarehouse)
            End If
            Dim _deviaton As New Devision(rdr)
            ' Each row adds one division leaf under the warehouse node that is current at that
            ' point.
            CurrentWarehouse.Nodes.Add(_deviaton.Name).Tag = _deviaton

        Loop
        rdr.Close()
        treeObjects.EndUpdate()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        QueueServices.PrepareQueueToLoading(DevisionServices.CurrentDevision.Warehouse)
        ctrlQueue.LoadItems()

    End Sub

    Private Sub btnPrintQueue_Click(sender As Object, e As EventArgs)
        Dim frmRpt As New frmReport()
        Dim params As New Collection
        ' The queue's current filter is passed to the report as its "filter" parameter, so the
        ' printout matches the on-screen list.
        params.Add(New frmReport.ReportSettings.ReportParams("filter", ctrlQueue.GetFilter))
        With frmRpt
            .LoadReport(".\reports\rptWMSQueueCollect.rpt", Session, params)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub rbtTransfer_CheckedChanged(sender As Object, e As EventArgs) Handles rbtTransfer.CheckedChanged, rbtLoaded.CheckedChanged, _
        rbtCollecting.CheckedChanged, rbtCollected.CheckedChanged, rbtUnCollected.CheckedChanged, rbtDelivered.CheckedChanged, rbtReturned.CheckedChanged
        ' CheckedChanged fires for both the button being cleared and the one being set. Only the
        ' newly checked one continues.
        If sender.Checked = False Then
            Return
        End If
        ' A button with no Tag switches to status 1. Otherwise the Tag's value is the status.
        If sender.Tag Is Nothing Then
            ctrlQueue.SwitchStatus(1)
        Else
            ctrlQueue.SwitchStatus(sender.Tag)
        End If
        If c_loading Then
            Return
        End If
        QueueServices.PrepareQueueToLoading(DevisionServices.CurrentDevision.Warehouse)
        ctrlQueue.LoadItems()
    End Sub

    Private Sub treeObjects_MouseUp(sender As Object, e As MouseEventArgs) Handles treeObjects.MouseUp
        ' A click on a town limits destinations to a subquery of that town's warehouse IDs. A
        ' click on a warehouse limits them to its ID, and a division limits by division.
        Dim curNode As TreeNode = treeObjects.GetNodeAt(e.X, e.Y)
        If Not curNode Is Nothing Then
            If TypeOf (curNode.Tag) Is Towns Then
                ctrlQueue.SetAllowedDestinations("select whID from [dbo].[Warehouse] where [whTown] = " & curNode.Tag.ID)
            ElseIf (TypeOf (curNode.Tag) Is pos.Warehouse) Then
                ctrlQueue.SetAllowedDestinations(curNode.Tag.ID)
            ElseIf (TypeOf (curNode.Tag) Is Devision) Then
                ctrlQueue.SetAllowedDestinationDevisions(curNode.Tag.ID)
            Else
                ' A node holding any other tag leaves the filter unchanged and does not reload.
                Return
            End If
        Else
            ' A click on blank space passes an empty string to SetAllowedDestinations, then
            ' reloads as usual.
            ctrlQueue.SetAllowedDestinations("")
        End If
        If c_loading Then
            Return
        End If
        QueueServices.PrepareQueueToLoading(DevisionServices.CurrentDevision.Warehouse)
        ctrlQueue.LoadItems()
    End Sub
End Class
