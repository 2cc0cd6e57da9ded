''' <summary>
''' Shows work folders as a tree and reports the chosen one through FolderSelected as an integer id.
''' The public LoadFolders reads every folder row in one query, ordered by position and then title.
''' It adds two bold fixed roots, then attaches the top-level folders (Parent 0) and lets the
''' private overload fill in each subtree. Tag holds either a WorksFolders object or the integer 0
''' or 1.
''' </summary>
Public Class WorkFolders

    ''' <summary>
    ''' Scans the whole list once per node for folders whose Parent equals this node's ID. Each
    ''' child is filled before it is attached, and children keep the query's sort order.
    ''' </summary>
    Private Sub LoadFolders(ByVal n As TreeNode, ByVal folders As List(Of WorksFolders))
        Dim wt As WorksFolders = n.Tag
        For Each fld As WorksFolders In folders
            If fld.Parent = wt.ID Then
                Dim nd As TreeNode
                nd = New TreeNode(fld.Title)
                nd.Tag = fld
                LoadFolders(nd, folders)
                n.Nodes.Add(nd)
            End If
        Next

    End Sub

    Sub LoadFolders()


        soldaro.services.TreeViewEx.AttachHighlighter(Me.treeFolders)

        Dim folders As New List(Of WorksFolders)

        PublicData.Session.ExecuteReader( _
            "select * from [dbo].[WorksFolders] " & _
                "order by [wmfPosition], [mwfTitle]", _
                Sub(e)
                    While e.Read
                        folders.Add(New WorksFolders(e.Reader))
                    End While
                End Sub, 60)


        Me.treeFolders.BeginUpdate()
        ' The "all works" root is tagged 0 and the "uncategorized" root is tagged 1, so the
        ' selection handler can tell them apart from real folders.
        Dim all As TreeNode = Me.treeFolders.Nodes.Add("Все работы")
        all.NodeFont = New Font(Me.Font, FontStyle.Bold)
        all.Tag = 0
        all = Nothing


        Me.treeFolders.SelectedNode = Me.treeFolders.Nodes(0)

        Dim others As TreeNode = Me.treeFolders.Nodes.Add("Без категории")
        others.NodeFont = New Font(Me.Font, FontStyle.Bold)
        others.Tag = 1
        others = Nothing

        Me.treeFolders.SelectedNode = Me.treeFolders.Nodes(0)

        For Each fld As WorksFolders In folders
            If fld.Parent = 0 Then
                Dim nd As TreeNode
                nd = New TreeNode(fld.Title)
                nd.Tag = fld
                Me.LoadFolders(nd, folders)
                Me.treeFolders.Nodes.Add(nd)
            End If
        Next

        Me.treeFolders.EndUpdate()
        Return
    End Sub

    Public Event FolderSelected(ByVal id As Integer)


    ''' <summary>
    ''' A real folder raises its own ID, the all-works root raises 0 and the uncategorized root
    ''' raises -1.
    ''' </summary>
    Private Sub treeFolders_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeFolders.AfterSelect
        If TypeOf e.Node.Tag Is WorksFolders Then
            RaiseEvent FolderSelected(CType(e.Node.Tag, WorksFolders).ID)
            Return
        End If

        If e.Node.Tag = 0 Then
            RaiseEvent FolderSelected(0)
            Return
        End If

        If e.Node.Tag = 1 Then
            RaiseEvent FolderSelected(-1)
            Return
        End If
    End Sub
End Class
