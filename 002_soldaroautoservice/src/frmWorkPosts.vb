' Lets the user browse and edit work posts by division. On load it builds a tree of warehouses,
' with each warehouse holding its divisions. Selecting a division node loads that division's posts
' into the grid and enables adding. The selected division is kept in c_dev, which both the add and
' edit paths use to reload the grid after frmWorkPost.Edit returns True.
Imports soldaro.services
Imports soldaro.shop
Imports soldaro.pos
Imports soldaro.exceed

Public Class frmWorkPosts
    ''' <summary>
    ''' Stays Nothing until a division is first selected, and only LoadItems sets it.
    ''' </summary>
    Dim c_dev As shop.Devision = Nothing

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub btnAddPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPost.Click
        If (c_dev Is Nothing) Then
            Return
        End If

        Dim post As New WorkPost(0, Nothing)
        post.Devision = c_dev.ID

        Dim frm As New frmWorkPost()
        If (frm.Edit(post) = True) Then
            LoadItems(c_dev)
        End If
    End Sub

    Private Sub BuildTree()
        ' Rows are ordered by warehouse, so all of a warehouse's divisions arrive consecutively,
        ' and the loop relies on that to group them under one node.
        Dim qr As SessionReader = PublicData.Session.ExecuteReader("select * from [dbo].[Warehouse]  inner join [dbo].[Devision] on otdWarehouse = whID  order by [whShotName], otdName", True, Nothing)

        Dim pwh As TreeNode = Nothing
        Dim whID As Integer = 0
        Do Until (qr.Read() = False)
            ' A changed whID means the previous warehouse node is complete, so it is added to the
            ' tree before a new one starts; rows A/d1, A/d2, B/d1 give node A with two children,
            ' added when B appears.
            If (qr.Item("whID") <> whID) Then
                whID = CInt(qr.Item("whID"))
                If (Not pwh Is Nothing) Then
                    treeDevs.Nodes.Add(pwh)
                End If

                Dim cwh As Warehouse = New Warehouse(qr)
                Dim whNode As New TreeNode(CStr(qr.Item("whName")))
                whNode.Tag = cwh
                pwh = whNode
            End If

            Dim odv As New shop.Devision(qr)
            Dim node As New TreeNode(odv.Name)
            node.Tag = odv

            pwh.Nodes.Add(node)
        Loop
        qr.Close()

        ' The last warehouse node is never added inside the loop, so it is added here.
        If (Not pwh Is Nothing) Then
            treeDevs.Nodes.Add(pwh)
        End If
    End Sub

    Private Sub frmWorkPosts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BuildTree()
    End Sub

    Private Sub LoadItems(ByVal dev As shop.Devision)
        c_dev = dev

        Dim qr As SessionReader = PublicData.Session.ExecuteReader(String.Format("select * from [dbo].[WorkPost] where wpsDevision = {0} order by wpsTitle", dev.ID), False, Nothing)

        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Do Until (qr.Read() = False)
            Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
            ' The Tag holds wpsID, which EditPost reads back to open the post.
            row.Tag = qr.Item("wpsID")
            row.Cells.Item("itmTitle").Value = CStr(qr.Item("wpsTitle"))
            row.EndEdit()
        Loop
        qr.Close()
        grdItems.EndInit()
    End Sub

    Private Sub treeDevs_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeDevs.AfterSelect
        ' Selecting a warehouse node only disables adding; the grid and c_dev keep the previous
        ' division's posts.
        btnAddPost.Enabled = False
        If (Not e.Node Is Nothing AndAlso TypeOf (e.Node.Tag) Is shop.Devision) Then
            btnAddPost.Enabled = True
            LoadItems(DirectCast(e.Node.Tag, shop.Devision))
        End If
    End Sub

    Private Sub EditPost(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick
        ' The cell's ParentRow.Tag is the wpsID stored by LoadItems.
        Dim post As New WorkPost(CInt(sender.ParentRow.Tag), Nothing)
        Dim frm As New frmWorkPost()
        If (frm.Edit(post) = True) Then
            LoadItems(c_dev)
        End If
    End Sub
End Class
