' Lets the user browse work catalogs and the works inside them, narrowing both lists with SQL
' conditions. The catalog grid is filled from WorkCatalog using the condition in c_catfilter.
' Clicking a catalog row stores it and sets the first slot of c_filter. Clicking a folder in the
' tree sets the other two slots from that folder's detail and name patterns, and then LoadItems
' reruns the works query. The folder tree is built on load from a flat list of WorksFilterFolder
' records linked by parent ID, and each context menu keeps the clicked cell or node in its Tag so
' its commands know what to act on.
Imports System.Collections.Specialized
Imports DevExpress.XtraEditors
Imports soldaro.pos
Imports soldaro.services
Imports taa.ui
Public Class frmWorksCatalogsDic

#Region "Variables"
    ''' <summary>
    ''' Single condition slot for the catalog grid, filled by the search box and passed to GetFilter
    ''' in LoadCats.
    ''' </summary>
    Private c_catfilter() As String = {""}
    Private c_cat As WorkCatalog


    ''' <summary>
    ''' Condition slots for the works grid: slot 0 holds the selected catalog, slot 1 the folder's
    ''' detail pattern and slot 2 the folder's name pattern. Each handler rewrites only its own
    ''' slots, so selecting a folder keeps the chosen catalog.
    ''' </summary>
    Private c_filter() As String = {"", "", ""}
    ''' <summary>
    ''' Flat list of every filter folder read on load; the tree is rebuilt from it by matching
    ''' Parent to ID.
    ''' </summary>
    Private c_cats As New List(Of WorksFilterFolder)

#End Region

#Region "Catalogs"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LoadCats()
        ' The row Tag keeps the catalog ID so that SelectCat, the delete command and the compare
        ' command can read it back from the row.
        Dim reader = PublicData.Session.ExecuteReader(String.Format("select * from [dbo].[WorkCatalog] {0} order by [wctTitle]", GetFilter(c_catfilter)), False, Nothing)
        Me.grdCats.BeginInit()
        Me.grdCats.DataRows.Clear()
        While reader.Read
            Dim drw As Xceed.Grid.DataRow = Me.grdCats.DataRows.AddNew
            drw.Tag = reader.Item("wctID")
            drw.Cells("catID").Value = CInt(reader.Item("wctID"))
            drw.Cells("catTitle").Value = CStr(reader.Item("wctTitle"))
            drw.Cells("catModel").Value = CStr(reader.Item("wctExternalID"))
            drw.EndEdit()
        End While
        reader.Close()
        Me.grdCats.EndInit()
    End Sub

    Private Sub frmWorksQuickBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The import button is enabled only when the right's value is exactly the string "True".
        btnImport.Enabled = (Rights.GetRight("wrk_dic_norm_import") = "True")
        LoadCats()
    End Sub

    Private Sub SelectCat(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate2Column1.Click, celldataRowTemplate2Column11.Click, celldataRowTemplate2Column12.Click
        ' All three cells of a catalog row share this handler, so a click anywhere on the row
        ' selects that row's catalog.
        c_cat = New WorkCatalog(CInt(sender.ParentRow.Tag), Nothing)

        c_filter(0) = String.Format("workCatalog = {0}", Me.c_cat.ID)
        LoadItems()
    End Sub

    Private Sub LoadItems()
        Dim reader = PublicData.Session.ExecuteReader(String.Format("select Works.*, [mwtTitle]  from Works 
                                                                    left outer join [dbo].[WorksCategory] on [mwtID] = workCategory 
                                                                    {0} order by workTitle", GetFilter(c_filter)), False, Nothing)
        Me.grdItems.BeginInit()
        Me.grdItems.DataRows.Clear()
        While reader.Read
            ' Tag keeps the work ID for the row.
            Dim drw As Xceed.Grid.DataRow = Me.grdItems.DataRows.AddNew
            drw.Tag = reader.Item("workID")
            drw.Cells("itmID").Value = CInt(reader.Item("workID"))
            drw.Cells("itmCode").Value = CStr(reader.Item("workCode"))
            drw.Cells("itmDetail").Value = CStr(reader.Item("workDetail"))
            drw.Cells("itmName").Value = CStr(reader.Item("workTitle"))

            drw.Cells("itmTime").Value = CDbl(reader.Item("workTime"))
            drw.Cells("itmCount").Value = CDbl(reader.Item("workCount"))
            ' WorksCategory is left-joined, so works without a category give a null title and the
            ' cell stays empty.
            If Not IsDBNull(reader.Item("mwtTitle")) Then
                drw.Cells("itmWorkType").Value = CStr(reader.Item("mwtTitle"))
            End If
            drw.EndEdit()
        End While
        Me.grdItems.EndInit()
        reader.Close()
    End Sub

    Private Sub btnCatDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCatDelete.Click
        Dim catcrit As String = ""
        For Each drw As Xceed.Grid.DataRow In Me.grdCats.SelectedRows
            ' Joins the IDs of the selected rows into a list, for example rows tagged 3 and 7 give
            ' "3,7".
            catcrit = catcrit & If(catcrit = "", "", ",") & drw.Tag
        Next
        Dim comm As New StringCollection
        ' The statements run as one collection in this order: the catalogs' works first, then the
        ' catalogs, then any CarVariation cost pack pointing at them is reset to 0.
        comm.Add(String.Format("delete from Works where workCatalog in ({0})", catcrit))
        comm.Add(String.Format("delete from [dbo].[WorkCatalog] where wctID in ({0})", catcrit))
        comm.Add(String.Format("update CarVariation set cvrCostPack = 0 where cvrCostPack in ({0})", catcrit))
        If PublicData.Session.ExecuteCollection(comm, False) Then
            LoadCats()
        Else
            UI.Error(PublicData.Session.LastException.Message, Nothing)
        End If
    End Sub

    Private Sub ShowCatContext(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate2Column1.MouseUp, celldataRowTemplate2Column11.MouseUp, celldataRowTemplate2Column12.MouseUp
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim pos As Point = Windows.Forms.Cursor.Position
        ' Moves the menu to the cell's left edge and just below the row. For example, a cursor at
        ' (500,300) with e at (20,5) and a row height of 18 gives (480,313).
        pos.X = pos.X - e.X
        pos.Y = pos.Y - (e.Y - sender.ParentRow.Height)
        With Me.ctxCat
            ' The clicked cell is stored so that btnCatCompare can reach its row's catalog ID
            ' through ParentRow.
            .Tag = sender
            .Show(pos)
        End With
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim frm As New frmWorkCatalogImport
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            LoadCats()
        End If
    End Sub


    Private Sub btnCatCompare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCatCompare.Click
        ' The catalog comes from the row where the context menu was opened, not from the row last
        ' selected by a click.
        Dim c_cat As New WorkCatalog(CInt(Me.ctxCat.Tag.ParentRow.Tag), Nothing)

        Dim frmcat As New frmWorkNormedCatalogs
        Dim cat As WorkCatalog = frmcat.SelectCatalog
        If cat IsNot Nothing Then
            Dim frmcomp As New frmWorkCatalogCompare
            frmcomp.DoCompare(c_cat, cat)
        End If
    End Sub
#End Region

#Region "Filters"
    Private Sub ShowGroupContext(sender As Object, e As MouseEventArgs) Handles treeCats.MouseUp
        ' Both mouse buttons select the node under the pointer; the delete and properties buttons
        ' are enabled only when a node was hit.
        Dim node As TreeNode = treeCats.GetNodeAt(e.X, e.Y)

        treeCats.SelectedNode = node
        btnDelFilter.Enabled = node IsNot Nothing
        btnCatProps.Enabled = node IsNot Nothing

        If e.Button = MouseButtons.Right Then
            If (Rights.GetRight("wrk_dic_norm_filters") <> "True") Then Exit Sub
            With ctxGroups
                ' The Tag is the clicked node, or Nothing when the click was on empty space, so
                ' that add creates a root folder.
                .Tag = node
                .Show(Cursor.Position)
            End With
        Else
            If Not node Is Nothing Then
                Dim fltr As WorksFilterFolder = node.Tag

                ' An empty pattern clears its slot so that the works are not narrowed on that
                ' field.
                If fltr.FilterDetail = "" Then
                    c_filter(1) = ""
                Else
                    c_filter(1) = mdlSQL.GetSearchConditionByMultyField(fltr.FilterDetail, "[workDetail]")
                End If
                If fltr.FilterName = "" Then
                    c_filter(2) = ""
                Else
                    c_filter(2) = mdlSQL.GetSearchConditionByMultyField(fltr.FilterName, "[workTitle]")
                End If
            Else
                c_filter(1) = ""
                c_filter(2) = ""
            End If
            LoadItems()
        End If
    End Sub

    Private Sub frmWorkBrowseNormed_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TreeViewEx.AttachHighlighter(treeCats)
        LoadCatsFilter()
    End Sub

    Private Sub LoadCatsFilter()
        Dim reader = PublicData.Session.ExecuteReader("select * from [dbo].[WorksFilterFolder] order by [wffName]", False, Nothing)
        While reader.Read
            ' Every folder is read first, so children can be attached in any order regardless of
            ' how the rows are sorted.
            c_cats.Add(New WorksFilterFolder(reader))
        End While
        reader.Close()

        ' Folders whose Parent is 0 are roots; LoadCatsFilter(node) then adds their descendants
        ' recursively.
        For Each fltr As WorksFilterFolder In c_cats.Where(Function(ii) ii.Parent = 0)
            Dim nd = treeCats.Nodes.Add(fltr.Name)
            nd.Tag = fltr
            LoadCatsFilter(nd)
        Next
    End Sub

    Private Sub LoadCatsFilter(parent As TreeNode)
        For Each fltr As WorksFilterFolder In c_cats.Where(Function(ii) ii.Parent = parent.Tag.ID)
            Dim nd = parent.Nodes.Add(fltr.Name)
            nd.Tag = fltr
            LoadCatsFilter(nd)
        Next
    End Sub


    Private Sub btnGroupAdd_Click(sender As Object, e As EventArgs) Handles btnGroupAdd.Click
        Dim fltr As New WorksFilterFolder(0, Nothing)
        ' A new folder becomes a child of the right-clicked node's folder; otherwise it keeps the
        ' default parent and is added at the root.
        If Not ctxGroups.Tag Is Nothing Then fltr.Parent = ctxGroups.Tag.Tag.ID
        ' The node is added only when Edit returns True.
        If fltr.Edit Then
            If ctxGroups.Tag IsNot Nothing Then
                CType(ctxGroups.Tag, TreeNode).Nodes.Add(fltr.Name).Tag = fltr
            Else
                treeCats.Nodes.Add(fltr.Name).Tag = fltr
            End If
        End If
    End Sub

    Private Sub btnDelFilter_Click(sender As Object, e As EventArgs) Handles btnDelFilter.Click
        ' GetFolderIDs collects the node and all its descendants, so the whole subtree is deleted
        ' in one statement.
        PublicData.Session.Execute("delete from [dbo].[WorksFilterFolder] where [wffID] in (" & GetFolderIDs(ctxGroups.Tag) & ")", False, Nothing)
        If PublicData.Session.LastException Is Nothing Then
            ' Only the clicked folder is dropped from c_cats. Removing the tree node also removes
            ' its child nodes.
            c_cats.Remove(ctxGroups.Tag.Tag)
            CType(ctxGroups.Tag, TreeNode).Remove()
        End If
    End Sub

    Private Function GetFolderIDs(node As TreeNode) As String
        ' Depth-first list of folder IDs. For example, folder 4 with children 9 and 12, where 12
        ' has child 15, gives "4,9,12,15".
        Dim ids As String = CStr(node.Tag.ID)
        For Each child As TreeNode In node.Nodes
            ids = ids & "," & GetFolderIDs(child)
        Next
        Return ids
    End Function

    Private Sub btnCatProps_Click(sender As Object, e As EventArgs) Handles btnCatProps.Click
        Dim fltr As WorksFilterFolder = ctxGroups.Tag.Tag

        ' The node text is refreshed only when Edit returns True.
        If fltr.Edit Then ctxGroups.Tag.Text = fltr.Name
    End Sub


#End Region

#Region "Searcg"
    Private Sub btnCatSearch_Click(sender As Object, e As EventArgs) Handles btnCatSearch.Click
        ' The search text is matched against both the catalog title and the external ID column.
        c_catfilter(0) = mdlSQL.GetSearchConditionByMultyField(txtCatSearch.Text, "[wctTitle],[wctExternalID]")
        LoadCats()
    End Sub

    Private Sub txtCatSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCatSearch.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            ' Handled stops the Enter key from reaching the text box, and the press runs the same
            ' code as clicking the search button.
            e.Handled = True
            btnCatSearch.PerformClick()
        End If
    End Sub
#End Region
End Class
