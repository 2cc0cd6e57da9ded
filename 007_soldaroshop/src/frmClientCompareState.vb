' Shows contracts from the contract_CompareActsState view in a grid, with days since the last act
' and days spent waiting for a signature. The query is narrowed by independent SQL fragments held
' in c_filter. The branch tree, contract-type tree, filter row, organisation combo and checkboxes
' each write their own slot and then call LoadItems, which passes the whole array through
' mdlSQL.GetFilter into the query. Form load must fill the trees, the organisation list, the
' filter row and the rights slot before c_loading is cleared, so that change events raised during
' setup do not query early.
Imports soldaro.exceed
Imports soldaro.pos
Imports soldaro.services
Public Class frmClientCompareState

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    ''' <summary>
    ''' Fills treeObject with one node per warehouse, each holding its divisions as child nodes,
    ''' within the scope allowed by the compact_assigned right.
    ''' </summary>
    Private Sub BuildTree()
        ' Slot 0 takes the rights scope and slot 1 keeps only active divisions; a right value
        ' outside the three cases leaves slot 0 empty, which lists every warehouse, as "all" does.
        Dim dev_filter() As String = {String.Empty, "otdActive = 1"}
        Select Case Rights.GetRight("compact_assigned")
            Case "dev"
                dev_filter(0) = "otdID = " & DevisionServices.CurrentDevision.ID
            Case "shop"
                dev_filter(0) = "otdWarehouse = " & DevisionServices.CurrentDevision.Warehouse
            Case "all"
                dev_filter(0) = ""
        End Select
        ' The common-contracts node has no Tag, so SetAssignFilter sends a click on it to the
        ' unassigned case ("contAssign is null").
        If Rights.GetRight("compact_assigned") = "all" Or Rights.GetRight("compact_unassigned") = "True" Then treeObject.Nodes.Add("Общие договора")
        ' Rows of one warehouse must arrive together, because the loop below starts a new
        ' warehouse node only when whID changes.
        Program.Session.ExecuteReader(String.Format("select * from [dbo].[Warehouse] " & _
                                                    " inner join [dbo].[Devision] on otdWarehouse = whID {0} order by [whShotName], otdName", mdlSQL.GetFilter(dev_filter)), _
                                      Sub(reader)
                                          Dim wh As TreeNode = Nothing
                                          Dim whid As Integer = 0
                                          While reader.Read
                                              ' A changed warehouse ID adds the finished node to
                                              ' the tree and opens a new one, tagged with a
                                              ' Warehouse read from the same row.
                                              If reader("whID") <> whid Then
                                                  whid = reader("whID")
                                                  If wh IsNot Nothing Then treeObject.Nodes.Add(wh)
                                                  wh = New TreeNode(reader("whName")) With {.Tag = New Warehouse(reader)}
                                              End If
                                              Dim d As New Devision(reader)
                                              Dim cat As New TreeNode(d.Name) With {.Tag = d}
                                              wh.Nodes.Add(cat)
                                          End While
                                          ' The last warehouse is added here, because no later ID
                                          ' change closes it.
                                          If wh IsNot Nothing Then treeObject.Nodes.Add(wh)
                                          treeObject.SelectedNode = treeObject.Nodes(0)
                                      End Sub, 60)
    End Sub

    ''' <summary>
    ''' Builds three group nodes tagged with the integers 0, 2 and 1, which treeModes_MouseClick
    ''' reads. Their children are tagged with ContractType, and a type whose right
    ''' "contract_&lt;ID&gt;" is "False" gets no node.
    ''' </summary>
    Private Sub BuildTypeTree()
        Dim tnReal As New TreeNode("Реализация") With {.Tag = 0}
        Dim tnReal_further As New TreeNode("Реализация (служебное)") With {.Tag = 2}
        Dim tnOrder As New TreeNode("Поставки") With {.Tag = 1}
        For Each ct As ContractType In From i As ContractType In Program.ContractTypes Where i.ContractApplication <> ContractType.ContractApplications.caInvoices And i.ContractApplication <> ContractType.ContractApplications.caRealisationManual Order By i.Name
            If Rights.GetRight("contract_" & ct.ID) <> "False" Then
                Dim tn As New TreeNode(ct.Name) With {.Tag = ct}
                tnReal.Nodes.Add(tn)
            End If
        Next
        For Each ct As ContractType In From i As ContractType In Program.ContractTypes Where i.ContractApplication = ContractType.ContractApplications.caRealisationManual Order By i.Name
            If Rights.GetRight("contract_" & ct.ID) <> "False" Then
                Dim tn As New TreeNode(ct.Name) With {.Tag = ct}
                tnReal_further.Nodes.Add(tn)
            End If
        Next
        For Each ct As ContractType In From i As ContractType In Program.ContractTypes Where i.ContractApplication = ContractType.ContractApplications.caInvoices Order By i.Name
            If Rights.GetRight("contract_" & ct.ID) <> "False" Then
                Dim tn As New TreeNode(ct.Name) With {.Tag = ct}
                tnOrder.Nodes.Add(tn)
            End If
        Next
        treeModes.Nodes.AddRange(New TreeNode() {tnReal, tnReal_further, tnOrder})
    End Sub
    ''' <summary>
    ''' Comma-separated IDs of every organisation put into cmbFirm, used by slot 0 when "all
    ''' organisations" is selected; for example, IDs 3 and 5 give "3, 5".
    ''' </summary>
    Private org_ids = ""
    Private Sub LoadFirms()
        ' Item 0 is a plain string and real organisations follow, so SetFilter treats index 0 as
        ' "all".
        cmbFirm.Items.Add("Все организации")
        For Each org As Organisation In Organisation.GetOrgs(True, True)
            cmbFirm.Items.Add(org)
            org_ids &= If(org_ids = "", org.ID, ", " & org.ID)
        Next
        ' The SelectedIndexChanged raised here returns early, because c_loading is still True.
        cmbFirm.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Filter row above the grid; its FilterUpdated event writes slot 3.
    ''' </summary>
    Dim WithEvents c_filterrow As FilterRow


    Private Sub frmClientCompareState_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        TreeViewEx.AttachHighlighter(treeObject)
        TreeViewEx.AttachHighlighter(treeModes)
        BuildTree()
        BuildTypeTree()
        LoadFirms()
        ' Each entry maps a grid column to the SQL column it filters; itmID is matched as an
        ' integer against contID.
        c_filterrow = New FilterRow(grdItems)
        With c_filterrow
            .AddDirectInteger("itmID", "contID")
            .AddTextField("itmFirm", "orgName")
            .AddTextField("itmCont", "clName")
            .AddTextField("itmInNumber", "contInNumber")
        End With
        c_filter(4) = "contType in (" & ContractType.GetVisibleTypes() & ")"
        ' Fills slot 1 from the rights before the first load.
        SetClearWideFilter()
        btnSetOverride.Enabled = Rights.GetRight("compare_override") = "True"
        ' Change handlers start reacting only from here on.
        c_loading = False
        LoadItems()
    End Sub

    ''' <summary>
    ''' True until the Load handler finishes; the combo, checkbox and type-tree handlers return
    ''' while it is set.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Filter slots: 1 holds the rights-based assignment limit, 2 the branch picked in treeObject,
    ''' 3 the grid filter row, 4 the visible types, 8 the contract type or type group, 7 the
    ''' compare-acted types, which stay fixed for the form's life.
    ''' </summary>
    Private ReadOnly c_filter As String() = {String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, "contType in (" & ContractType.GetCompareActedTypes() & ")", String.Empty}
    'filter(0) = Организация
    '(5) - без акта сверки дней
    '(6) - ождиадент возврат с подписью
    Private Sub SetFilter()
        'organisation target
        If cmbFirm.SelectedIndex = 0 Then
            c_filter(0) = String.Format("orgID in ({0}) ", org_ids)
        Else
            ' SelectedItem is an Organisation whenever the index is not 0.
            c_filter(0) = "orgID = " & cmbFirm.SelectedItem.ID
        End If
        'no asct sience
        If chkNoActSience.Checked Then
            ' With numDays at 30, only contracts whose last act is more than 30 days old stay,
            ' counted by the server clock.
            c_filter(5) = String.Format("datediff(day, lastAct, getdate()) > {0}", numDays.Value)
        Else
            c_filter(5) = ""
        End If
        If chkWait.Checked Then
            ' Keeps only contracts that have an unsigned act date.
            c_filter(6) = "unsignedDate is not null"
        Else
            c_filter(6) = ""
        End If
    End Sub
    Private Sub LoadItems()
        SetFilter()
        Dim reader = Program.Session.ExecuteReader("select * from dbo.contract_CompareActsState " & mdlSQL.GetFilter(c_filter) & " order by contID", True, Nothing)
        ' The grid is cleared and refilled between BeginInit and EndInit.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        While reader.Read
            Dim r = grdItems.DataRows.AddNew
            ' The row Tag holds the contract ID that btnSetOverride_Click collects.
            r.Tag = reader("contID")
            r.Cells("itmID").Value = CInt(reader("contID"))
            r.Cells("itmInNumber").Value = CStr(reader("contInNumber"))
            r.Cells("itmDate").Value = CDate(reader("contDate"))
            r.Cells("itmFirm").Value = CStr(reader("orgName"))
            With r.Cells("itmCont")
                ' The cell Tag holds the client ID that btnNewActByClient_Click reads through the
                ' context menu.
                .Tag = reader("clID")
                .Value = CStr(reader("clName"))
            End With
            ' ContractTypes is looked up by the type ID turned into a string.
            Dim ct As ContractType = Program.ContractTypes(CStr(reader("contType")))
            r.Cells("itmType").Value = ct.Name
            r.Cells("itmLast").Value = CDate(reader("lastAct"))
            With r.Cells("itmDays")
                ' Whole days from the last act to the local clock; for example, an act 45 days ago
                ' gives 45, which is over 40 and turns the cell khaki.
                .Value = CInt(DateDiff(DateInterval.Day, reader("lastAct"), Now))
                If .Value > 40 Then .BackColor = Color.Khaki
                ' When the override date equals the last act date, the last-act cell is drawn
                ' blue.
                If Not IsDBNull(reader("contCompareOverride")) AndAlso
                    reader("contCompareOverride") = reader("lastAct") Then .ParentRow.Cells("itmLast").ForeColor = Color.Blue
            End With
            ' The wait columns stay empty when there is no unsigned date; a wait of more than 10
            ' days is highlighted.
            If Not IsDBNull(reader("unsignedDate")) Then
                r.Cells("itmNotSignedSience").Value = CDate(reader("unsignedDate"))
                With r.Cells("itmDaysWait")
                    .Value = CInt(DateDiff(DateInterval.Day, reader("unsignedDate"), Now))
                    If .Value > 10 Then .BackColor = Color.Khaki
                End With
            End If
            If Not IsDBNull(reader("assign")) Then
                r.Cells("itmAssigned").Value = CStr(reader("assign"))
            End If
            r.EndEdit()
        End While
        reader.Close()
        grdItems.EndInit()
    End Sub

    Private Sub cmbFirm_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbFirm.SelectedIndexChanged
        If c_loading Then Return
        LoadItems()
    End Sub

    ''' <summary>
    ''' A click on a single type filters by that type and hides the type column. A click on a group
    ''' builds a list from every type in that group, without the rights check. For group 0, this
    ''' list covers all non-invoice types, manual ones included.
    ''' </summary>
    Private Sub treeModes_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles treeModes.MouseClick
        Dim ANode As TreeNode = treeModes.GetNodeAt(e.X, e.Y)
        ' The column becomes visible again before any check, so it also shows after a click on a
        ' group or on empty space.
        itmType.Visible = True
        If ANode IsNot Nothing Then
            If c_loading Then Return
            If TypeOf ANode.Tag Is ContractType Then
                c_filter(8) = "[contType] = " & CType(ANode.Tag, ContractType).ID
                itmType.Visible = False
                LoadItems()
            Else
                Dim filter As String = ""
                ' Tag 0 and tag 2 are the realisation groups; any other group tag, which here can
                ' only be 1, takes the invoice types.
                If ANode.Tag = 0 Then
                    For Each ct As ContractType In Program.ContractTypes
                        If ct.ContractApplication <> ContractType.ContractApplications.caInvoices Then filter &= If(filter = "", "", ",") & ct.ID
                    Next
                ElseIf ANode.Tag = 2 Then
                    For Each ct As ContractType In Program.ContractTypes
                        If ct.ContractApplication = ContractType.ContractApplications.caRealisationManual Then filter &= If(filter = "", "", ",") & ct.ID
                    Next
                Else
                    For Each ct As ContractType In Program.ContractTypes
                        If ct.ContractApplication = ContractType.ContractApplications.caInvoices Then filter &= If(filter = "", "", ",") & ct.ID
                    Next
                End If
                ' A group with no types leaves slot 8 empty, which removes the type restriction.
                If filter = "" Then
                    filter = ""
                Else
                    filter = "contType in (" & filter & ")"
                End If
                ' A group click reloads only when the type slot actually changes.
                If c_filter(8) <> filter Then
                    c_filter(8) = filter
                    LoadItems()
                End If
            End If
        Else
            ' A click on empty space drops the type restriction and reapplies the rights limit in
            ' slot 1.
            c_filter(8) = ""
            SetClearWideFilter()
            LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' A right value outside the three cases leaves slot 1 as it was.
    ''' </summary>
    Private Sub SetClearWideFilter()
        Select Case Rights.GetRight("compact_assigned")
            Case "dev"
                c_filter(1) = "contAssign = " & DevisionServices.CurrentDevision.ID
            Case "shop"
                ' For "shop", a contract counts if it is assigned to the warehouse ID itself or to
                ' any division of that warehouse.
                c_filter(1) = "(contAssign = " & DevisionServices.CurrentDevision.Warehouse & " or contAssign in (select otdID from Devision where otdWarehouse = " & DevisionServices.CurrentDevision.Warehouse & "))"
            Case "all"
                c_filter(1) = ""
        End Select
    End Sub

    ''' <summary>
    ''' Sets slot 2 from the branch node under the mouse and reloads only when the fragment changes.
    ''' </summary>
    Private Sub SetAssignFilter(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles treeObject.MouseUp
        Dim n = treeObject.GetNodeAt(e.X, e.Y)
        Dim filter As String = ""
        If n IsNot Nothing Then
            Dim o = n.Tag
            If TypeOf o Is Warehouse Then
                filter = "(contAssign = " & o.ID & " or contAssign in (select otdID from Devision where otdWarehouse = " & o.ID & "))"
            ElseIf TypeOf o Is Devision Then
                filter = "contAssign = " & o.ID
            Else
                filter = "contAssign is null"
            End If
        Else
            ' A release over empty space removes the branch restriction.
            filter = ""
        End If
        If filter <> c_filter(2) Then
            c_filter(2) = filter
            LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Joins the Tags of the selected data rows, which are contract IDs, into a list such as
    ''' "12,15" for the override dialog. Other row kinds are skipped, and no dialog opens when the
    ''' list is empty.
    ''' </summary>
    Private Sub btnSetOverride_Click(sender As System.Object, e As System.EventArgs) Handles btnSetOverride.Click
        Dim ids As String = ""
        For Each o In grdItems.SelectedRows
            If TypeOf o Is Xceed.Grid.DataRow Then
                ids &= If(ids = "", "", ",") & o.Tag
            End If
        Next
        If ids <> "" Then
            Dim d As New frmClientCompareSetOvveride
            d.SetOverride(ids)
        End If
    End Sub

    ''' <summary>
    ''' A right-click on any listed cell opens ctxItems and stores that cell in the menu's Tag.
    ''' </summary>
    Private Sub ShowCintext(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column1.MouseUp, celldataRowTemplate1Column12.MouseUp, celldataRowTemplate1Column110.MouseUp, celldataRowTemplate1Column11.MouseUp, celldataRowTemplate1Column17.MouseUp, celldataRowTemplate1Column16.MouseUp, celldataRowTemplate1Column15.MouseUp, celldataRowTemplate1Column14.MouseUp, celldataRowTemplate1Column13.MouseUp, celldataRowTemplate1Column18.MouseUp, celldataRowTemplate1Column19.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pos As Point = System.Windows.Forms.Cursor.Position
            pos.X -= e.X
            ' Subtracting the offset inside the cell and adding the row height places the menu
            ' below the row. For example, a cursor at screen Y 500, with e.Y 5 and a row height of
            ' 20, gives Y 515.
            pos.Y -= e.Y - sender.ParentRow.Height
            With ctxItems
                .Tag = sender
                .Show(pos)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Slot 3 always mirrors the filter row's current text, so every change reloads.
    ''' </summary>
    Private Sub c_filterrow_FilterUpdated(sender As FilterRow) Handles c_filterrow.FilterUpdated
        c_filter(3) = sender.GetCurrentFilter()
        LoadItems()
    End Sub

    ''' <summary>
    ''' Both checkboxes share this handler, because SetFilter reads both of them on each load.
    ''' </summary>
    Private Sub chkNoActSience_CheckedChanged(sender As Object, e As EventArgs) Handles chkNoActSience.CheckedChanged, chkWait.CheckedChanged
        If c_loading Then Return
        LoadItems()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnNewActByClient_Click(sender As Object, e As EventArgs) Handles btnNewActByClient.Click
        Dim dialog As New frmClientCompareActWizard
        ' Reads the client ID from the itmCont cell of the row that was last right-clicked, so the
        ' menu must have been opened on a data cell.
        dialog.SetClient(ctxItems.Tag.ParentRow.Cells("itmCont").Tag)
        dialog.ShowDialog(soldaro.pos.Program.PrimaryWindow)
    End Sub
End Class
