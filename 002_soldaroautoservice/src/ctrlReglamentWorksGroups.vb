' Shows one reglament's groups as a tree and lets the user add, rename and delete them from a
' context menu. LoadGroups reads the groups once into c_groups and builds the tree by matching
' each group's Parent to a node's group ID, and later edits update both the list and the tree.
' Left clicks store the selection and raise GroupChanged, and double clicks raise SelectGroup. The
' menu's Tag carries the right-clicked node to the button handlers.
Imports soldaro.services

Public Class ctrlReglamentWorksGroups
  Private c_groups As New List(Of WorkReglamentGroups)
  Private c_reglamentid As Integer = 0
  Private c_selected As WorkReglamentGroups = Nothing


  Public Sub LoadGroups(ByVal regid As Integer)
    c_reglamentid = regid
    c_groups.Clear()

    ' Sorting by parent and then by name makes siblings appear alphabetically, because nodes are
    ' added in list order.
    Dim rd As SessionReader = PublicData.Session.ExecuteReader(String.Format("select * from [dbo].[WorkReglamentGroups] where wrgReglament = {0} order by wrgParent, wrgName", c_reglamentid), False, Nothing)

    While rd.Read()
      c_groups.Add(New WorkReglamentGroups(rd))
    End While

    rd.Close()

    treeCats.BeginUpdate()
    treeCats.Nodes.Clear()
    ' A fixed first root node is tagged with a placeholder group built from 0 rather than from a
    ' database row.
    Dim ndx As TreeNode = treeCats.Nodes.Add("Без группы")
    ndx.Tag = New WorkReglamentGroups(0, Nothing)

    For Each gi In (From g As WorkReglamentGroups In c_groups Where g.Parent = 0)
      Dim ni As TreeNode = treeCats.Nodes.Add(gi.Name)
      ni.Tag = gi
      LoadGroups(ni)
    Next

    treeCats.EndUpdate()
  End Sub

  Private Sub LoadGroups(ByVal n As TreeNode)
    ' The tree is built recursively. For example, group 5 with Parent 0 sits at the root, group 9
    ' with Parent 5 goes under it, and group 12 with Parent 9 goes under that. A group whose
    ' Parent matches no loaded ID never appears.
    For Each gi In (From g As WorkReglamentGroups In c_groups Where g.Parent = DirectCast(n.Tag, WorkReglamentGroups).ID)
      Dim ni As TreeNode = n.Nodes.Add(gi.Name)
      ni.Tag = gi
      LoadGroups(ni)
    Next
  End Sub


#Region " GroupChanged event "
  Public Event GroupChanged(ByVal ng As WorkReglamentGroups)
#End Region

#Region " MouseUp event "
  Private Sub treeCats_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles treeCats.MouseUp
    Dim n As TreeNode = treeCats.GetNodeAt(e.X, e.Y)
    treeCats.SelectedNode = n

    If e.Button = Windows.Forms.MouseButtons.Right Then
      btnGroupDelete.Enabled = False
      btnChangeGroup.Enabled = False

      If Not (n Is Nothing) Then
        ' Rename and delete stay disabled for empty space and for nodes whose group ID is not
        ' positive.
        If n.Tag.ID > 0 Then
          btnGroupDelete.Enabled = True
          btnChangeGroup.Enabled = True
        End If
      End If

      Dim loc As Point = Cursor.Position
      With ctxGroups
        .Tag = n
        .Show(loc)
      End With
    ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
      If n Is Nothing Then
        c_selected = Nothing
        ' Clicking empty space clears the selection and raises GroupChanged with Nothing.
        RaiseEvent GroupChanged(Nothing)
      Else
        c_selected = n.Tag
        RaiseEvent GroupChanged(n.Tag)
      End If
    End If
  End Sub
#End Region

#Region " btnGroupAdd.Click event "
  Private Sub btnGroupAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGroupAdd.Click
    Dim ng As New WorkReglamentGroups(0, Nothing) With {.Reglament = c_reglamentid}

    If ctxGroups.Tag Is Nothing Then
      ng.Parent = 0
    Else
      ' The new group's parent is the right-clicked node's group ID, read through late binding on
      ' the menu's Tag.
      ng.Parent = ctxGroups.Tag.Tag.ID
    End If

    If ng.Edit() Then
      Dim ni As TreeNode

      If ctxGroups.Tag Is Nothing Then
        ni = treeCats.Nodes.Add(ng.Name)
      Else
        ' Under a node with a non-positive ID, such as the placeholder, the new group is placed at
        ' root level.
        If ctxGroups.Tag.Tag.ID > 0 Then
          ni = ctxGroups.Tag.Nodes.Add(ng.Name)
        Else
          ni = treeCats.Nodes.Add(ng.Name)
        End If
      End If

      ni.Tag = ng
      c_groups.Add(ng)
      treeCats.SelectedNode = ni
    End If
  End Sub
#End Region


  Private Sub ctrlReglamentWorksGroups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    TreeViewEx.AttachHighlighter(treeCats)
  End Sub

  Public ReadOnly Property SelectedGroup() As WorkReglamentGroups
    Get
      Return c_selected
    End Get
  End Property


#Region " SelectGroup event "
  Public Event SelectGroup(ByVal g As WorkReglamentGroups)

  Private Sub treeCats_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles treeCats.NodeMouseDoubleClick
    RaiseEvent SelectGroup(e.Node.Tag)
  End Sub
#End Region


#Region " Delete "
  Private Sub btnGroupDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGroupDelete.Click
    If Not taa.ui.UI.Question("Вы действительно хотите удалить выбранную категорию?", Nothing) Then Return

    Dim wg As WorkReglamentGroups = ctxGroups.Tag.Tag

    ' Children are counted from c_groups rather than the database, so this check depends on the
    ' list being kept in step.
    Dim c As Integer = (From gi As WorkReglamentGroups In c_groups Where gi.Parent = wg.ID).Count()
    If c > 0 Then
      taa.ui.UI.Warning("В группе имеются вложеные группы, необходимо удалить сначала их", Nothing)
    Else
      PublicData.Session.Execute(String.Format("delete from [dbo].[WorkReglamentGroups] where [wrgID] = {0}", wg.ID), False, Nothing)
      ' The node and the list entry are removed only when the session reports no exception, so a
      ' failed delete leaves the tree as it was.
      If PublicData.Session.LastException Is Nothing Then
        DirectCast(ctxGroups.Tag, TreeNode).Remove()
        c_groups.Remove(wg)
      Else
        taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
      End If
    End If
  End Sub
#End Region

#Region " Change "
  Private Sub btnChangeGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangeGroup.Click
    Dim wg As WorkReglamentGroups = ctxGroups.Tag.Tag

    ' Only the node text is refreshed, since the parent is not edited here.
    If wg.Edit() Then
      DirectCast(ctxGroups.Tag, TreeNode).Text = wg.Name
    End If
  End Sub
#End Region

End Class
