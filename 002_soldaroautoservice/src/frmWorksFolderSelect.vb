' Lets the user pick a works folder from a tree built out of the WorksFolders table. SelectFolder
' loads the tree and shows the dialog modally. Double-clicking a node stores its folder and closes
' the dialog with OK; any other way of closing returns Nothing.
Imports soldaro.services
Imports soldaro.pos

Public Class frmWorksFolderSelect

    Private c_selected As WorksFolders

    Public Function SelectFolder() As WorksFolders


        LoadFolders()
        TreeViewEx.AttachHighlighter(treeFolders)
        If ShowDialog() = DialogResult.OK Then
            Return c_selected
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Scans the whole list for children of this node's folder and recurses into each one. Siblings
    ''' keep the wmfPosition order the query returned.
    ''' </summary>
    Private Sub LoadFolders(ByVal n As TreeNode, ByVal folders As List(Of WorksFolders))
        Dim f As WorksFolders = n.Tag, ff As WorksFolders

        For Each ff In folders
            If ff.Parent = f.ID Then
                Dim nn As TreeNode

                nn = New TreeNode(ff.Title) With {.Tag = ff}

                ' Each child's subtree is built before the child is attached to its parent.
                LoadFolders(nn, folders)

                n.Nodes.Add(nn)
            End If
        Next
    End Sub

    Private Sub LoadFolders()

        Dim reader As SessionReader = PublicData.Session.ExecuteReader("select * from [dbo].[WorksFolders] order by [wmfPosition]", False, Nothing)
        Dim folders As New List(Of WorksFolders)

        Do While reader.Read
            folders.Add(New WorksFolders(reader))
        Loop

        reader.Close()

        treeFolders.BeginUpdate()

        ' This bold first node holds a folder created with ID 0 and is never filled with children;
        ' top-level folders are the ones whose Parent is 0.
        With treeFolders.Nodes.Add("Без категории")
            .NodeFont = New Font(Me.Font, FontStyle.Bold)
            .Tag = New WorksFolders(0, Nothing)
        End With

        Dim f As WorksFolders, n As TreeNode

        For Each f In folders
            If f.Parent = 0 Then
                n = New TreeNode(f.Title) With {.Tag = f}

                LoadFolders(n, folders)

                treeFolders.Nodes.Add(n)
            End If

        Next

        treeFolders.EndUpdate()

    End Sub

    Private Sub treeFolders_NodeMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles treeFolders.NodeMouseDoubleClick
        ' Any node can be chosen, including the first bold one, and its Tag supplies the
        ' WorksFolders object that is returned.
        c_selected = e.Node.Tag
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
