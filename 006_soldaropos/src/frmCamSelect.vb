''' <summary>
''' A modal picker shows DevisionCams records in a tree grouped by warehouse and then by Devision.
''' SelectCam fills the tree, shows the dialog and returns the chosen record only when it closes
''' with OK. AfterSelect tracks the highlighted leaf in c_selected and enables OK only while a leaf
''' is selected.
''' </summary>
Public Class frmCamSelect
    Public Function SelectCam(cond As String) As DevisionCams
        LoadCams()

        If ShowDialog(PrimaryWindow) = DialogResult.OK Then
            Return c_selected
        End If
        Return Nothing
    End Function

    Private Sub LoadCams()
        ' BuildTree opens a new warehouse or branch node whenever the ID changes. It therefore needs rows
        ' ordered by warehouse and then branch. The inner joins leave out branches that have no
        ' cameras.
        Session.ExecuteReader("select * from Warehouse
inner join Devision on otdWarehouse = whID
inner join DevisionCams dc on dc.devcDevision = otdID
order by whName, otdName, dc.devcGroup, dc.devcTitle", AddressOf BuildTree, 60)
    End Sub
    ''' <summary>
    ''' Holds the record behind the highlighted leaf, and Nothing while a group node is selected.
    ''' </summary>
    Dim c_selected As DevisionCams = Nothing
    Private Sub treeCams_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeCams.AfterSelect
        ' Leaf nodes are recognised by their Tag type; group nodes carry Warehouse or Devision
        ' objects.
        If TypeOf (e.Node.Tag) Is DevisionCams Then
            picPreview.Image = Nothing
            ' The image is cleared first so the previous preview does not linger while the
            ' PictureBox loads the new location.
            picPreview.ImageLocation = DirectCast(e.Node.Tag, DevisionCams).Snapshot
            btnOK.Enabled = True
            c_selected = DirectCast(e.Node.Tag, DevisionCams)
        Else
            picPreview.Image = Nothing
            btnOK.Enabled = False
            c_selected = Nothing
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        DialogResult = DialogResult.OK
        Close()
    End Sub
    ''' <summary>
    ''' Each joined row feeds the Warehouse, Devision and DevisionCams constructors alike. Rows
    ''' (wh1, otd5, A), (wh1, otd5, B), (wh1, otd7, C) give one warehouse node with two children,
    ''' holding A and B under the first and C under the second.
    ''' </summary>
    Private Sub BuildTree(sqlRead As Session.ReaderArgs)
        treeCams.BeginUpdate()
        ' Clearing first means a repeated load does not duplicate nodes, and BeginUpdate holds off
        ' redraws until EndUpdate.
        treeCams.Nodes.Clear()

        Dim lrwh As Warehouse = Nothing
        Dim nrwh As TreeNode = Nothing
        Dim lsot As Devision = Nothing
        Dim nsot As TreeNode = Nothing
        Do While sqlRead.Read
            If lrwh Is Nothing OrElse lrwh.ID <> sqlRead("whID") Then
                lrwh = New Warehouse(sqlRead)
                Dim n As New TreeNode(lrwh.ShotName)
                n.Tag = lrwh
                nrwh = n
                treeCams.Nodes.Add(nrwh)
            End If
            If lsot Is Nothing OrElse lsot.ID <> sqlRead("otdID") Then
                lsot = New Devision(sqlRead)
                Dim n As New TreeNode(lsot.Name)
                n.Tag = lsot
                nsot = n
                nrwh.Nodes.Add(nsot)
            End If

            Dim cam As New DevisionCams(sqlRead)
            nsot.Nodes.Add(cam.Title).Tag = cam
        Loop

        treeCams.EndUpdate()
    End Sub
End Class
