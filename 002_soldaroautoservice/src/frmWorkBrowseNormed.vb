' A dialog for picking normed works for a work order and adding them to it. DoBrowse stores the
' order, car modification and ordering stage, then LoadInfo derives the car mark, price catalog
' and division before LoadItems fills the grid. The c_filter array holds the current conditions,
' and every reload passes all of them to GetFilter. A tree of filter folders is built on Load;
' left-clicking a folder narrows the list, and a right-click menu adds, edits or deletes folders.
' Double-clicking a work row adds it to the order as a new entry.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports Xceed.Grid

Public Class frmWorkBrowseNormed
    Private c_nar As WorkNaryad
    Private c_modification As soldaro.pos.CarModification
    Private c_mark As Integer

    Private c_ord As WorkNaryadOrdering
    Private c_form As Form
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private c_catalog As WorkCatalog
    Private c_devision As soldaro.shop.Devision
    ''' <summary>
    ''' Slot 0 is the fixed work type. Slot 1 is the catalog, set by LoadInfo or btnCatalog. Slot 2
    ''' is the search text. Slots 3 and 4 hold the selected folder's detail and title conditions. An
    ''' empty string means the slot adds no condition.
    ''' </summary>
    Private c_filter As String() = {"workType = 1", "", "", "", ""}
    ''' <summary>
    ''' A flat list of every filter folder read by LoadCats; the tree is built from it by matching
    ''' Parent to ID.
    ''' </summary>
    Private c_cats As New List(Of WorksFilterFolder)

    ''' <summary>
    ''' LoadInfo must run before LoadItems, because the query needs c_mark, c_devision and the
    ''' catalog condition it sets. ShowDialog blocks until the user closes the form.
    ''' </summary>
    Public Sub DoBrowse(n As WorkNaryad,
                        modification As soldaro.pos.CarModification,
                        car As soldaro.pos.Cars,
                        ordering As WorkNaryadOrdering,
                        Optional form As Form = Nothing)
        c_nar = n
        c_modification = modification
        c_ord = ordering
        c_form = form

        LoadInfo()
        LoadItems()
        Me.ShowDialog()
    End Sub


    Private Sub LoadInfo()
        ' The mark comes through the chain modification, then variation, then model. The
        ' variation's CostPack picks the work catalog.
        Dim variation As soldaro.pos.CarVariation = New soldaro.pos.CarVariation(c_modification.Variation, Nothing)
        Dim car As soldaro.pos.CarModels = New soldaro.pos.CarModels(variation.Model, Nothing)
        c_mark = car.Mark


        c_catalog = New WorkCatalog(variation.CostPack, Nothing)
        btnCatalog.Text = c_catalog.Title
        c_filter(1) = String.Format("workCatalog = {0}", c_catalog.ID)

        c_devision = New soldaro.shop.Devision(c_nar.Devision,
                                           Nothing)
    End Sub

    Private Sub LoadItems()
        ' Prices come from WorksTimeCosts rows with no class that match the work's category, the
        ' order type, the division's warehouse and the mark. The outer join keeps works without a
        ' matching price, leaving their price cells empty.
        Dim r As soldaro.services.SessionReader =
                PublicData.Session.ExecuteReader(String.Format("select Works.*, [wtcCost], [mwtTitle] from Works 
left outer join [dbo].[WorksTimeCosts] on wtcClass is null and [wtcCategory] = workCategory and [wtcType] = {0} and [wtcWarehouse] = {1} and [wtcMark] = {2}
left outer join [dbo].[WorksCategory] on [mwtID] = workCategory 
{3} order by workTitle",
                                                         c_nar.Type,
                                                         c_devision.Warehouse,
                                                         c_mark,
                                                         soldaro.services.mdlSQL.GetFilter(c_filter)),
                                                 False, Nothing)
        grdItems.BeginInit()
        ' The grid is rebuilt from scratch on every load, so each filter change re-queries the
        ' database.
        grdItems.DataRows.Clear()
        Do While r.Read
            Dim rt As DataRow = grdItems.DataRows.AddNew
            ' The row Tag keeps the work ID that InseertToNaryad uses to reload the work.
            rt.Tag = r("workID")
            rt.Cells("itmID").Value = CInt(r("workID"))
            rt.Cells("itmCode").Value = CStr(r("workCode"))
            rt.Cells("itmDetail").Value = CStr(r("workDetail"))

            rt.Cells("itmName").Value = CStr(r("workTitle"))

            rt.Cells("itmTime").Value = CDbl(r("workTime"))
            rt.Cells("itmCount").Value = CDbl(r("workCount"))

            If (IsDBNull(r("wtcCost")) = False) Then
                rt.Cells("itmPrice").Value = CDbl(r("wtcCost"))
                ' The sum is cost times norm time. For example, wtcCost 1200 and workTime 1.5 give
                ' 1800.
                rt.Cells("itmSumm").Value = CDbl(r("wtcCost") * r("workTime"))
            End If
            If Not IsDBNull(r("mwtTitle")) Then
                rt.Cells("itmWorkType").Value = CStr(r("mwtTitle"))
            End If
            CType(rt, Xceed.Grid.CellRow).EndEdit()
        Loop
        grdItems.EndInit()
        r.Close()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' Clearing the search text empties only slot 2; the catalog and folder filters still
        ' apply.
        If txtSearch.Text <> "" Then
            c_filter(2) = soldaro.services.mdlSQL.GetSearchConditionByMultyField(txtSearch.Text,
                                                                             "[workID],[workDetail],[workCode],[workTitle],[workDescription]")
        Else
            c_filter(2) = ""
        End If
        LoadItems()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter runs the search, and Handled stops the key from reaching the text box.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.btnSearch.PerformClick()
        End If
    End Sub

    Private Sub InseertToNaryad(sender As Object, e As EventArgs) _
        Handles celldataRowTemplate1Column11.DoubleClick,
        celldataRowTemplate1Column12.DoubleClick,
        celldataRowTemplate1Column16.DoubleClick,
        celldataRowTemplate1Column17.DoubleClick,
        celldataRowTemplate1Column18.DoubleClick
        ' The sender is the clicked cell, and its ParentRow Tag holds the work ID. A new entry is
        ' created with ID 0, linked to the order and placed in the current ordering stage.
        Dim w As Works = New Works(sender.ParentRow.Tag, Nothing)
        Dim t As WorkNaryadEntry = New WorkNaryadEntry(0, Nothing) With {.Parent = c_nar}
        With t
            .Type = w.Type
            .WorkID = w.ID
            .Etap = c_ord.ID
            .Code = w.Code
            .Name = w.Title
            .Count = w.Count
            .Time = w.Time
            ' The grid price becomes a fixed price only when the work has a positive norm time.
            If .Time > 0 Then
                .FixedPrice = sender.ParentRow.Cells("itmPrice").Value
            End If
            .Ed = 10000
            ' AddWork reports failure by returning False, and the user then sees an error message.
            If c_nar.AddWork(t) = False Then
                taa.ui.UI.Error("Не удалось добавить выбранную работу в наряд-заказ.", Nothing)
            End If
        End With
    End Sub

    Private Sub btnCatalog_Click(sender As Object, e As EventArgs) Handles btnCatalog.Click
        Dim fr As New frmWorkNormedCatalogs
        Dim tmp As WorkCatalog = fr.SelectCatalog
        ' If SelectCatalog returns Nothing, the current catalog and list are kept.
        If Not tmp Is Nothing Then
            btnCatalog.Text = tmp.Title
            c_catalog = tmp
            c_filter(1) = String.Format("workCatalog = {0}", c_catalog.ID)
            LoadItems()
        End If
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub ShowGroupContext(sender As Object, e As MouseEventArgs) Handles treeCats.MouseUp
        ' The node under the cursor becomes selected, and the delete and properties buttons are
        ' enabled only when a node was hit.
        Dim nodea As TreeNode = treeCats.GetNodeAt(e.X, e.Y)
        treeCats.SelectedNode = nodea

        btnDelFilter.Enabled = (nodea IsNot Nothing)
        btnCatProps.Enabled = (nodea IsNot Nothing)

        If e.Button = MouseButtons.Right Then
            ' The right is compared as the string "True". Without it, a right-click does nothing
            ' more, and it never reloads the list.
            If soldaro.pos.Rights.GetRight("wrk_dic_norm_filters") = "True" Then
                With ctxGroups
                    ' The clicked node, possibly Nothing, is stored here for the add, delete and
                    ' properties handlers to read.
                    .Tag = nodea
                    .Show(Cursor.Position)
                End With
            End If
            Exit Sub

        End If

        ' A left-click on a folder turns its detail and name texts into search conditions on
        ' workDetail and workTitle. Clicking empty space clears both slots.
        If nodea IsNot Nothing Then
            Dim flr As WorksFilterFolder = nodea.Tag
            If flr.FilterDetail = "" Then
                c_filter(3) = ""
            Else
                c_filter(3) =
                    soldaro.services.mdlSQL.GetSearchConditionByMultyField(flr.FilterDetail, "[workDetail]")
            End If

            If flr.FilterName = "" Then
                c_filter(4) = ""
            Else
                c_filter(4) =
                    soldaro.services.mdlSQL.GetSearchConditionByMultyField(flr.FilterName, "[workTitle]")
            End If
        Else
            c_filter(3) = ""
            c_filter(4) = ""
        End If
        LoadItems()
    End Sub

    Private Sub frmWorkBrowseNormed_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        soldaro.services.TreeViewEx.AttachHighlighter(treeCats)
        LoadCats()
    End Sub

    Private Sub LoadCats()
        Dim r As soldaro.services.SessionReader = PublicData.Session.ExecuteReader("select * from [dbo].[WorksFilterFolder] order by [wffName]", False, Nothing)
        Do While r.Read
            c_cats.Add(New WorksFilterFolder(r))
        Loop
        r.Close()
        ' Root folders have Parent 0. Each recursive call scans the whole list for the children of
        ' its node.
        For Each g As WorksFilterFolder In c_cats.Where(Function(ii) ii.Parent = 0)
            Dim n As TreeNode = Me.treeCats.Nodes.Add(g.Name)
            n.Tag = g
            LoadCats(n)
        Next
    End Sub

    Private Sub LoadCats(parent As TreeNode)
        For Each g As WorksFilterFolder In c_cats.Where(Function(ii) ii.Parent = parent.Tag.ID)
            Dim n As TreeNode = parent.Nodes.Add(g.Name)
            n.Tag = g
            LoadCats(n)
        Next
    End Sub

    Private Sub btnGroupAdd_Click(sender As Object, e As EventArgs) Handles btnGroupAdd.Click
        Dim g As New WorksFilterFolder(0, Nothing)
        ' With a node stored in the menu Tag, the new folder becomes its child; otherwise it is
        ' added at the root.
        If ctxGroups.Tag IsNot Nothing Then g.Parent = ctxGroups.Tag.Tag.ID
        If g.Edit() Then
            If ctxGroups.Tag IsNot Nothing Then
                CType(ctxGroups.Tag, TreeNode).Nodes.Add(g.Name).Tag = g
            Else
                treeCats.Nodes.Add(g.Name).Tag = g
            End If
        End If
    End Sub

    Private Sub btnDelFilter_Click(sender As Object, e As EventArgs) Handles btnDelFilter.Click
        ' The row is deleted by ID. The list and tree change only if the session recorded no
        ' exception, and removing the node also drops its child nodes from the tree.
        PublicData.Session.Execute("delete from [dbo].[WorksFilterFolder] where [wffID] = " & ctxGroups.Tag.Tag.ID, False, Nothing)
        If PublicData.Session.LastException Is Nothing Then
            c_cats.Remove(ctxGroups.Tag.Tag)
            CType(ctxGroups.Tag, TreeNode).Remove()
        End If
    End Sub

    Private Sub btnCatProps_Click(sender As Object, e As EventArgs) Handles btnCatProps.Click
        Dim ng As WorksFilterFolder = ctxGroups.Tag.Tag

        ' After a successful edit, only the node text is refreshed; the filter slots stay as they
        ' were until the folder is clicked again.
        If ng.Edit() Then
            ctxGroups.Tag.Text = ng.Name
        End If
    End Sub
End Class
