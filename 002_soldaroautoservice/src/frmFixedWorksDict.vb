' Edits a dictionary of fixed-price works. The grid has one row per work and one numeric column
' per car class holding that class's fixed price, plus a separate row (rowCosts) holding each
' class's hourly cost for the chosen warehouse and order type. treeCats picks the warehouse and
' type, treeFolders and the search box narrow the work list, and each price edit is written
' straight to the database. Load must run BuildClasses first, because the columns must exist
' before LoadItems and RefreshCosts fill them, and LoadTypes must pick c_warehouse and
' c_selectedtype before either query runs. The c_filter slots are passed to mdlSQL.GetFilter to
' build the where clause of LoadItems.
Imports soldaro.pos
Imports Xceed.Grid
Imports System.Windows.Forms
Imports System
Imports System.Drawing
Imports Xceed.Editors
Imports soldaro.services
Imports soldaro.shop
Imports taa.ui
Imports soldaro.exceed
Imports System.Drawing.Text

Public Class frmFixedWorksDict
    ''' <summary>
    ''' Stays True until the Load handler finishes, so the AfterSelect handlers ignore the node
    ''' selections that LoadTypes and LoadFolders make, and RefreshCosts skips repainting.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Car classes in the same order as the CC columns that BuildClasses adds for them.
    ''' </summary>
    Private c_classes As List(Of CarClass) = New List(Of CarClass)
    Private c_warehouse As Warehouse = Nothing
    Private c_selectedtype As WorkNaryadType
    ''' <summary>
    ''' Slots 0 and 2 are fixed for the form's lifetime, slot 1 is set by treeFolders_AfterSelect
    ''' and slot 3 by btnSearch_Click.
    ''' </summary>
    Private c_filter() As String = {"[workCatalog] is null", "", "workType = 2", ""}

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds a subtree by scanning the whole flat folder list for entries whose Parent equals this
    ''' node's folder ID. Each child is filled recursively before it is attached, so every level
    ''' rescans the full list.
    ''' </summary>
    Private Sub LoadFolders(n As TreeNode, folders As List(Of WorksFolders))
        Dim f As WorksFolders = n.Tag
        For Each ff In folders
            If ff.Parent = f.ID Then
                Dim nn As New TreeNode(ff.Title)
                nn.Tag = ff
                LoadFolders(nn, folders)
                n.Nodes.Add(nn)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads every folder, then adds two bold fixed nodes tagged with the integers 0 (all works)
    ''' and 1 (no folder). Top-level folders with Parent = 0 follow. treeFolders_AfterSelect uses
    ''' the integer tags to tell the fixed nodes from folder nodes.
    ''' </summary>
    Private Sub LoadFolders()
        TreeViewEx.AttachHighlighter(treeFolders)
        TreeViewEx.AttachHighlighter(treeCats)


        Dim reader As SessionReader = Session.ExecuteReader("select * from [dbo].[WorksFolders] order by [wmfPosition], [mwfTitle]")
        Dim folders As New List(Of WorksFolders)
        While reader.Read
            folders.Add(New WorksFolders(reader))
        End While

        reader.Close()

        treeFolders.BeginUpdate()

        With treeFolders.Nodes.Add("Все работы")
            .NodeFont = New Font(Me.Font, FontStyle.Bold)
            .Tag = 0
        End With
        ' c_loading is still True here, so this selection does not trigger a reload.
        treeFolders.SelectedNode = treeFolders.Nodes(0)
        With treeFolders.Nodes.Add("Без категории")
            .NodeFont = New Font(Me.Font, FontStyle.Bold)
            .Tag = 1
        End With
        treeFolders.SelectedNode = treeFolders.Nodes(0)

        For Each f In folders
            If f.Parent = 0 Then
                Dim n As New TreeNode(f.Title)
                n.Tag = f
                LoadFolders(n, folders)
                treeFolders.Nodes.Add(n)
            End If
        Next

        treeFolders.EndUpdate()
    End Sub

    ''' <summary>
    ''' Adds one Double column per car class, named "CC" plus the class ID (class 3 gives "CC3").
    ''' The column Tag keeps the CarClass so the edit handlers can read the class ID back.
    ''' </summary>
    Private Sub BuildClasses()
        Dim rClasses As SessionReader = Session.ExecuteReader("select * from [dbo].[CarClass] order by [cclID]")
        Dim column As Column
        While rClasses.Read()
            Dim carClass As CarClass = New CarClass(rClasses)
            column = New Column(String.Format("CC{0}", carClass.ID), GetType(Double))
            With column
                .Tag = carClass
                .Title = carClass.Title
                .Width = 90
                .FormatSpecifier = "n"
                .ReadOnly = False
            End With
            Me.grdItems.Columns.Add(column)
            ' Handlers attached to the row template cells apply to the data rows that LoadItems
            ' creates with DataRows.AddNew.
            AddHandler Me.dataRowTemplate1.Cells.Item(column.FieldName).EditLeft, AddressOf ChangePrice
            AddHandler Me.dataRowTemplate1.Cells.Item(column.FieldName).Paint, AddressOf PaintPrice
            AddHandler Me.rowCosts.Cells.Item(column.FieldName).EditLeft, AddressOf ChangeChasPrice
            Me.c_classes.Add(carClass)
        End While
        rClasses.Close()
        ' In the cost row only the class columns hold values, so its base-value cell cannot be
        ' edited.
        Me.rowCosts.Cells.Item("itmDefCost").ReadOnly = True
    End Sub

    ''' <summary>
    ''' Blanks every CC cell of the cost row first, so a class with no cost for the new warehouse
    ''' and type shows empty instead of the previous selection's value. Only rows with wtcMark = 0
    ''' and a non-null class are read.
    ''' </summary>
    Private Sub RefreshCosts()
        Dim rCosts As SessionReader = Session.ExecuteReader(String.Format("select * from [dbo].[WorksTimeCosts] where wtcMark = 0 and [wtcWarehouse] = {0} and [wtcType] = {1} and [wtcClass] is not null", c_warehouse.ID, c_selectedtype.ID))
        For Each column As Column In Me.grdItems.Columns
            If column.FieldName.StartsWith("CC") Then
                Me.rowCosts.Cells.Item(column.FieldName).Value = Nothing
            End If
        Next
        While rCosts.Read()
            Me.rowCosts.Cells.Item("CC" & rCosts.Item("wtcClass")).Value = CDbl(rCosts.Item("wtcCost"))
        End While
        rCosts.Close()

        ' PaintPrice multiplies by these values, so once the form is shown the grid is repainted
        ' to update the gray products.
        If Me.c_loading Then Exit Sub
        Me.grdItems.Refresh()
    End Sub

    ''' <summary>
    ''' Runs when editing leaves a class cell in the cost row. Sends class, order type, warehouse
    ''' and the new cost to the stored procedure. After success it rereads all costs so the row
    ''' shows what was stored; after a failure the cell keeps the typed value.
    ''' </summary>
    Private Sub ChangeChasPrice(sender As Object, e As EditLeftEventArgs)
        Dim carClass As CarClass = sender.ParentColumn.Tag
        Dim parameters As soldaro.services.SQL.classSQLCollection = New soldaro.services.SQL.classSQLCollection
        parameters.Add("class", carClass.ID)
        parameters.Add("nartype", c_selectedtype.ID)
        parameters.Add("warehouse", c_warehouse.ID)
        parameters.Add("cost", sender.Value)
        Session.Execute(String.Format("exec dbo.work_ChangeFixedNormochasPrice {0}", parameters.GetSPParameters))
        If Session.LastException IsNot Nothing Then
            UI.Error("Ошибка при изменении цены на работу")
            Exit Sub
        End If
        RefreshCosts()

    End Sub


    ''' <summary>
    ''' Draws a gray product of price and class cost to the left of each price cell's text. An empty
    ''' or zero price falls back to the row's base value (itmDefCost) and its own text stays empty,
    ''' so the product is drawn at the right edge. Example: price 1.5 and cost 1200 show "1.50" with
    ''' 1800 in gray before it. Nothing is drawn when the class has no cost.
    ''' </summary>
    Private Sub PaintPrice(ByVal sender As Object, ByVal e As Xceed.Grid.GridPaintEventArgs)
        If rowCosts.Cells.Item(sender.ParentColumn.FieldName).Value Is Nothing Then Exit Sub

        Dim price As Double = sender.Value
        Dim text As String

        If price = 0 Then
            price = CDbl(sender.ParentRow.Cells("itmDefCost").Value)
        End If


        If sender.Value > 0 Then
            text = FormatNumber(price, 2)
        Else
            text = ""
        End If

        Dim w As Double = e.Graphics.MeasureString(text, grdItems.Font).Width

        ' FormatNumber without a digits argument uses the default number of decimals.
        Dim text1 As String = FormatNumber(price * rowCosts.Cells.Item(sender.ParentColumn.FieldName).Value)
        Dim w1 As Double = e.Graphics.MeasureString(text1, grdItems.Font).Width

        ' The x position subtracts both text widths from the cell width, so the gray text ends
        ' where a flush-right price begins. The y offset is a fixed 3 pixels.
        e.Graphics.DrawString(text1, grdItems.Font, Brushes.Gray, CSng(e.DisplayRectangle.Width - w - w1 - 1), 3)
    End Sub

    ''' <summary>
    ''' The work ID comes from the row Tag set in LoadItems. An empty or negative entry is sent as
    ''' price -1 and the cell is cleared. Otherwise the value is rounded to two decimals away from
    ''' zero (12.345 becomes 12.35) and written back, so the cell matches what was sent. A failure
    ''' is only reported and the cell keeps its value.
    ''' </summary>
    Private Sub ChangePrice(sender As Object, e As EditLeftEventArgs)
        Dim carClass As CarClass = sender.ParentColumn.Tag
        Dim workID As Integer = sender.ParentRow.Tag

        Dim parameters As soldaro.services.SQL.classSQLCollection = New soldaro.services.SQL.classSQLCollection
        parameters.Add("work", workID)
        parameters.Add("nartype", c_selectedtype.ID)
        parameters.Add("class", carClass.ID)
        parameters.Add("warehouse", c_warehouse.ID)

        If sender.Value Is Nothing OrElse sender.Value < 0 Then
            parameters.Add("price", -1)
            sender.Value = Nothing
        Else
            sender.Value = Math.Round(sender.Value, 2, MidpointRounding.AwayFromZero)
            parameters.Add("price", sender.Value)
        End If

        Session.Execute(String.Format("exec dbo.work_ChangeFixedPrice {0}", parameters.GetSPParameters))
        If Session.LastException IsNot Nothing Then
            UI.Error("Ошибка при изменении цены на работу")
        End If
    End Sub

    ''' <summary>
    ''' Lists the current division's warehouse, or every warehouse when the right
    ''' wrk_dic_fixed_level is "all". Or evaluates both sides each time. The first warehouse added
    ''' becomes c_warehouse.
    ''' </summary>
    Private Sub LoadTypes()
        For Each w In Warehouse.GetWarehouses
            If w.ID = DevisionServices.CurrentDevision.Warehouse Or Rights.GetRight("wrk_dic_fixed_level") = "all" Then
                Dim n As TreeNode = Me.treeCats.Nodes.Add(w.Name)
                n.Tag = w
                If Me.c_warehouse Is Nothing Then
                    Me.c_warehouse = w
                    Me.treeCats.SelectedNode = n
                End If
            End If
        Next
        ' Every warehouse node gets a child for each order type. The first type under the first
        ' warehouse becomes c_selectedtype and the selected node, which matches c_warehouse.
        For Each n As TreeNode In Me.treeCats.Nodes
            For Each t As WorkNaryadType In WorkNaryadType.Types
                Dim nn As TreeNode = n.Nodes.Add(t.Name)
                nn.Tag = t
                If Me.c_selectedtype Is Nothing Then
                    Me.treeCats.SelectedNode = nn
                    Me.c_selectedtype = t
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Order matters: columns first, then the warehouse and type defaults, then the rows and costs
    ''' that depend on them, then folders. c_loading is cleared last.
    ''' </summary>
    Private Sub frmFixedWorksDict_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call BuildClasses()
        Call LoadTypes()
        Call LoadItems()
        Call RefreshCosts()
        Call LoadFolders()
        c_loading = False
    End Sub

    ''' <summary>
    ''' The left join returns one reader row per work for each class that has a fixed price, or a
    ''' single row with a null class. Ordering by title then ID keeps one work's rows adjacent. The
    ''' loop starts a new grid row only when workID changes and then fills the class cell. Example:
    ''' work 7 priced for classes 1 and 2 gives two reader rows and one grid row with CC1 and CC2
    ''' set.
    ''' </summary>
    Private Sub LoadItems()
        Dim reader As SessionReader = Session.ExecuteReader(String.Format("select workID, workCode, workTitle, workTime, [workCount], [mwpClass], [mwpPrice], [mwfTitle], [workMaterialNeed] from Works
left outer join [dbo].[WorksFixedPrices] on workID = [mwpWork] and [mwpWarehouse] = {0} and [mwpNaryadType] = {1}
left outer join [dbo].[WorksFolders] on [mwfID] = [workGroup]
{2}
order by workTitle, workID",
                                                                          c_warehouse.ID,
                                                                          c_selectedtype.ID, mdlSQL.GetFilter(Me.c_filter)))
        grdItems.BeginInit()
        ' Rows from the previous filter, warehouse or type are dropped before refilling.
        grdItems.DataRows.Clear()
        Dim pKey As Integer = -1
        Dim dRow As DataRow = Nothing
        While reader.Read
            If pKey <> reader("workID") Then
                pKey = reader("workID")
                If dRow IsNot Nothing Then
                    ' The previous row is finished before the next one is started with AddNew.
                    dRow.EndEdit()
                End If
                dRow = grdItems.DataRows.AddNew
                With dRow
                    .Tag = reader("workID")
                    .Cells.Item("itmID").Value = CInt(reader("workID"))
                    .Cells.Item("itmCode").Value = CStr(reader("workCode"))
                    .Cells.Item("itmName").Value = CStr(reader("workTitle"))
                    .Cells.Item("itmCount").Value = CDbl(Math.Round(reader.Item("workCount"), 2, MidpointRounding.AwayFromZero))
                    If Not IsDBNull(reader("workTime")) Then
                        .Cells.Item("itmDefCost").Value = CDbl(reader("workTime"))
                    End If

                    ' workMaterialNeed codes map 0 to False, 1 to empty and 2 to True, the same
                    ' codes ctxMaterialsCheck_ItemClicked writes. Any other value leaves the cell
                    ' unset.
                    Dim c As Object = reader.Item("workMaterialNeed")
                    If c = 0 Then
                        .Cells.Item("itmMaterials").Value = False
                    ElseIf c = 1 Then
                        .Cells.Item("itmMaterials").Value = Nothing
                    ElseIf c = 2 Then
                        .Cells.Item("itmMaterials").Value = True
                    End If

                    If Not IsDBNull(reader("mwfTitle")) Then
                        .Cells.Item("itmFolder").Value = CStr(reader("mwfTitle"))
                    End If

                End With
            End If
            If Not IsDBNull(reader("mwpClass")) Then
                With dRow.Cells.Item(String.Format("CC{0}", CInt(reader("mwpClass"))))
                    .Value = CDbl(reader("mwpPrice"))
                    If Not IsDBNull(reader("workTime")) Then
                        ' A class price below the work's base value is highlighted. For example,
                        ' price 1.0 against workTime 1.5 turns the cell khaki.
                        If .Value < reader("workTime") Then
                            .BackColor = Color.Khaki
                        End If
                    End If
                End With
            End If

        End While
        ' The loop only finishes a row when the next work starts, so the last row is finished
        ' here.
        If dRow IsNot Nothing Then
            dRow.EndEdit()
        End If
        reader.Close()
        Me.grdItems.EndInit()
    End Sub

    ''' <summary>
    ''' Only order-type nodes change the selection. The warehouse is taken from the parent node, so
    ''' both stay consistent. Warehouse nodes are ignored.
    ''' </summary>
    Private Sub treeCats_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeCats.AfterSelect
        If c_loading Then Exit Sub
        If TypeOf e.Node.Tag Is WorkNaryadType Then
            Me.c_selectedtype = e.Node.Tag
            Me.c_warehouse = e.Node.Parent.Tag
            Call RefreshCosts()
            Call LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Saves the edited base value as the work's Time. Zero or negative is stored as 0 and the cell
    ''' is shown empty. The grid is repainted because PaintPrice falls back to this value for empty
    ''' class prices.
    ''' </summary>
    Private Sub DefaultPrice_EditLeft(sender As Object, e As EditLeftEventArgs) Handles celldataRowTemplate1Column13.EditLeft
        Dim w As Works = New Works(sender.ParentRow.Tag)
        If sender.value <= 0 Then
            w.Time = 0
        Else
            w.Time = Math.Round(sender.Value, 2, MidpointRounding.AwayFromZero)
        End If
        If w.Save Then
            If w.Time > 0 Then
                sender.Value = w.Time
            Else
                sender.Value = Nothing
            End If
            Me.grdItems.Refresh()
        Else
            UI.Error("Ошибка при изменении базовой цены")
        End If
    End Sub

    Private Sub btnAddWork_Click(sender As Object, e As EventArgs)
        Dim w As Works = New Works()
        w.Type = 2
        If w.Edit() Then
            Call LoadItems()
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the work menu at the cell's left edge just below the row: the mouse offset inside the
    ''' cell is removed and the row height added. For e.X = 40, e.Y = 5 and height 20, the point
    ''' moves 40 left and 15 down. The cell is stored in ctxWork.Tag for btnHistory_Click.
    ''' </summary>
    Private Sub ShowWorkContext(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column1.MouseUp, celldataRowTemplate1Column11.MouseUp, celldataRowTemplate1Column12.MouseUp

        If e.Button = MouseButtons.Right Then
            Dim pos As Point = Cursor.Position
            pos.X -= e.X
            pos.Y -= (e.Y - sender.ParentRow.Height)
            With Me.ctxWork
                .Tag = sender
                .Show(pos)
            End With
        End If

    End Sub

    ''' <summary>
    ''' Double-click opens the work editor; rows are reloaded only if it reports a save.
    ''' </summary>
    Private Sub EditWork(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick
        Dim w As Works = New Works(sender.ParentRow.Tag)
        If w.Edit Then
            LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' ctxFolders.Tag records the right-clicked node, or Nothing for empty space. btnFolderAdd,
    ''' btnFolderProp, btnCatDelete and btnWorkAdd act on it, and ctxFolders_Opening enables them
    ''' according to it.
    ''' </summary>
    Private Sub ShowFolderContext(sender As Object, e As MouseEventArgs) Handles treeFolders.MouseUp
        If e.Button = MouseButtons.Right Then
            Dim n As TreeNode = treeFolders.GetNodeAt(e.X, e.Y)
            If n Is Nothing Then
                With Me.ctxFolders
                    treeFolders.SelectedNode = Nothing
                    .Tag = Nothing
                    .Show(Cursor.Position)
                End With
            Else
                With Me.ctxFolders
                    treeFolders.SelectedNode = n
                    .Tag = n
                    .Show(Cursor.Position)
                End With
            End If
        End If
    End Sub


    ''' <summary>
    ''' Folder nodes are tested before the integer tags. Only the "all works" node clears the folder
    ''' filter and shows the folder column. Any selection reloads the rows with the other filter
    ''' slots unchanged.
    ''' </summary>
    Private Sub treeFolders_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeFolders.AfterSelect
        If c_loading Then Exit Sub

        Me.itmFolder.Visible = False
        If TypeOf e.Node.Tag Is WorksFolders Then
            Me.c_filter(1) = String.Format("[workGroup] = {0}", CType(e.Node.Tag, WorksFolders).ID)

        ElseIf e.Node.Tag = 0 Then
            Me.itmFolder.Visible = True
            Me.c_filter(1) = ""
        ElseIf e.Node.Tag = 1 Then
            Me.c_filter(1) = "[workGroup] is null"
        End If
        Call LoadItems()
    End Sub


    ''' <summary>
    ''' Without a target the folder goes to the root with Parent 0; otherwise it goes under the
    ''' right-clicked folder. The new node is appended, so it ignores position order until the tree
    ''' is reloaded.
    ''' </summary>
    Private Sub btnFolderAdd_Click(sender As Object, e As EventArgs) Handles btnFolderAdd.Click
        If Me.ctxFolders.Tag Is Nothing Then
            Dim folder As WorksFolders = New WorksFolders()
            folder.Parent = 0
            If folder.Edit Then
                Me.treeFolders.Nodes.Add(folder.Title).Tag = folder
            End If
        Else
            Dim parentNode As TreeNode = Me.ctxFolders.Tag
            Dim folder As WorksFolders = New WorksFolders()
            folder.Parent = CType(parentNode.Tag, WorksFolders).ID
            If folder.Edit Then
                parentNode.Nodes.Add(folder.Title).Tag = folder
            End If
        End If
    End Sub


    ''' <summary>
    ''' Reached only for folder nodes, because ctxFolders_Opening enables it only then. The node
    ''' text follows the edited title.
    ''' </summary>
    Private Sub btnFolderProp_Click(sender As Object, e As EventArgs) Handles btnFolderProp.Click
        With CType(Me.ctxFolders.Tag, TreeNode)
            Dim folder As WorksFolders = .Tag
            If folder.Edit Then
                .Text = folder.Title
            End If
        End With
    End Sub

    ''' <summary>
    ''' Everything starts disabled. Empty space allows only adding a root folder, and the two fixed
    ''' nodes allow nothing.
    ''' </summary>
    Private Sub ctxFolders_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ctxFolders.Opening
        Me.btnFolderAdd.Enabled = False
        Me.btnFolderProp.Enabled = False
        Me.btnCatDelete.Enabled = False
        If Me.ctxFolders.Tag Is Nothing Then
            Me.btnFolderAdd.Enabled = True
        Else
            If TypeOf Me.ctxFolders.Tag.Tag Is WorksFolders Then
                Me.btnFolderAdd.Enabled = True
                Me.btnCatDelete.Enabled = True
                Me.btnFolderProp.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selected data rows become a comma list of work IDs such as "5,9,12". A chosen folder ID of 0
    ''' is written as null, which puts the works under the "no folder" node.
    ''' </summary>
    Private Sub btnWorkMoveTo_Click(sender As Object, e As EventArgs) Handles btnWorkMoveTo.Click
        Dim folder As WorksFolders = (New frmWorksFolderSelect).SelectFolder()
        If folder IsNot Nothing Then
            Dim s As String = ""
            For Each r In grdItems.SelectedRows
                If TypeOf r Is DataRow Then
                    s = s & If(s = "", "", ",") & r.Tag
                End If
            Next
            Session.Execute("update [dbo].[Works] set [workGroup] = " & If(folder.ID = 0, "null", folder.ID) & " where [workID] in (" & s & ")")
            If Session.LastException IsNot Nothing Then
                UI.Error(Session.LastException.Message)
                Exit Sub
            End If
            Call LoadItems()
        End If
    End Sub

    Private Sub btnWorkAdd_Click(sender As Object, e As EventArgs) Handles btnWorkAdd.Click
        Dim w As Works = New Works()
        ' Type 2 matches filter slot 2, so a saved work shows up after the reload. Its group is
        ' the right-clicked folder, if any.
        w.Type = 2
        If ctxFolders.Tag IsNot Nothing AndAlso TypeOf ctxFolders.Tag.Tag Is WorksFolders Then
            w.Group = CType(ctxFolders.Tag.Tag, WorksFolders).ID
        End If
        If w.Edit Then
            Call LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Collects the selected work IDs the same way as the move command and deletes only after
    ''' confirmation and when at least one data row is selected.
    ''' </summary>
    Private Sub btnWorkDelete_Click(sender As Object, e As EventArgs) Handles btnWorkDelete.Click
        Dim s As String = ""
        For Each r In grdItems.SelectedRows
            If TypeOf r Is DataRow Then
                s = s & If(s = "", "", ",") & r.Tag
            End If
        Next
        If s <> "" Then
            If UI.QuestionImportant("Вы действительно хотите удалить выбранные работы из справочника?") Then
                Session.Execute(String.Format("delete from [dbo].[Works] where [workID] in ({0})", s))
                If Session.LastException IsNot Nothing Then
                    UI.Error(String.Format("Ошибка при удалении работ: {0}", Session.LastException.Message))
                    Exit Sub
                End If
                Call LoadItems()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Positions the materials menu the same way as ShowWorkContext.
    ''' </summary>
    Private Sub ShowMatContext(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column16.MouseUp
        If e.Button = MouseButtons.Right Then
            Dim pos As Point = Cursor.Position
            pos.X -= e.X
            pos.Y -= (e.Y - sender.ParentRow.Height)
            Me.ctxMaterialsCheck.Show(pos)
        End If
    End Sub
   

    Private Sub ctxMaterialsCheck_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ctxMaterialsCheck.Opening

    End Sub


    ''' <summary>
    ''' Each menu item's Tag holds the code 0, 1 or 2, which is mapped to the cell value and written
    ''' as workMaterialNeed. Grid cells change before the update, so after a failure they show the
    ''' new value until the next reload.
    ''' </summary>
    Private Sub ctxMaterialsCheck_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ctxMaterialsCheck.ItemClicked
        Dim flag As Integer = e.ClickedItem.Tag
        Dim value As Object = Nothing
        Select Case flag
            Case 0
                value = False
            Case 1
                value = Nothing
            Case 2
                value = True
        End Select
        Dim s As String = ""
        For Each r In grdItems.SelectedRows
            If TypeOf r Is DataRow Then
                s = s & If(s = "", "", ",") & r.Tag
                r.Cells("itmMaterials").Value = value

            End If
        Next
        If s <> "" Then
            Session.Execute(String.Format("update works set [workMaterialNeed] = {0} where workID in ({1})", flag, s))
            If Session.LastException IsNot Nothing Then
                UI.Error(Session.LastException)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the folder row and removes its node, with any child nodes, only if the statement
    ''' succeeded.
    ''' </summary>
    Private Sub btnCatDelete_Click(sender As Object, e As EventArgs) Handles btnCatDelete.Click
        Dim parentNode As TreeNode = Me.ctxFolders.Tag
        If parentNode Is Nothing Then Exit Sub
        Dim folder As WorksFolders = parentNode.Tag
        Session.Execute(String.Format("delete from [dbo].[WorksFolders] where [mwfID] = {0}", folder.ID))
        If Session.LastException Is Nothing Then
            parentNode.Remove()
        Else
            UI.Error(Session.LastException)
        End If
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Me.LoadItems()
    End Sub

    ''' <summary>
    ''' Opens the contract list as an MDI child, limited to contracts that have at least one
    ''' non-null cost in WorksTimeContractCosts.
    ''' </summary>
    Private Sub btnPersonalPrices_Click(sender As Object, e As EventArgs) Handles btnPersonalPrices.Click
        With New frmContracts
            .SetCondition("contID in (select [wcncContract] from [dbo].[WorksTimeContractCosts] where [wcncCost] is not null)")
            .MdiParent = PrimaryWindow
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Enter runs the search; Handled stops the character from reaching the box.
    ''' </summary>
    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Only slot 3 changes, so a search stays limited by the current folder. It matches on ID, code
    ''' and title.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Me.c_filter(3) = mdlSQL.GetSearchConditionByMultyField(Me.txtSearch.Text, "workID,workCode,workTitle")
        Call LoadItems()
    End Sub

    ''' <summary>
    ''' The work comes from the cell stored by ShowWorkContext. The journal is limited to orders
    ''' with an entry for that work.
    ''' </summary>
    Private Sub btnHistory_Click(sender As Object, e As EventArgs) Handles btnHistory.Click
        Dim workID As Integer = Me.ctxWork.Tag.ParentRow.Tag
        With New frmJournal
            .MdiParent = PrimaryWindow
            .SetCondition(String.Format("wknID in (select [wneNaryad] from [dbo].[WorkNaryadEntry] where [wneWorkID] = {0})", workID))
            .Show()
        End With
    End Sub

End Class
