Imports System.Windows.Forms
Imports System.Drawing
Imports soldaro.services
Imports soldaro.services.mdlSQL
Imports soldaro.services.SQL
Imports soldaro.shop
Imports soldaro.pos
Imports soldaro.tasks
Imports lordetra.ui

''' <summary>
''' Form showing the work catalog in a grid with one price column per car class, plus a costs row
''' holding each class's hourly cost for the current warehouse and order type.
''' </summary>
Public Class frmFixedPriceList
    ''' <summary>
    ''' Stays True until the Load handler finishes. While it is True, tree selection events raised
    ''' as nodes are added do not reload items, and RefreshCosts skips the grid refresh.
    ''' </summary>
    Private c_loading As Boolean = True
    Private c_warehouse As New soldaro.pos.Warehouse(DevisionServices.CurrentDevision.Warehouse, Nothing)
    Private c_selectedtype As WorkNaryadType = WorkNaryadType.Types("0")
    Private c_classes As New System.Collections.Generic.List(Of CarClass)
    ''' <summary>
    ''' WHERE fragments that GetFilter joins for LoadItems. Tree selection and search replace slot 1
    ''' with a folder or search condition; the other slots stay fixed.
    ''' </summary>
    Private c_filter() As String = {"[workCatalog] is null", "", "workType = 2", "workActive = 1"}

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Recursively attaches each folder whose Parent equals the ID of the folder in n.Tag, so n.Tag
    ''' must hold a WorksFolders. Each child's subtree is filled before the child is added, and the
    ''' whole list is scanned at every level.
    ''' </summary>
    Private Sub LoadFolders(ByVal n As TreeNode, ByVal folders As System.Collections.Generic.List(Of WorksFolders))
        Dim c As WorksFolders = n.Tag
        For Each f As WorksFolders In folders
            If f.Parent = c.ID Then
                Dim nf As New TreeNode(f.Title)
                nf.Tag = f
                LoadFolders(nf, folders)
                n.Nodes.Add(nf)
            End If
        Next
    End Sub

    Private Sub LoadFolders()
        TreeViewEx.AttachHighlighter(Me.treeFolders)

        ' Folders are read into a list first so the tree can be built from them after the reader
        ' is closed.
        Dim sr As SessionReader = PublicData.Session.ExecuteReader("select * from [dbo].[WorksFolders] order by [wmfPosition], [mwfTitle]", False, Nothing)
        Dim lfolders As New System.Collections.Generic.List(Of WorksFolders)
        While sr.Read()
            lfolders.Add(New WorksFolders(sr))
        End While
        sr.Close()

        treeFolders.BeginUpdate()
        ' Tag 0 marks the all-works node and tag 1 the uncategorised node; treeFolders_AfterSelect
        ' tells these integer tags apart from WorksFolders tags.
        Dim rn As TreeNode = treeFolders.Nodes.Add("Все работы")
        rn.NodeFont = New Drawing.Font(Me.Font, FontStyle.Bold)
        rn.Tag = 0
        rn = Nothing
        treeFolders.SelectedNode = treeFolders.Nodes(0)

        rn = Me.treeFolders.Nodes.Add("Без категории")
        rn.NodeFont = New Drawing.Font(Me.Font, FontStyle.Bold)
        rn.Tag = 1
        rn = Nothing
        treeFolders.SelectedNode = treeFolders.Nodes(0)

        ' Top-level folders have Parent 0, and their subtrees are built from the same list.
        For Each wf As WorksFolders In lfolders
            If wf.Parent = 0 Then
                Dim n As New TreeNode(wf.Title)
                n.Tag = wf
                LoadFolders(n, lfolders)
                Me.treeFolders.Nodes.Add(n)
            End If
        Next

        treeFolders.EndUpdate()
    End Sub

    ''' <summary>
    ''' Adds one Double column per car class, named "CC" plus the class ID (class 3 gives column
    ''' CC3), with the CarClass in its Tag. RefreshCosts, LoadItems and PaintPrice find cells by
    ''' that name, so this must run before them.
    ''' </summary>
    Private Sub BuildClasses()
        Dim sr As SessionReader = PublicData.Session.ExecuteReader("select * from [dbo].[CarClass] order by [cclID]", False, Nothing)

        While sr.Read()
            Dim c As New CarClass(sr)
            Dim column As New Xceed.Grid.Column(String.Format("CC{0}", c.ID), GetType(Double))
            With column
                .Tag = c
                .Title = c.Title
                .Width = 90
                .FormatSpecifier = "n"
            End With
            Me.grdItems.Columns.Add(column)
            ' Each class cell in the data rows is custom-painted, and leaving an edited cell in
            ' the costs row saves the new cost.
            AddHandler CType(dataRowTemplate1.Cells(column.FieldName), Xceed.Grid.VisualGridElement).Paint, AddressOf Me.PaintPrice
            AddHandler rowCosts.Cells(column.FieldName).EditLeft, AddressOf Me.ChangeChasPrice
            c_classes.Add(c)
        End While

        sr.Close()
    End Sub

    ''' <summary>
    ''' Reloads the per-class costs for the current warehouse and order type into rowCosts. Cells
    ''' are cleared first, so a class with no stored cost shows empty instead of a previous value.
    ''' </summary>
    Private Sub RefreshCosts()
        Dim sr As SessionReader = PublicData.Session.ExecuteReader(String.Format("select * from [dbo].[WorksTimeCosts] where wtcMark = 0 and [wtcWarehouse] = {0} and [wtcType] = {1} and [wtcClass] is not null", c_warehouse.ID, c_selectedtype.ID), False, Nothing)

        For Each column As Xceed.Grid.Column In grdItems.Columns
            If column.FieldName.StartsWith("CC") Then
                rowCosts.Cells(column.FieldName).Value = Nothing
            End If
        Next

        While sr.Read()
            ' The wtcClass value becomes the column-name suffix, so it has to match a column built
            ' by BuildClasses.
            rowCosts.Cells.Item("CC" & sr("wtcClass")).Value = CType(sr("wtcCost"), Double)
        End While
        sr.Close()
        If (c_loading) Then Exit Sub
        grdItems.Refresh()
    End Sub

    ''' <summary>
    ''' Saves the edited cost of one class column through the stored procedure, keyed by class,
    ''' order type and warehouse. Costs are reloaded only when the session reports no exception.
    ''' </summary>
    Private Sub ChangeChasPrice(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs)
        Dim c As CarClass = sender.ParentColumn.Tag
        Dim p As New classSQLCollection
        With p
            .Add("class", c.ID, False)
            .Add("nartype", c_selectedtype.ID, False)
            .Add("warehouse", Me.c_warehouse.ID, False)
            .Add("cost", sender.Value, False)
        End With
        PublicData.Session.Execute(String.Format("exec dbo.work_ChangeFixedNormochasPrice {0}", p.GetSPParameters()), False, Nothing)
        If PublicData.Session.LastException IsNot Nothing Then
            UI.Error("Ошибка при изменении цены на работу", Nothing)
        Else
            RefreshCosts()
        End If
    End Sub

    ''' <summary>
    ''' Draws, in gray, the cell price multiplied by this column's cost from rowCosts, and draws
    ''' nothing when that cost is empty. A zero price falls back to itmDefCost. For example, price 2
    ''' and cost 500 draw 1,000. The text is placed left of the right edge by the widths of both p1
    ''' and p2.
    ''' </summary>
    Private Sub PaintPrice(ByVal sender As Object, ByVal e As Xceed.Grid.GridPaintEventArgs)
        If rowCosts.Cells.Item(sender.ParentColumn.FieldName).Value Is Nothing Then Exit Sub
        Dim price As Double = sender.Value
        If (price = 0) Then
            price = sender.ParentRow.Cells("itmDefCost").Value
        End If
        Dim p1 As String
        If (sender.Value > 0) Then
            p1 = FormatNumber(price, 2)
        Else
            p1 = ""
        End If
        Dim w1 As Double = e.Graphics.MeasureString(p1, grdItems.Font).Width

        Dim p2 As String = FormatNumber(price * rowCosts.Cells.Item(sender.ParentColumn.FieldName).Value, -1)
        Dim w2 As Double = e.Graphics.MeasureString(p2, grdItems.Font).Width

        e.Graphics.DrawString(p2, grdItems.Font, Drawing.Brushes.Gray, e.DisplayRectangle.Width - w1 - w2 - 1, 3)
    End Sub

    ''' <summary>
    ''' Rebuilds all rows from a query that left-joins fixed prices, so one work can return one row
    ''' per class. Results are sorted by title and then ID, which keeps each work's rows together.
    ''' </summary>
    Private Sub LoadItems()
        Dim sr As SessionReader = PublicData.Session.ExecuteReader(String.Format("select workID, workCode, workTitle, workTime, [workCount], [mwpClass], [mwpPrice], [mwfTitle], [workMaterialNeed] from Works
left outer join [dbo].[WorksFixedPrices] on workID = [mwpWork] and [mwpWarehouse] = {0} and [mwpNaryadType] = {1}
left outer join [dbo].[WorksFolders] on [mwfID] = [workGroup]
{2}
order by workTitle, workID", c_warehouse.ID, c_selectedtype.ID, GetFilter(c_filter)), False, Nothing)
        grdItems.BeginInit()

        grdItems.DataRows.Clear()

        Dim curID As Integer = -1
        Dim currentRow As Xceed.Grid.DataRow = Nothing
        While sr.Read()
            ' A new workID starts a new grid row, and the previous row is committed with EndEdit
            ' first.
            If curID <> sr("workID") Then
                curID = CType(sr("workID"), Integer)
                If (currentRow IsNot Nothing) Then currentRow.EndEdit()
                currentRow = grdItems.DataRows.AddNew
                With currentRow
                    .Tag = sr("workID")
                    .Cells.Item("itmID").Value = CType(sr("workID"), Integer)
                    .Cells.Item("itmCode").Value = CType(sr("workCode"), String)
                    .Cells.Item("itmName").Value = CType(sr("workTitle"), String)
                    .Cells.Item("itmCount").Value = CType(Math.Round(sr("workCount"), 2, MidpointRounding.AwayFromZero), Double)
                    If Not IsDBNull(sr("workTime")) Then
                        .Cells.Item("itmDefCost").Value = CType(sr("workTime"), Double)
                    End If
                    ' workMaterialNeed values 0, 1 and 2 map to unchecked, empty and checked in
                    ' the materials cell.
                    Select Case sr("workMaterialNeed")
                        Case 0
                            .Cells.Item("itmMaterials").Value = False
                        Case 1
                            .Cells.Item("itmMaterials").Value = Nothing
                        Case 2
                            .Cells.Item("itmMaterials").Value = True
                    End Select
                    If Not IsDBNull(sr("mwfTitle")) Then
                        .Cells.Item("itmFolder").Value = CType(sr("mwfTitle"), String)
                    End If
                End With
            End If
            ' Each joined price row fills its class column. A price below workTime is shaded
            ' khaki, for example price 1.5 against workTime 2.
            If Not IsDBNull(sr("mwpClass")) Then
                With CType(currentRow.Cells.Item(String.Format("CC{0}", CType(sr("mwpClass"), Integer))), Xceed.Grid.Cell)
                    .Value = CType(sr("mwpPrice"), Double)
                    If Not IsDBNull(sr("workTime")) Then
                        If (.Value < sr("workTime")) Then .BackColor = Color.Khaki
                    End If
                End With
            End If
        End While
        If (currentRow IsNot Nothing) Then
            currentRow.EndEdit()
        End If
        sr.Close()
        grdItems.EndInit()
    End Sub

    ''' <summary>
    ''' Sets filter slot 1 from the selected node: a folder filters by workGroup, tag 0 clears the
    ''' filter and shows the folder column, and tag 1 keeps only works with no group.
    ''' </summary>
    Private Sub treeFolders_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeFolders.AfterSelect
        If (c_loading) Then Exit Sub
        itmFolder.Visible = False
        If (TypeOf (e.Node.Tag) Is WorksFolders) Then
            c_filter(1) = String.Format("[workGroup] = {0}", CType(e.Node.Tag, WorksFolders).ID)
        ElseIf (e.Node.Tag = 0) Then
            itmFolder.Visible = True
            c_filter(1) = ""
        ElseIf (e.Node.Tag = 1) Then
            c_filter(1) = "[workGroup] is null"
        End If
        LoadItems()
    End Sub

    ''' <summary>
    ''' The order matters here. Columns must exist before items and costs are loaded, and c_loading
    ''' is cleared last so that building the tree does not trigger reloads.
    ''' </summary>
    Private Sub frmFixedPriceList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.BuildClasses()
        Me.LoadItems()
        Me.RefreshCosts()
        Me.LoadFolders()
        c_loading = False
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    ''' <summary>
    ''' Applies the search text across ID, code and title as a temporary slot-1 condition. The
    ''' folder condition is then restored, so later reloads use the folder filter again.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim f1 As String = c_filter(1)
        c_filter(1) = GetSearchConditionByMultyField(Me.txtSearch.Text, "workID,workCode,workTitle")
        LoadItems()
        c_filter(1) = f1
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        If (e.KeyChar = Chr(13)) Then
            e.Handled = True
            ' Pressing Enter in the search box runs the search, and the key is marked handled.
            Me.btnSearch.PerformClick()
        End If
    End Sub
End Class
