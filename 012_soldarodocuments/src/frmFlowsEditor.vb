' Maintains document-flow entries, each keyed by a document type, a firm and either a division, a
' warehouse or the general level. On load, three pickers are filled: document types that need a
' chain, organisations, and a tree of warehouses with their divisions under a general root. Clicks
' in these pickers store IDs in the c_doc, c_firm, c_dev and c_warehouse fields, and
' RefreshSelection then shows or clears the entries grid. The add, delete and level-edit handlers
' write to DocumentsFlows using the current selection and reload the grid afterwards.
Imports taa.ui
Imports System.Data.SqlClient
Imports soldaro.documents.ext
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.shop
Imports Xceed.Grid

Public Class frmFlowsEditor
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LoadDocs()
        grdDocs.BeginInit()
        grdDocs.DataRows.Clear()
        ' Only types with NeedChain are listed, sorted by name. The Tag keeps the DocumentType so
        ' SelectDoc can read its ID.
        For Each dti As ext.DocumentType In From d As ext.DocumentType In ext.DocumentType.Types Where d.NeedChain Order By d.Name
            Dim dtr As DataRow = grdDocs.DataRows.AddNew()
            dtr.Tag = dti
            dtr.Cells("docName").Value = dti.Name
            dtr.EndEdit()
        Next
        grdDocs.EndInit()
    End Sub

    Private Sub txtDocSearch_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtDocSearch.TextChanged
        For Each drw As DataRow In grdDocs.DataRows
            ' InStr with CompareMethod.Text makes this a case-insensitive substring match. An
            ' empty search box makes InStr return 1, so every row is shown again.
            drw.Visible = InStr(drw.Cells("docName").Value, txtDocSearch.Text, CompareMethod.Text) > 0
        Next
    End Sub

    Private Sub frmFlowsEditor_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' LoadDocs, LoadFirms and BuildTree each fill a separate control, so their order does not
        ' matter. Nothing is selected until the user clicks.
        Me.LoadDocs()
        Me.LoadFirms()
        Me.BuildTree()
    End Sub

    Private Sub LoadFirms()
        For Each orgItem As Organisation In Organisation.GetOrgs(True, False)
            Dim dtrFirm As DataRow = grdFirm.DataRows.AddNew()
            dtrFirm.Tag = orgItem
            dtrFirm.Cells("orgName").Value = orgItem.Name
            ' Closed organisations are only greyed out. They stay in the list and can still be
            ' selected.
            If orgItem.Closed <> Date.MinValue Then dtrFirm.ForeColor = Color.Gray
            dtrFirm.EndEdit()
        Next
    End Sub

    Private Sub BuildTree()
        ' The root node has no Tag, so SelectDevision treats it as the general level and sets
        ' c_dev to 0.
        treeObject.Nodes.Add("Общее")
        ' The inner join leaves out warehouses that have no divisions. Ordering by warehouse name
        ' keeps one warehouse's rows together, so the loop can spot a new warehouse when whID
        ' changes.
        Dim rs As SessionReader = Session.ExecuteReader("select * from [dbo].[Warehouse] 
                                                                        inner join [dbo].[Devision] on otdWarehouse = whID  
                                                                        order by [whShotName], otdName", False, Nothing)
        Dim cnodeWarehouse As TreeNode = Nothing
        Dim cWarehouse As Integer = 0

        While rs.Read
            ' cWarehouse starts at 0, so the first row always opens a warehouse node.
            If rs("whID") <> cWarehouse Then
                cWarehouse = rs("whID")
                ' The previous warehouse node is added to the tree only after all its divisions
                ' have been attached to it.
                If Not cnodeWarehouse Is Nothing Then treeObject.Nodes.Add(cnodeWarehouse)
                Dim cWarehouseObject As New pos.Warehouse(rs)
                cnodeWarehouse = New TreeNode(CStr(rs("whName"))) With {.Tag = cWarehouseObject}
            End If
            Dim cdev As New shop.Devision(rs)
            Dim cnodeDev As New TreeNode(cdev.Name) With {.Tag = cdev}
            cnodeWarehouse.Nodes.Add(cnodeDev)
        End While
        rs.Close()
        ' This adds the last warehouse, which the loop leaves pending.
        If Not cnodeWarehouse Is Nothing Then treeObject.Nodes.Add(cnodeWarehouse)
    End Sub

    ''' <summary>
    ''' A value of -1 (or 0 for c_firm) means nothing is chosen. After the root node is selected,
    ''' c_dev is 0 and means the general level.
    ''' </summary>
    Private c_doc As Integer = -1, c_firm As Integer = 0, c_dev As Integer = -1, c_warehouse As Integer = -1
    Private Sub RefreshSelection()
        ' The entries grid loads only when all three choices are made. For example, c_doc=5,
        ' c_firm=3 and the root node (c_dev=0, c_warehouse=-1) pass this check.
        If c_doc >= 0 And c_firm > 0 And (c_dev >= 0 Or c_warehouse >= 0) Then
            toolEdit.Enabled = True
            Me.LoadItems()
        Else
            toolEdit.Enabled = False
            grdItems.DataRows.Clear()
        End If
    End Sub

    Private Sub LoadItems()
        Dim flt(2) As String
        flt(0) = "[dtmDocumentType] = " & c_doc
        flt(1) = "[dtmFirm] = " & c_firm
        ' With c_dev=7 the filter matches division 7. With the root node selected (c_dev=0,
        ' c_warehouse=-1), it falls through to rows where both columns are null.
        If c_dev > 0 Then
            flt(2) = "[dtmDevision] is not null and [dtmDevision] = " & c_dev
        ElseIf c_warehouse > 0 Then
            flt(2) = "[dtmWarehouse] is not null and [dtmWarehouse] = " & c_warehouse
        Else
            flt(2) = "([dtmDevision] is null and [dtmWarehouse] is null)"
        End If
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        ' Entries are read in dtmLevel order.
        Dim rs As SessionReader = Session.ExecuteReader(String.Format("select * from dbo.documents_Flow {0} order by dtmLevel", mdlSQL.GetFilter(flt)), False, Nothing)
        While rs.Read()
            Dim dtr As DataRow = grdItems.DataRows.AddNew()
            ' The Tag holds dtmID, which EditLevel and btnDelete_Click use to target rows.
            dtr.Tag = rs("dtmID")
            dtr.Cells("itmLevel").Value = CInt(rs("dtmLevel"))
            ' Link types: 0 is a role, 1 is the firm head and 2 is an employee. These match the
            ' values written by the three add buttons.
            Select Case rs("dtmLinkType")
                Case 0
                    dtr.Cells("itmType").Value = "Роль"
                Case 1
                    dtr.Cells("itmType").Value = "Руководитель фирмы"
                Case 2
                    dtr.Cells("itmType").Value = "Сотрудник"
            End Select
            If Not IsDBNull(rs("objDesc")) Then dtr.Cells("itmDesc").Value = CStr(rs("objDesc"))
            dtr.EndEdit()
        End While
        rs.Close()
        grdItems.EndInit()
    End Sub

    Private c_prev As TreeNode = Nothing
    Private Sub SelectDevision(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles treeObject.AfterSelect
        ' The previously chosen node gets its normal colours back and the new one is painted with
        ' highlight colours.
        If Not c_prev Is Nothing Then
            c_prev.BackColor = SystemColors.Window
            c_prev.ForeColor = SystemColors.WindowText
        End If
        c_prev = e.Node
        If Not c_prev Is Nothing Then
            c_prev.BackColor = SystemColors.Highlight
            c_prev.ForeColor = SystemColors.HighlightText
        End If
        ' A node with no Tag is the general root. Division and warehouse IDs exclude each other,
        ' so setting one resets the other to -1.
        If e.Node.Tag Is Nothing Then
            c_dev = 0
            c_warehouse = -1
        ElseIf TypeOf e.Node.Tag Is shop.Devision Then
            c_dev = e.Node.Tag.ID
            c_warehouse = -1
        ElseIf TypeOf e.Node.Tag Is pos.Warehouse Then
            c_warehouse = e.Node.Tag.ID
            c_dev = -1
        Else
            c_dev = -1
            c_warehouse = -1
        End If
        Me.RefreshSelection()
    End Sub

    Private Sub SelectFirm(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate2Column1.Click
        ' The sender is the clicked cell, and its row's Tag is the Organisation added by
        ' LoadFirms.
        c_firm = sender.ParentRow.Tag.ID
        Me.RefreshSelection()
    End Sub

    Private Sub SelectDoc(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate1Column1.Click
        ' The row Tag here is the DocumentType set in LoadDocs.
        c_doc = sender.ParentRow.Tag.ID
        Me.RefreshSelection()
    End Sub

    Private Sub EditLevel(ByVal sender As Object, ByVal e As EditLeftEventArgs) Handles celldataRowTemplate3Column1.EditLeft
        ' This runs when the level cell loses edit focus. It writes the value straight to the
        ' database by dtmID. The grid is not reloaded, so row order updates only on the next
        ' LoadItems.
        Dim nlvl As Integer = sender.Value
        Session.Execute(String.Format("update [dbo].[DocumentsFlows] set [dtmLevel] = {0} where [dtmID] = {1}", nlvl, sender.ParentRow.Tag), False, Nothing)
        If Not Session.LastException Is Nothing Then UI.Error(Session.LastException, Nothing)
    End Sub

    Private Sub btnOwner_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOwner.Click
        ' The firm head is not a specific object, so the entry gets LinkType 1 and ObjectID 0.
        With New DocumentsFlows(0, Nothing)
            .DocumentType = c_doc
            .Firm = c_firm
            .Devision = c_dev
            .Warehouse = c_warehouse
            .LinkType = 1
            .ObjectID = 0
            If .Save(Nothing) Then
                Me.LoadItems()
            Else
                UI.Error(Session.LastException, Nothing)
            End If
        End With
    End Sub

    Private Sub btnUSer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUSer.Click
        ' The picker returns Nothing when no manager is chosen, and then nothing is saved.
        Dim cUser As Manager = New frmManagerSelect().SelectManager()
        If Not cUser Is Nothing Then
            With New DocumentsFlows
                .DocumentType = c_doc
                .Firm = c_firm
                .Devision = c_dev
                .Warehouse = c_warehouse
                .LinkType = 2
                .ObjectID = cUser.ID
                If .Save Then
                    Me.LoadItems()
                Else
                    UI.Error(Session.LastException)
                End If
            End With
        End If
    End Sub

    Private Sub btnRole_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRole.Click
        ' The new entry links the chosen role by its ID with LinkType 0.
        Dim crole As pos.DevisionManagersRoles = New frmDevisionRolesSelect().SelectRole()
        If Not crole Is Nothing Then
            With New DocumentsFlows
                .DocumentType = c_doc
                .Firm = c_firm
                .Devision = c_dev
                .Warehouse = c_warehouse
                .LinkType = 0
                .ObjectID = crole.ID
                If .Save Then
                    Me.LoadItems()
                Else
                    UI.Error(Session.LastException)
                End If
            End With
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Dim itemList As String = ""
        ' SelectedRows can contain non-data rows, so only DataRows add their dtmID. For example,
        ' selecting rows with IDs 4 and 9 gives "4,9".
        For Each itm As Object In grdItems.SelectedRows
            If TypeOf itm Is DataRow Then
                itemList &= If(itemList = "", "", ",") & itm.tag
            End If
        Next
        If itemList <> "" Then
            If UI.Question("Вы действительно хотите удалить выбранные элементы?", Nothing) Then
                ' All selected entries are removed in one statement. The grid is reloaded only if
                ' the session reports no exception.
                Session.Execute("delete from [dbo].[DocumentsFlows] where [dtmID] in (" & itemList & ")", False, Nothing)
                If Session.LastException Is Nothing Then
                    Me.LoadItems()
                Else
                    UI.Error(Session.LastException, Nothing)
                End If
            End If
        Else
            UI.Error("Не выбраны элементы для удаления", Nothing)
        End If
    End Sub
End Class
