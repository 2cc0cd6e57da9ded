''' <summary>
''' Builds a tree of warehouses, their divisions and each division's storage places, limited by the
''' user's journal-view right, and lets the user add places or shelves and print place reports. On
''' load, divisions are read first and places are then hung under each division node; Refresh
''' rebuilds only the places. A right-click on a division or on a top-level place opens a context
''' menu. The menu's Tag is set to the clicked tree node, and that node's Tag holds the Devision or
''' Places object, so the menu handlers read it through Tag.Tag.
''' </summary>
Public Class frmPlaces
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LoadDevisions()
        ' Slot 0 gets the right-based condition and slot 2 limits the list to active divisions.
        ' For "self", the condition "1 = 2" matches no rows, so the tree stays empty. Any right
        ' value not listed leaves slot 0 empty, the same as "all".
        Dim f() As String = {"", "", "otdActive=1"}
        Select Case soldaro.pos.Rights.GetRight("shop_journalview")
            Case "self"
                f(0) = "1 = 2"
            Case "devision"
                f(0) = "otdID = " & DevisionServices.CurrentDevision.ID
            Case "shop"
                f(0) = "otdWarehouse = " & DevisionServices.CurrentDevision.Warehouse
            Case "all"
                f(0) = ""
        End Select
        Program.Session.ExecuteReader("select * from [dbo].[Warehouse] " & _
                              " inner join [dbo].[Devision] on otdWarehouse = whID " & _
                              soldaro.services.mdlSQL.GetFilter(f) & _
                              " order by [whShotName], otdName", _
            Sub(reader)
                ' The order by clause keeps rows grouped per warehouse. A warehouse node is added
                ' to the tree only when the next warehouse's rows begin, so each node is complete
                ' before it is added.
                Dim pwh As TreeNode = Nothing
                Dim wh_id As Integer = 0
                While reader.Read()
                    Dim dev As Devision
                    Dim t As TreeNode
                    ' wh_id starts at 0, so the first row always opens a warehouse node unless its
                    ' whID is 0.
                    If reader.Values("whID") <> wh_id Then
                        wh_id = reader.Values("whID")
                        If pwh IsNot Nothing Then
                            treeItems.Nodes.Add(pwh)
                        End If
                        Dim wh As Warehouse = New Warehouse(reader)
                        t = New TreeNode(reader.Values("whName"))
                        t.Tag = wh
                        pwh = t
                    End If
                    dev = New Devision(reader)
                    t = New TreeNode(dev.Name)
                    t.Tag = dev
                    pwh.Nodes.Add(t)
                End While
                ' The last warehouse has no following row to trigger its add, so it is added here.
                If pwh IsNot Nothing Then
                    treeItems.Nodes.Add(pwh)
                End If
            End Sub, 60)
    End Sub

    Private Sub LoadPlaces()
        Dim placeList As New List(Of Places)
        ' All places are read in one query and then shared across every division, instead of
        ' running one query per division.
        Program.Session.ExecuteReader("select * from [dbo].[Places] order by [plcTitle]", _
                              Sub(reader)
                                  While reader.Read()
                                      placeList.Add(New Places(reader.Reader))
                                  End While
                              End Sub, 60)
        treeItems.BeginUpdate()
        ' Walks exactly two levels, warehouse and then division, because FillPlaces expects a node
        ' whose Tag is a Devision.
        For Each n As TreeNode In treeItems.Nodes
            For Each d As TreeNode In n.Nodes
                ' Clearing first keeps Refresh from duplicating the place groups.
                d.Nodes.Clear()
                FillPlaces(d, placeList)
            Next
        Next
        treeItems.EndUpdate()
        placeList = Nothing
    End Sub

    Private Sub FillPlaces(node As TreeNode, placeList As List(Of Places))
        Dim dev As Devision = node.Tag
        Dim pn As TreeNode
        pn = node.Nodes.Add("Витрины")
        ' Mode 0 top-level places go under the first group node and Mode 1 places under the
        ' second. Children are matched only by Parent = ID, one level deep.
        Dim es = placeList.Where(Function(en) en.Devision = dev.ID And en.Mode = 0 And en.Parent = 0)
        For Each vt In es
            Dim vtn As TreeNode = pn.Nodes.Add(vt.Title)
            vtn.Tag = vt
            For Each sn In placeList.Where(Function(enp) enp.Parent = vt.ID)
                Dim sid As TreeNode = vtn.Nodes.Add(sn.Title)
                sid.Tag = sn
            Next
        Next
        es = Nothing

        pn = node.Nodes.Add("Стеллажи")
        es = placeList.Where(Function(en) en.Devision = dev.ID And en.Mode = 1 And en.Parent = 0)
        For Each vt In es
            Dim vtn As TreeNode = pn.Nodes.Add(vt.Title)
            vtn.Tag = vt
            For Each sn In placeList.Where(Function(enp) enp.Parent = vt.ID)
                Dim sid As TreeNode = vtn.Nodes.Add(sn.Title)
                sid.Tag = sn
            Next
        Next
        es = Nothing
    End Sub

    Private Sub frmPlaces_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadDevisions()
        LoadPlaces()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadPlaces()
    End Sub

    Private Sub treeItems_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles treeItems.NodeMouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only divisions and top-level places (Parent = 0) get a menu. Selecting the node
            ' first shows the user which item the menu acts on.
            If TypeOf (e.Node.Tag) Is Devision Then
                With Me.treeItems
                    .SelectedNode = e.Node
                    With ctxItem
                        .Tag = e.Node
                        .Show(System.Windows.Forms.Cursor.Position)
                    End With
                End With
            ElseIf TypeOf (e.Node.Tag) Is Places Then
                Dim p As Places = e.Node.Tag
                If p.Parent = 0 Then
                    With Me.treeItems
                        .SelectedNode = e.Node
                        With ctxPolka
                            .Tag = e.Node
                            .Show(System.Windows.Forms.Cursor.Position)
                        End With
                    End With
                End If
            End If
        End If
    End Sub

    Private Sub ctxItem_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ctxItem.ItemClicked
        ' Menu items without a Tag do nothing here. A tagged item's Tag becomes the dialog's
        ' CreateMode.
        If e.ClickedItem.Tag Is Nothing Then
            Exit Sub
        End If

        Dim f As New frmPlaceCreate
        f.CreateMode = e.ClickedItem.Tag
        Dim dev As Devision = ctxItem.Tag.Tag
        If f.Create(dev) = True Then
            Dim dn As TreeNode = ctxItem.Tag
            Dim placeList As New List(Of Places)
            ' After a successful create, only this division's places are reread and its branch is
            ' rebuilt. The reader is closed before the tree is touched.
            Dim r As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * from [dbo].[Places] where [plcDevision] = " & dev.ID & " order by [plcTitle]", False, Nothing)
            While r.Read()
                placeList.Add(New Places(r))
            End While
            r.Close()

            dn.Nodes.Clear()
            FillPlaces(dn, placeList)
        End If
    End Sub

    Private Sub btnAddPolka_Click(sender As Object, e As EventArgs) Handles btnAddPolka.Click
        Dim f As New frmPlacePolka
        ' The menu's Tag is the top-level place node, so Tag.Tag is its Places object.
        Dim p As Places = ctxPolka.Tag.Tag

        If f.Create(p) = True Then
            Dim dn As TreeNode = ctxPolka.Tag
            dn.Nodes.Clear()

            Dim placeList As New List(Of Places)
            ' Only the direct children of this place are reread and placed under its node again.
            Dim r As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * from [dbo].[Places] where [plcParent] = " & p.ID & " order by [plcTitle]", False, Nothing)
            While r.Read()
                placeList.Add(New Places(r))
            End While
            r.Close()

            For Each pl In placeList
                Dim en As TreeNode = dn.Nodes.Add(pl.Title)
                en.Tag = pl
            Next
        End If
    End Sub

    ''' <summary>
    ''' The condition text is passed to the report as its "cond" parameter. Export is turned off,
    ''' and the report opens as a child of the primary window.
    ''' </summary>
    Private Sub PrintByCond(cond As String)
        Dim f As New soldaro.services.Reporting.frmReport

        Dim prms As New Collection
        prms.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("cond", cond))

        With f
            .CanExport = False
            .LoadReport(".\reports\repPlaces.rpt", Program.Session, prms)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With

    End Sub

    Private Sub btnPrintPlace_Click(sender As Object, e As EventArgs) Handles btnPrintPlace.Click
        Dim p As Places = ctxPolka.Tag.Tag
        ' For a place with ID 15, the condition passed to the report is "where plcID = 15".
        PrintByCond("where plcID = " & p.ID)
    End Sub

    Private Sub btnPrintDev_Click(sender As Object, e As EventArgs) Handles btnPrintDev.Click
        ' Reads the division from the node stored in the item menu's Tag when the menu was opened.
        Dim d As Devision = ctxItem.Tag.Tag
        PrintByCond("where otdID = " & d.ID)
    End Sub
End Class
