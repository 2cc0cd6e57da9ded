''' <summary>
''' Modal picker that returns either a model or a complectation from a tree of makes, then models,
''' then complectations. Only complectations that are referenced by autos rows with autoAcceptLink
''' set and autoSaleLink null are listed. SelectModelComplect stores the ID to preselect and shows
''' the dialog. The Load handler builds the tree from one ordered query. A double-click on a model
''' or complectation node stores that node's Tag object and closes with OK, and the caller gets that
''' object or Nothing.
''' </summary>
Public Class frmAutoComplectationSelect

    Private c_result As Object
    ''' <summary>
    ''' Compared against both amdID and aclID, so a match on either kind of node gets preselected.
    ''' </summary>
    Private c_currentid As Integer = 0

    Public Function SelectModelComplect(curr As Integer) As Object
        c_currentid = curr
        If Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return c_result
        Else
            Return Nothing
        End If
    End Function


    Private Sub LoadItems()
        ' The ORDER BY makes each make's rows, and each model's rows within it, arrive together.
        ' The loop depends on this, because it starts a new node whenever the ID differs from the
        ' previous row's.
        Dim reader As services.SessionReader = Program.Session.ExecuteReader("select * from auto_ModelComplectSelect where aclID in (select [autoComplect] from autos where [autoAcceptLink] is not null and [autoSaleLink] is null) order by amkTitle, amkID, amdTitle, amdNumber, amdID, aclTitle", False, Nothing)
        Dim amkNode As TreeNode = Nothing
        ' Starts at 0, so the first row always creates a make node; the same holds for amdid
        ' below.
        Dim amkid As Integer
        Dim amdNode As TreeNode = Nothing
        Dim amdid As Integer
        Dim aclNode As TreeNode
        While reader.Read()
            If reader("amkID") <> amkid Then
                amkid = reader("amkid")
                ' The node's Tag gets an AutoMarks object built from the same reader row.
                amkNode = New TreeNode(reader("amkTitle")) With {.Tag = New AutoMarks(reader)}
                treeItems.Nodes.Add(amkNode)
            End If
            If amdid <> reader("amdID") Then
                amdid = reader("amdID")
                amdNode = New TreeNode(reader("amdTitle") & " " & reader("amdNumber")) With {.Tag = New AutoModels(reader)}
                amkNode.Nodes.Add(amdNode)

                If amdid = c_currentid Then
                    treeItems.SelectedNode = amdNode
                    amdNode.EnsureVisible()
                End If
            End If
            ' Every row adds exactly one complectation leaf under the current model node.
            aclNode = New TreeNode(reader("aclTitle")) With {.Tag = New AutoComplects(reader)}
            amdNode.Nodes.Add(aclNode)
            ' This check runs after the model check, so when an ID matches both, the complectation
            ' node ends up selected.
            If reader("aclID") = c_currentid Then
                treeItems.SelectedNode = aclNode
                aclNode.EnsureVisible()
            End If
        End While
    End Sub

    ''' <summary>
    ''' Make nodes and empty space are ignored, so a double-click there leaves the dialog open.
    ''' </summary>
    Private Sub SelectNode(sender As Object, e As MouseEventArgs) Handles treeItems.MouseDoubleClick

        Dim node As TreeNode = treeItems.GetNodeAt(e.X, e.Y)

        If node IsNot Nothing Then
            If TypeOf node.Tag Is AutoModels Then
                c_result = node.Tag
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            ElseIf TypeOf node.Tag Is AutoComplects Then

                c_result = node.Tag
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The tree is filled when the form loads, before the user can interact with it.
    ''' </summary>
    Private Sub frmAutoComplectationSelect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadItems()
    End Sub
End Class
