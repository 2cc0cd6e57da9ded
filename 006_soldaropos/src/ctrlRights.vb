' Shows the permission definitions from Rights.ls as a tree of modules, nested groups and rights,
' and lets the user edit right values held as child elements of an XML element given to
' SetSecurytyElement. A right's value is the inner text of the child named by the right's ID, and
' a missing child means the right falls back to its default. DrawNode paints each right's current
' value beside its label. A right-click builds a value menu in ReassignValues, and ItemClicked
' writes, removes or summarizes that value before refreshing the tree. Search and find-set rebuild
' the tree and prune it, while copy, paste and replace move the inner XML through the clipboard
' under the "RightsClipboard" format.
Imports System.Xml
Imports lordetra.ui

Public Class ctrlRights
    <Serializable()>
    Private Class RightsClipboard
        Private c_rights As String = ""

        Public Sub New(ByVal rights As String)
            c_rights = rights
        End Sub

        Public ReadOnly Property Rights() As String
            Get
                Return c_rights
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Element whose children store set values, one child per right ID, with the chosen value ID as
    ''' inner text; while it is Nothing, values are not drawn and no value menu opens.
    ''' </summary>
    Private c_root As XmlElement = Nothing
    ''' <summary>
    ''' Read only while nodes are built by LoadRights, so a change shows after the tree is rebuilt,
    ''' for example by a search.
    ''' </summary>
    Public Property OnlyWithRequests As Boolean = False

    ''' <summary>
    ''' LoadItems runs here and in the two search handlers; it adds module nodes to whatever nodes
    ''' the tree already holds.
    ''' </summary>
    Public Sub SetSecurytyElement(ByVal el As XmlElement)
        c_root = el
        If c_root Is Nothing Then
            mnuTools.Visible = False
        End If
        LoadItems()
    End Sub

    ''' <summary>
    ''' Used for rights whose Values is Nothing; the IDs "True" and "False" are the same strings
    ''' GetValueString compares against, and unlike list values no item here is checked or bolded.
    ''' </summary>
    Private Sub BooleanContext()
        Dim truemi As New RightsDefinitions.RightGroup.Right.RightValue("True", "Да", Nothing)
        Dim falsemi As New RightsDefinitions.RightGroup.Right.RightValue("False", "Нет", Nothing)

        ctxValues.Items.Add(New ToolStripMenuItem(truemi.Title) With {.Tag = truemi})
        ctxValues.Items.Add(New ToolStripMenuItem(falsemi.Title) With {.Tag = falsemi})
    End Sub

    Public Property CanTest() As Boolean
        Get
            Return btnTest.Visible
        End Get
        Set(value As Boolean)
            btnTest.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Builds and shows the value menu only for right nodes, just right of the node's label.
    ''' ctxValues.Tag keeps the right for ItemClicked. Value items carry a RightValue in Tag, while
    ''' the trailing "По умолчанию" and "Сводка" items have no Tag, which is how ItemClicked tells
    ''' them apart.
    ''' </summary>
    Private Sub ReassignValues(ByVal n As TreeNode)
        If TypeOf n.Tag Is RightsDefinitions.RightGroup.Right Then
            Dim loc As New Point(n.Bounds.Left + n.Bounds.Width + 4, n.Bounds.Top - 2)
            loc = treeOptions.PointToScreen(loc)
            Dim r As RightsDefinitions.RightGroup.Right = CType(n.Tag, RightsDefinitions.RightGroup.Right)
            ctxValues.Items.Clear()
            ctxValues.Tag = n.Tag
            Dim selectedid As String = ""
            ' With no stored element selectedid stays "", so no value item gets a check mark.
            If Not c_root(r.ID) Is Nothing Then
                selectedid = c_root(r.ID).InnerText
            End If
            If r.Values Is Nothing Then
                'boolean
                BooleanContext()
            Else
                For Each i As RightsDefinitions.RightGroup.Right.RightValue In r.Values
                    Dim mi As New ToolStripMenuItem(i.Title) With {.Tag = i}
                    ' Example: DefaultID "2" and stored text "3" give a bold item for value 2 and
                    ' a checked item for value 3.
                    If r.DefaultID = i.ID Then
                        mi.Font = New Font(Font, FontStyle.Bold)
                    End If
                    If selectedid = i.ID Then
                        mi.Checked = True
                    End If
                    ctxValues.Items.Add(mi)
                Next
            End If
            ctxValues.Items.Add(New ToolStripMenuItem("По умолчанию"))
            ctxValues.Items.Add(New ToolStripSeparator())
            ctxValues.Items.Add(New ToolStripMenuItem("Сводка"))
            ctxValues.Show(loc)
        End If
    End Sub

    Private Sub LoadRights(ByVal n As TreeNode)
        Dim g As RightsDefinitions.RightGroup = CType(n.Tag, RightsDefinitions.RightGroup)
        For Each r In g.Rights.OrderBy(Function(v) v.Title)
            ' With OnlyWithRequests False every right passes; with True only rights whose
            ' AllowRequest is set are added.
            If r.AllowRequest Or Not OnlyWithRequests Then
                Dim rn As New TreeNode(r.Title) With {.Tag = r}
                n.Nodes.Add(rn)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Recursion adds subgroups before rights, so child groups come first under each group node. A
    ''' group whose subtree kept no node is dropped, which hides groups emptied by the request
    ''' filter.
    ''' </summary>
    Private Sub LoadChildGroups(ByVal n As TreeNode)
        Dim g As RightsDefinitions.RightGroup = CType(n.Tag, RightsDefinitions.RightGroup)
        For Each c In g.Groups.OrderBy(Function(rg) rg.Title)
            Dim gn As New TreeNode(c.Title) With {.Tag = c}
            LoadChildGroups(gn)
            LoadRights(gn)
            If gn.Nodes.Count > 0 Then
                n.Nodes.Add(gn)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same as LoadChildGroups but for a module node, whose Tag is the whole RightsDefinitions.
    ''' </summary>
    Private Sub LoadGroups(ByVal n As TreeNode)
        Dim el As RightsDefinitions = CType(n.Tag, RightsDefinitions)
        For Each c In el.Groups.OrderBy(Function(rg) rg.Title)
            Dim gn As New TreeNode(c.Title) With {.Tag = c}
            LoadChildGroups(gn)
            LoadRights(gn)
            If gn.Nodes.Count > 0 Then
                n.Nodes.Add(gn)
            End If
        Next
    End Sub

    ''' <summary>
    ''' One root per module, sorted by module name; unlike groups, a module root is kept even when
    ''' none of its groups survived.
    ''' </summary>
    Private Sub LoadItems()
        For Each i In Rights.ls.OrderBy(Function(mi) mi.Module.Name)
            Dim n As New TreeNode(i.Module.Name) With {.Tag = i}
            LoadGroups(n)
            treeOptions.Nodes.Add(n)
        Next
    End Sub

    ''' <summary>
    ''' Builds the text drawn after a right. A missing element adds the "По умолчанию: " prefix and
    ''' uses DefaultID. Example: no element, Values Nothing and DefaultID "False" give "По
    ''' умолчанию: Нет". For list rights an ID with no matching value appends "&lt;Не
    ''' определено&gt;", while a boolean right whose text is neither "True" nor "False" gets only
    ''' the prefix or an empty string.
    ''' </summary>
    Private Function GetValueString(ByVal rv As RightsDefinitions.RightGroup.Right) As String
        Dim value As String = ""
        Dim setted As String
        If c_root(rv.ID) Is Nothing Then
            value = "По умолчанию: "
            setted = rv.DefaultID
        Else
            setted = c_root(rv.ID).InnerText
        End If

        If rv.Values Is Nothing Then
            If setted = "True" Then
                value &= "Да"
            ElseIf setted = "False" Then
                value &= "Нет"
            End If
        Else
            Dim found As Boolean = False
            For Each v As RightsDefinitions.RightGroup.Right.RightValue In rv.Values
                If v.ID = setted Then
                    value &= v.Title
                    found = True
                    Exit For
                End If
            Next
            If Not found Then
                value &= "<Не определено>"
            End If
        End If
        Return value
    End Function

    Private Sub treeOptions_DrawNode(sender As Object, e As DrawTreeNodeEventArgs) Handles treeOptions.DrawNode
        ' The node is drawn by default, then the value string is drawn after its bounds, green
        ' when the default applies and blue when an element is set.
        e.DrawDefault = True
        'рисуем только если есть выставленные права
        If c_root Is Nothing Then
            Exit Sub
        End If
        If e.State = TreeNodeStates.Indeterminate Then
            Exit Sub
        End If


        Dim loc As New Point(e.Bounds.Left + e.Bounds.Width, e.Bounds.Top)
        ' Value text is drawn only for right nodes whose bounds start right of the control's left
        ' edge.
        If TypeOf (e.Node.Tag) Is RightsDefinitions.RightGroup.Right And e.Bounds.X > 0 Then
            If c_root(e.Node.Tag.ID) Is Nothing Then
                e.Graphics.DrawString(GetValueString(CType(e.Node.Tag, RightsDefinitions.RightGroup.Right)), Me.Font, Brushes.LimeGreen, loc)
            Else
                e.Graphics.DrawString(GetValueString(CType(e.Node.Tag, RightsDefinitions.RightGroup.Right)), Me.Font, Brushes.Blue, loc)
            End If
        End If
    End Sub

    Private Sub treeOptions_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles treeOptions.MouseUp
        ' Only the right button opens the menu, and only while c_root is set, since the menu reads
        ' stored values from it.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If c_root IsNot Nothing Then
                Dim n As TreeNode = treeOptions.GetNodeAt(e.X, e.Y)
                If n IsNot Nothing Then
                    ReassignValues(n)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A tagged item is a value: its element is created if missing, then given the value's ID.
    ''' Untagged items are matched by exact caption, so these texts must match the ones added in
    ''' ReassignValues. The separator is not a ToolStripMenuItem and does nothing. The final Refresh
    ''' redraws the value labels.
    ''' </summary>
    Private Sub ctxValues_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ctxValues.ItemClicked
        Dim r As RightsDefinitions.RightGroup.Right = CType(ctxValues.Tag, RightsDefinitions.RightGroup.Right)
        If Not e.ClickedItem.Tag Is Nothing Then
            'выставлено новое значение
            Dim v As RightsDefinitions.RightGroup.Right.RightValue = CType(e.ClickedItem.Tag, RightsDefinitions.RightGroup.Right.RightValue)
            'выставляем значение
            If c_root(r.ID) Is Nothing Then
                c_root.AppendChild(c_root.OwnerDocument.CreateElement(r.ID))
            End If
            If c_root(r.ID).InnerText <> v.ID Then
                c_root(r.ID).InnerText = v.ID
            End If
        Else
            If TypeOf e.ClickedItem Is ToolStripMenuItem Then
                If e.ClickedItem.Text = "По умолчанию" Then
                    If Not c_root(r.ID) Is Nothing Then
                        c_root.RemoveChild(c_root(r.ID))
                    End If
                ElseIf e.ClickedItem.Text = "Сводка" Then
                    Dim frm As New frmShowRightsSummary()
                    frm.ShowRightState(r)
                End If
            End If
        End If
        treeOptions.Refresh()
    End Sub

    ''' <summary>
    ''' Walks children backwards so that removing a node does not shift indexes still to be visited.
    ''' A node whose text contains the search text, ignoring case, is kept with all its children and
    ''' scrolled into view. Other leaves are removed, and other branches stay only if something
    ''' below them matches. Returns whether anything under parent was kept.
    ''' </summary>
    Private Function FindInChilds(ByVal parent As TreeNode, ByVal text As String) As Boolean
        Dim c As Boolean = False
        For i As Integer = parent.Nodes.Count - 1 To 0 Step -1
            Dim item As TreeNode = parent.Nodes(i)
            If InStr(item.Text, text, CompareMethod.Text) > 0 Then
                c = True
                item.EnsureVisible()
            Else
                If item.Nodes.Count = 0 Then
                    item.Remove()
                Else
                    If Not FindInChilds(item, text) Then
                        item.Remove()
                    Else
                        c = True
                    End If
                End If
            End If
        Next
        Return c
    End Function

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim text As String = txtSearch.Text.Trim()
        treeOptions.BeginUpdate()
        treeOptions.Nodes.Clear()
        LoadItems()
        ' An empty search leaves the full rebuilt tree; module roots without children are kept or
        ' dropped by their own name.
        If text <> "" Then
            For i As Integer = treeOptions.Nodes.Count - 1 To 0 Step -1
                Dim item As TreeNode = treeOptions.Nodes(i)
                If item.Nodes.Count = 0 Then
                    If InStr(item.Text, text, CompareMethod.Text) = 0 Then
                        item.Remove()
                    End If
                Else
                    If Not FindInChilds(item, text) Then
                        item.Remove()
                    End If
                End If
            Next
        End If
        treeOptions.EndUpdate()
    End Sub

    Private Sub btnResetRights_Click(sender As Object, e As EventArgs) Handles btnResetRights.Click
        If UI.Question("Вы действительно хотите сбросить набор прав в состояние по умолчанию?", Nothing) Then
            ' Clearing the inner XML removes every stored value, so each right reverts to its
            ' default.
            c_root.InnerXml = ""
            treeOptions.Refresh()
        End If
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter runs the search; Handled stops the key from reaching the text box.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub btnCopyRights_Click(sender As Object, e As EventArgs) Handles btnCopyRights.Click
        Dim o As New RightsClipboard(c_root.InnerXml)
        Clipboard.Clear()
        Clipboard.SetData("RightsClipboard", o)
    End Sub

    ''' <summary>
    ''' Checked every time the menu opens, so paste and replace appear only while the clipboard
    ''' holds the custom format.
    ''' </summary>
    Private Sub mnuTools_DropDownOpening(sender As Object, e As EventArgs) Handles mnuTools.DropDownOpening
        Dim haveRights As Boolean = Clipboard.ContainsData("RightsClipboard")
        btnPaste.Visible = haveRights
        btnReplace.Visible = haveRights
    End Sub

    Private Sub btnPaste_Click(sender As Object, e As EventArgs) Handles btnPaste.Click
        If UI.Question("Вы действительно хотите <b>дополнить</b> текущий набор прав правами из буфера обмена?", Nothing) Then
            Dim o As RightsClipboard = CType(Clipboard.GetData("RightsClipboard"), RightsClipboard)
            Dim nx As New XmlDocument()
            ' The stored fragment can hold several sibling elements, so it is wrapped in one root
            ' to parse as a document. Each element then creates or overwrites the matching child,
            ' and rights missing from the clipboard keep their values.
            nx.LoadXml("<data>" & o.Rights & "</data>")
            For Each x As XmlElement In nx("data").ChildNodes
                If c_root(x.Name) Is Nothing Then
                    c_root.AppendChild(c_root.OwnerDocument.CreateElement(x.Name))
                End If
                c_root(x.Name).InnerText = x.InnerText
            Next
            treeOptions.Refresh()
        End If
    End Sub

    Private Sub btnReplace_Click(sender As Object, e As EventArgs) Handles btnReplace.Click
        If UI.Question("Вы действительно хотите <b>заменить</b> текущий набор прав правами из буфера обмена?", Nothing) Then
            Dim o As RightsClipboard = CType(Clipboard.GetData("RightsClipboard"), RightsClipboard)
            ' Replaces the whole set, so rights absent from the clipboard data fall back to their
            ' defaults.
            c_root.InnerXml = o.Rights
            treeOptions.Refresh()
        End If
    End Sub

    Public Event TestRights()
    Private Sub btnTest_Click(sender As Object, e As EventArgs) Handles btnTest.Click
        RaiseEvent TestRights()
    End Sub

    Public Event RightSelected(ByVal r As RightsDefinitions.RightGroup.Right)
    ''' <summary>
    ''' Raises RightSelected with the right for right nodes and with Nothing for module and group
    ''' nodes.
    ''' </summary>
    Private Sub treeOptions_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeOptions.AfterSelect
        If Not e.Node Is Nothing Then
            If Not e.Node.Tag Is Nothing Then
                If TypeOf e.Node.Tag Is RightsDefinitions.RightGroup.Right Then
                    RaiseEvent RightSelected(CType(e.Node.Tag, RightsDefinitions.RightGroup.Right))
                    Exit Sub
                End If
            End If
        End If
        RaiseEvent RightSelected(Nothing)
    End Sub

    ''' <summary>
    ''' Same backward pruning as FindInChilds, but a node is kept when c_root has an element named
    ''' by its tag's ID, meaning its value was set explicitly.
    ''' </summary>
    Private Function FindSettedInChilds(ByVal parent As TreeNode, ByVal text As String) As Boolean
        Dim c As Boolean = False
        For i As Integer = parent.Nodes.Count - 1 To 0 Step -1
            Dim item As TreeNode = parent.Nodes(i)
            If Not c_root(item.Tag.ID) Is Nothing Then
                c = True
                item.EnsureVisible()
            Else
                If item.Nodes.Count = 0 Then
                    item.Remove()
                Else
                    If Not FindSettedInChilds(item, text) Then
                        item.Remove()
                    Else
                        c = True
                    End If
                End If
            End If
        Next
        Return c
    End Function

    ''' <summary>
    ''' Rebuilds the tree and keeps only branches that lead to explicitly set rights, checking
    ''' childless module roots by their tag's ID.
    ''' </summary>
    Private Sub btnFindSetted_Click(sender As Object, e As EventArgs) Handles btnFindSetted.Click
        Dim text As String = txtSearch.Text.Trim()
        treeOptions.BeginUpdate()
        treeOptions.Nodes.Clear()
        LoadItems()
        For i As Integer = treeOptions.Nodes.Count - 1 To 0 Step -1
            Dim item As TreeNode = treeOptions.Nodes(i)
            If item.Nodes.Count = 0 Then
                If c_root(item.Tag.ID) Is Nothing Then
                    item.Remove()
                End If
            Else
                If Not FindSettedInChilds(item, text) Then
                    item.Remove()
                End If
            End If
        Next
        treeOptions.EndUpdate()
    End Sub
End Class
