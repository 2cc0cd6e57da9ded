' A dialog that lets the user pick a work post from a tree of warehouses, their divisions and the
' posts in each division. SelectPost stores one filter condition and rebuilds the tree from a
' single joined query. It then shows the form modally over the primary window. It returns the post
' picked by double-click, or Nothing if the dialog closes any other way.
Imports soldaro.shop

Public Class frmWorkPostsSelect
    Private c_selected As WorkPost
    Private c_filter() As String = {}

    Public Function SelectPost(ByVal condition As String) As WorkPost
        ' The condition replaces any earlier filter, so each call lists only the rows matching its
        ' own condition.
        Me.c_filter = New String() {condition}
        LoadPosts()

        If Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return ( c_selected )
        End If

        Return (Nothing)
    End Function

    Private Sub LoadPosts()
        Dim reader As services.SessionReader
        reader = PublicData.Session.ExecuteReader( _
         "select * from Warehouse" & vbCrLf & _
         "inner join Devision on otdWarehouse = whID" & vbCrLf & _
         "inner join WorkPost wp on wp.wpsDevision = otdID" & vbCrLf & _
         mdlSQL.GetFilter(c_filter) & vbCrLf & _
         "order by whName, whID, otdName, otdID, wp.wpsTitle", False, Nothing)

        Dim currentWh As Warehouse = Nothing
        Dim currentWhNode As TreeNode = Nothing
        Dim currentDev As Devision = Nothing
        Dim currentDevNode As TreeNode = Nothing

        Me.treePosts.BeginUpdate()
        Me.treePosts.Nodes.Clear()

        ' Grouping depends on the ORDER BY: a warehouse or division node is created only when its
        ' ID differs from the previous row's, so rows of one group must be adjacent. Sorting by
        ' whID after whName keeps two warehouses that share a name apart.
        While (reader.Read())
            If (currentWh Is Nothing OrElse currentWh.ID <> reader.Item("whID")) Then
                currentWh = New Warehouse(reader)
                currentWhNode = New TreeNode(currentWh.ShotName)
                currentWhNode.Tag = currentWh
                Me.treePosts.Nodes.Add(currentWhNode)
            End If

            If (currentDev Is Nothing OrElse (currentDev.ID <> reader.Item("otdID"))) Then
                currentDev = New Devision(reader)
                currentDevNode = New TreeNode(currentDev.Name)
                currentDevNode.Tag = currentDev
                currentWhNode.Nodes.Add(currentDevNode)
            End If

            ' Each row yields exactly one post leaf. The Warehouse, Devision and WorkPost objects
            ' are all built from the same joined reader row.
            Dim post As New WorkPost(reader)
            Dim node As TreeNode = currentDevNode.Nodes.Add(post.Title)
            node.Tag = (post)
        End While

        reader.Close()
        Me.treePosts.ExpandAll()
        Me.treePosts.EndUpdate()

    End Sub

    Private Sub treePosts_NodeMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles treePosts.NodeMouseDoubleClick
        ' Double-clicking a warehouse or division node does nothing; only a post leaf closes the
        ' dialog with OK.
        If (Not e.Node.Tag Is Nothing AndAlso TypeOf e.Node.Tag Is WorkPost) Then
            Me.c_selected = e.Node.Tag
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub
End Class
