''' <summary>The materials dictionary: folders (MaterialFolders) on the left, the folder's materials on the right; add and edit both.</summary>
Public Class ctrlMaterials
    Inherits UserControl
    ''' <summary>
    ''' HideSelection False keeps the chosen folder highlighted while the focus is in the grid. The
    ''' grid's contents depend on that folder.
    ''' </summary>
    Private ReadOnly treeFolders As New TreeView With {.Dock = DockStyle.Left, .Width = 240, .HideSelection = False}
    Private ReadOnly grdItems As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Private ReadOnly tools As New ToolStrip

    Public Sub New()
        ' Each grid row also carries its Materials object in Tag, which LoadItems sets. A double
        ' click hands that object straight to EditMaterial.
        grdItems.Columns.Add("itmArt", "Артикул") : grdItems.Columns.Add("itmTitle", "Наименование")
        grdItems.Columns.Add("itmPrice", "Цена") : grdItems.Columns.Add("itmSalePrice", "Цена продажи")
        tools.Items.Add("Новая папка", Nothing, Sub()
                                                    ' A new folder starts with ID 0 under the selected
                                                    ' folder, or under 0 (the top level) when nothing is
                                                    ' selected. A successful Edit rebuilds the whole
                                                    ' tree through Init.
                                                    Dim f As New MaterialFolders(0, Nothing) With {.Parent = SelectedFolder}
                                                    If f.Edit() Then Init()
                                                End Sub)
        ' A new material is placed in the selected folder. EditMaterial reloads the grid only if
        ' the editor reports a save.
        tools.Items.Add("Новый материал", Nothing, Sub() EditMaterial(New Materials(0, Nothing) With {.Group = SelectedFolder}))
        ' Docking lays out the last-added control first. So the toolbar takes the top, the tree
        ' the left edge, the splitter sits to its right, and the grid fills the rest.
        Controls.AddRange({grdItems, New Splitter With {.Dock = DockStyle.Left}, treeFolders, tools})
        AddHandler treeFolders.AfterSelect, Sub() LoadItems()
        ' The node's Tag is the MaterialFolders object that AddNodes attached.
        AddHandler treeFolders.NodeMouseDoubleClick, Sub(s, e) If CType(e.Node.Tag, MaterialFolders).Edit() Then Init()
        ' RowIndex is -1 on the header row, which opens nothing.
        AddHandler grdItems.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then EditMaterial(grdItems.Rows(e.RowIndex).Tag)
    End Sub

    Private ReadOnly Property SelectedFolder As Integer
        Get
            ' 0 here also matches the parent value of top-level folders in AddNodes. With no
            ' folder selected, the grid lists materials whose group is 0.
            Return If(treeFolders.SelectedNode Is Nothing, 0, CType(treeFolders.SelectedNode.Tag, MaterialFolders).ID)
        End Get
    End Property

    Public Sub Init()
        Dim folders As New List(Of MaterialFolders)
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [MaterialFolders] order by mtgTitle", False, Nothing)
        ' If the query fails, the tree and the grid are left as they were.
        If r Is Nothing Then Return
        While r.Read
            folders.Add(New MaterialFolders(r))
        End While
        r.Close()
        treeFolders.Nodes.Clear()
        ' Building starts from parent 0, so only folders reachable from a top-level folder appear
        ' in the tree.
        AddNodes(treeFolders.Nodes, folders, 0)
        LoadItems()
    End Sub
    Private Sub AddNodes(nodes As TreeNodeCollection, folders As List(Of MaterialFolders), parent As Integer)
        For Each f In folders.Where(Function(x) x.Parent = parent)
            ' nodes.Add returns the new node, and the recursion only adds to that node's child
            ' collection. So the node just added is still the last one in nodes, and the next line
            ' tags it.
            AddNodes(nodes.Add(f.Title).Nodes, folders, f.ID)
            nodes(nodes.Count - 1).Tag = f
        Next
    End Sub

    Public Sub LoadItems()
        grdItems.Rows.Clear()
        ' The grid is cleared before the query, so a failed query leaves it empty.
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [Materials] where mtrGroup = " & SelectedFolder & " order by mtrTitle", False, Nothing)
        If r Is Nothing Then Return
        While r.Read
            Dim m As New Materials(r)
            ' Rows.Add returns the new row's index, which is used to reach the row and attach the
            ' material.
            grdItems.Rows(grdItems.Rows.Add(m.Art, m.Title, m.Price, m.SalePrice)).Tag = m
        End While
        r.Close()
    End Sub

    Private Sub EditMaterial(m As Materials)
        If (New frmMaterial).Edit(m) Then LoadItems()
    End Sub
End Class

''' <summary>The goods categories (folders) as a tree with check boxes; the checked ones are kept as a comma list of IDs.</summary>
Public Class ctrlTreeCategories
    Inherits TreeView

    Public Sub Init()
        Dim items As New List(Of ctrlBrowserGoods.Folder)
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from outvoice.[dbo].[Folders] order by [grpName]", False, Nothing)
        If r Is Nothing Then Return
        While r.Read
            items.Add(New ctrlBrowserGoods.Folder With {.ID = r("grpID"), .Name = r("grpName"), .Parent = r("grpParent")})
        End While
        r.Close()
        ' BeginUpdate and EndUpdate suspend redrawing while the tree is cleared and refilled.
        BeginUpdate()
        Nodes.Clear()
        ' Folders whose grpParent equals -10001 become the top-level nodes. Any other chain is
        ' built beneath them.
        AddNodes(Nodes, items, -10001)
        EndUpdate()
    End Sub
    Private Sub AddNodes(nodes As TreeNodeCollection, items As List(Of ctrlBrowserGoods.Folder), parent As Integer)
        For Each f In items.Where(Function(x) x.Parent = parent)
            Dim nd = nodes.Add(f.Name)
            nd.Tag = f
            AddNodes(nd.Nodes, items, f.ID)
        Next
    End Sub

    ''' <summary>
    ''' Yields nodes depth-first, each node before its children, lazily, one recursion per level.
    ''' </summary>
    Private Iterator Function AllNodes(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        For Each nd As TreeNode In nodes
            Yield nd
            For Each c In AllNodes(nd.Nodes)
                Yield c
            Next
        Next
    End Function

    Public Sub SelectCats(ids As String)
        ' For example, "3, 7,,12" gives 3, 7 and 12. Empty pieces are dropped and spaces trimmed,
        ' but a non-numeric piece makes CInt throw.
        Dim sel = ids.Split({","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) CInt(s.Trim)).ToList
        For Each nd In AllNodes(Nodes)
            ' Every node is assigned, so nodes not listed become unchecked. An empty string
            ' unchecks all of them.
            nd.Checked = sel.Contains(CType(nd.Tag, ctrlBrowserGoods.Folder).ID)
        Next
    End Sub

    Public Function GetChecked() As String
        ' Gives the checked IDs in tree order with no spaces, such as "3,7,12", which SelectCats
        ' accepts back. With nothing checked it gives "".
        Return String.Join(",", AllNodes(Nodes).Where(Function(n) n.Checked).Select(Function(n) CStr(CType(n.Tag, ctrlBrowserGoods.Folder).ID)))
    End Function
End Class
