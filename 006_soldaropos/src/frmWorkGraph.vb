' Shows warehouses, their active divisions and the divisions' worker managers as a three-level
' tree, and uses the selected node to drive ctrlList. On load the form attaches a highlighter,
' sets the list scope to 0 and then fills the tree from one ordered query. Selecting a division or
' manager node switches the list's scope and object ID, and any other node sets the ID to 0.
Imports DevExpress.XtraBars
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports soldaro.services

Public Class frmWorkGraph
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub BuildTree()
        ' The query returns only divisions the current login holds one of the listed roles for
        ' within the date range, or every division for 'sa'. Sorting by warehouse and then
        ' division keeps each group's rows adjacent, and the grouping loop below depends on that.
        Dim rdr As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[Warehouse] 
                                                                       inner join [dbo].[Devision] on otdWarehouse = whID
                                                                       inner join Managers on [mngOtdel] = otdID and [mngIsWorker] = 1
                                                                       where otdActive = 1 and (otdID in (select [devmDeivision] from [dbo].[DevisionManagers] where [devmRole] in (18, 33, 24, 1, 9, 11, 14, 22) and [devmManager] = suser_sname() and getdate() between [devmBegins] and [devmEnds]) or suser_sname() = 'sa')
                                                                       order by [whShotName], whID, otdName, otdID, mngName", True, Nothing)
        Dim n As TreeNode = Nothing
        ' The starting value 0 makes the first row open new warehouse and division nodes, as long
        ' as no ID is 0.
        Dim etalonWID As Integer = 0
        Dim etalonOTDID As Integer = 0
        Dim n_OTD As TreeNode = Nothing
        While (rdr.Read)
            If rdr("whID") <> etalonWID Then
                etalonWID = rdr("whID")
                Dim wh As Warehouse = New Warehouse(rdr)
                Dim nn_wh As TreeNode = New TreeNode(CStr(rdr("whName")))
                nn_wh.Tag = wh
                n = nn_wh
                treeDevisions.Nodes.Add(n)
            End If
            ' A division node is always added under the latest warehouse node n, so a division
            ' whose rows were not contiguous would appear twice.
            If rdr("otdID") <> etalonOTDID Then
                etalonOTDID = rdr("otdID")
                Dim otd As Devision = New Devision(rdr)
                Dim nn As TreeNode = New TreeNode(otd.Name)
                nn.Tag = otd
                n_OTD = nn
                n.Nodes.Add(n_OTD)
            End If
            ' Every row adds one manager leaf, because the join keeps only managers with
            ' mngIsWorker = 1.
            Dim m As Manager = New Manager(rdr)
            Dim nn_mng As TreeNode = New TreeNode(m.Name)
            nn_mng.Tag = m
            n_OTD.Nodes.Add(nn_mng)
        End While
        rdr.Close()
    End Sub

    Private Sub frmWorkGraph_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TreeViewEx.AttachHighlighter(treeDevisions)
        ctrlList.SetScope(0)
        BuildTree()
    End Sub

    Private Sub treeDevisions_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeDevisions.AfterSelect
        If TypeOf e.Node.Tag Is Devision Then
            Dim otd As Devision = CType(e.Node.Tag, Devision)
            ' Scope 0 goes with a division ID and scope 1 with a manager ID. A warehouse node
            ' leaves the scope unchanged and sets the ID to 0.
            ctrlList.SetScope(0)
            ctrlList.SetObjectID(otd.ID)
        ElseIf TypeOf e.Node.Tag Is Manager Then
            Dim mng As Manager = CType(e.Node.Tag, Manager)
            ctrlList.SetScope(1)
            ctrlList.SetObjectID(mng.ID)
        Else
            ctrlList.SetObjectID(0)
        End If
    End Sub
End Class
