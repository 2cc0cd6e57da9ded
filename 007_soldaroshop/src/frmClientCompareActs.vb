Imports soldaro.exceed
Imports soldaro.pos
Imports soldaro.services
Imports taa.ui

Public Class frmClientCompareActs

    ''' <summary>
    ''' Comma-separated IDs of every organisation returned by Organisation.GetOrgs(True), built once
    ''' by LoadFirms; SetFilter uses it when the "all organisations" entry is selected, so
    ''' organisations 3 and 7 give "orgID in (3, 7)".
    ''' </summary>
    Dim all_org_ids = ""

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub BuildTree()
        ' whr(0) limits the tree by the "compact_assigned" right and whr(1) keeps only active
        ' divisions. Any other right value leaves whr(0) empty, so only the active condition
        ' applies.
        Dim whr() As String = {"", "otdActive = 1"}
        Select Case Rights.GetRight("compact_assigned")
            Case "dev" : whr(0) = "otdID = " & DevisionServices.CurrentDevision.ID
            Case "shop" : whr(0) = "otdWarehouse = " & DevisionServices.CurrentDevision.Warehouse
            Case "all" : whr(0) = ""
        End Select

        ' This top node has no Tag, so clicking it makes SetAssignFilter clear the shop/division
        ' condition.
        If Rights.GetRight("compact_assigned") = "all" Then treeObject.Nodes.Add("Общие договора")

        ' Sorting by warehouse short name keeps each warehouse's divisions together, which
        ' FillStruct needs because it starts a new shop node whenever whID changes.
        Program.Session.ExecuteReader("select * from [dbo].[Warehouse]  inner join [dbo].[Devision] on otdWarehouse = whID " & GetFilter(whr) & "
                                                                       order by [whShotName], otdName", AddressOf FillStruct, 60)


    End Sub

    Private Sub LoadFirms()
        ' Index 0 is a text placeholder that SetFilter reads as "all organisations", so real
        ' organisations start at index 1.
        cmbFirm.Items.Add("Все организации")
        For Each v As Organisation In Organisation.GetOrgs(True)
            cmbFirm.Items.Add(v)
            all_org_ids &= If(all_org_ids = "", v.ID, ", " & v.ID)
        Next
        ' This raises SelectedIndexChanged, but c_loading is still True during form load, so no
        ' query runs yet.
        cmbFirm.SelectedIndex = 0
    End Sub

    Dim WithEvents c_filterrow As FilterRow
    Dim c_loading As Boolean = True
    ''' <summary>
    ''' Slot use: 0 organisation, 1 right-based scope, 2 tree selection, 3 filter row, 6 waiting
    ''' state, 7 external condition; slots 4 and 5 are never set here. LoadItems passes all eight to
    ''' GetFilter.
    ''' </summary>
    ReadOnly c_filter() As String = {"", "", "", "", "", "", "", ""}
    Public Sub ShowByCondition(ByVal cond As String)
        ' Set before Show so the first LoadItems during form load already includes this condition.
        c_filter(7) = cond

        MdiParent = soldaro.pos.Program.PrimaryWindow
        Show()
    End Sub
    Private Sub SetFilter()
        If cmbFirm.SelectedIndex = 0 Then
            c_filter(0) = String.Format("orgID in ({0})", all_org_ids)
        Else
            c_filter(0) = "orgID = " & cmbFirm.SelectedItem.ID
        End If

        If chkWait.Checked = True Then
            c_filter(6) = "[actCompleted] is null"
        Else
            c_filter(6) = ""
        End If

    End Sub
    Private Sub LoadItems()
        ' The combo box and checkbox are read again before every query, so each reload reflects
        ' their current state.
        SetFilter()
        Dim reader = Program.Session.ExecuteReader("select * from dbo.contract_CompareActs " & GetFilter(c_filter) & " order by actID", False, Nothing)

        grdItems.BeginInit()
        Try
        ' Clearing happens inside Try so the Finally block still closes the reader and ends grid
        ' initialisation if reading fails.
        grdItems.DataRows.Clear()
        While reader.Read
            Dim row = grdItems.DataRows.AddNew
            ' The Tag keeps actID for OpenAct and btnDelete_Click.
            row.Tag = reader("actID")
            row.Cells("itmID").Value = CType(reader("actID"), Integer)
            row.Cells("itmInNum").Value = CType(reader("actInNumber"), String)
            row.Cells("itmDate").Value = CType(reader("actDate"), Date)
            row.Cells("itmFirm").Value = CType(reader("orgName"), String)
            row.Cells("itmClient").Value = CType(reader("clName"), String)
            row.Cells("itmShop").Value = CType(reader("whName") & " / " & reader("otdName"), String)
            row.Cells("itmAuthor").Value = CType(reader("mngName"), String)
            row.Cells("itmComment").Value = CType(reader("actComment"), String)

            ' Null dates leave the cells empty; a null actCompleted is what chkWait treats as
            ' still waiting.
            If Not IsDBNull(reader("actOuted")) Then row.Cells("itmOuted").Value = CType(reader("actOuted"), Date)
            If Not IsDBNull(reader("actCompleted")) Then row.Cells("itmReturned").Value = CType(reader("actCompleted"), Date)
            row.EndEdit()
        End While
        Finally
        reader.Close()
        grdItems.EndInit()
        End Try
    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub frmClientCompareActs_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Deletion is allowed only when the right's value is exactly the string "True".
        btnDelete.Enabled = (Rights.GetRight("compare_delete") = "True")

        TreeViewEx.AttachHighlighter(treeObject)

        BuildTree()

        LoadFirms()

        c_filterrow = New FilterRow(grdItems)
        With c_filterrow
            .AddDirectInteger("itmID", "actID")
            .AddTextField("itmFirm", "orgName")
            .AddTextField("itmClient", "clName")
        End With
        ' Order matters: the scope filter and combo box must be ready before c_loading is cleared
        ' and the first load runs.
        SetClearWideFilter()

        c_loading = False
        LoadItems()
    End Sub

    Private Sub cmbFirm_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbFirm.SelectedIndexChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub SetClearWideFilter()
        Select Case Rights.GetRight("compact_assigned")
            Case "dev" : c_filter(1) = "[actDevision] = " & DevisionServices.CurrentDevision.ID
            Case "shop" : c_filter(1) = "[actShop] = " & DevisionServices.CurrentDevision.Warehouse
            Case "all" : c_filter(1) = ""
            ' For an unknown right value, slot 1 stays unchanged, so no scope restriction is
            ' added.
            Case Else : Exit Sub
        End Select
    End Sub

    Private Sub SetAssignFilter(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles treeObject.MouseUp
        ' Clicking empty space or an untagged node produces an empty condition, which removes the
        ' tree restriction.
        Dim node As TreeNode = treeObject.GetNodeAt(e.X, e.Y)
        Dim fld_cond As String = ""

        If Not node Is Nothing Then
            Dim obj = node.Tag
            If TypeOf obj Is Warehouse Then
                fld_cond = "[actShop] = " & obj.ID
            ElseIf TypeOf obj Is Devision Then
                fld_cond = "[actDevision] = " & obj.ID
            Else
                fld_cond = ""
            End If
        Else
            fld_cond = ""
        End If


        ' Reloads only when the condition changes, so clicking the same node twice does not query
        ' again.
        If fld_cond <> c_filter(2) Then
            c_filter(2) = fld_cond

            LoadItems()
        End If
    End Sub

    Private Sub OpenAct(sender As Object, e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column18.DoubleClick, celldataRowTemplate1Column19.DoubleClick
        ' Every listed cell's double-click opens the act whose ID is stored in the parent row's
        ' Tag.
        Dim act As New ClientCompareActs(CInt(sender.ParentRow.Tag), Nothing)
        act.Open()
    End Sub

    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        Dim cancels As String = ""
        For Each v In grdItems.SelectedRows
            ' Only data rows are collected; for example, rows with IDs 5 and 9 give "5,9".
            If TypeOf v Is Xceed.Grid.DataRow Then
                cancels &= If(cancels = "", "", ",") & v.Tag
            End If
        Next
        If cancels <> "" Then
            ' Acts that have actOuted or actCompleted set are not deleted, so they still appear
            ' after the reload.
            Program.Session.Execute("delete from [dbo].[ClientCompareActs] where actID in (" & cancels & ") and [actOuted] is null and [actCompleted] is null", False, Nothing)
            If Program.Session.LastException Is Nothing Then
                LoadItems()
            Else
                ' On failure the error is shown and the list is not reloaded.
                UI.Error(Program.Session.LastException, Nothing)
            End If

        End If
    End Sub

    Private Sub c_filterrow_FilterUpdated(sender As FilterRow) Handles c_filterrow.FilterUpdated
        ' Slot 3 is replaced by the filter row's current filter text, and the list is requeried.
        c_filter(3) = c_filterrow.GetCurrentFilter
        LoadItems()
    End Sub

    Private Sub FillStruct(ByVal reader As Session.ReaderArgs)
        Dim cur_nodes As TreeNode = Nothing
        ' cur_shop starts at 0, so the first row whose whID differs from 0 opens the first
        ' warehouse node.
        Dim cur_shop As Integer = 0

        While reader.Read
            If reader.Values("whID") <> cur_shop Then
                cur_shop = reader.Values("whID")
                If Not cur_nodes Is Nothing Then
                    ' A finished warehouse node is attached only when the next warehouse begins;
                    ' the last one is attached after the loop.
                    treeObject.Nodes.Add(cur_nodes)
                End If

                Dim shop = New Warehouse(reader)
                Dim newNode As New TreeNode(reader.Values("whName"))
                newNode.Tag = shop
                cur_nodes = newNode

            End If
            ' Each row becomes a division child of the current warehouse node, with the Devision
            ' object stored as its Tag for SetAssignFilter.
            Dim dev = New Devision(reader)
            Dim newNode2 As New TreeNode(dev.Name)
            newNode2.Tag = dev

            cur_nodes.Nodes.Add(newNode2)
        End While

        If Not cur_nodes Is Nothing Then treeObject.Nodes.Add(cur_nodes)
    End Sub

End Class
