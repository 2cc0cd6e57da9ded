' Shows client-return documents from WareIOJournal_ClientReturns in a grid and lets the user
' narrow, open or delete them. A six-slot array of SQL condition fragments is shared by every
' handler, and each handler fills its own slot before calling LoadItems, which joins the slots
' through mdlSQL.GetFilter and refills the grid. The Load handler first sets the controls, asks
' for the warehouse and division tree, loads the journal once, and only then clears c_loading.
' After that, date, state, tree and search changes each trigger a reload.
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.exceed
Imports lordetra.ui
Imports Janus.Windows.GridEX
Imports Janus.Windows.FilterEditor
Imports Xceed.Grid

Public Class frmWareIOJournalClientReturns
    ''' <summary>
    ''' Stays True while Load sets calBegin and cmbComplete, so their change events do not reload
    ''' the grid before Load's own LoadItems call.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Slot 0 holds the date range, 1 the text search, 2 the completion state, 3 the rights scope,
    ''' 4 the tree selection and 5 the contract; an empty string switches that filter off.
    ''' </summary>
    Private c_filter() As String = {"", "", "", "", "", ""}

    ''' <summary>
    ''' Устанавливает условие доступа через договор
    ''' </summary>
    ''' <param name="id">Номер договора</param>
    ''' <remarks></remarks>
    Public Sub SetContract(ByVal id As Integer)
        ' Only takes effect on the next LoadItems, so it must be called before the form loads or
        ' before a refresh.
        c_filter(5) = "wdcContract = " & id
    End Sub


    Private Sub SetFilter()
        ' The end bound gets " 23:59:59" so documents from any time on the last chosen day are
        ' included, not only those at midnight.
        c_filter(0) = "wdcDate between '" & calBegin.Value.ToShortDateString & "' and '" & calEnd.Value.ToShortDateString & " 23:59:59'"
        ' Index 0 means any state, 1 only completed documents and 2 only those not yet completed.
        Select Case cmbComplete.SelectedIndex
            Case 1 : c_filter(2) = "wdcCompleted is not null"
            Case 2 : c_filter(2) = "wdcCompleted is null"
            Case Else : c_filter(2) = ""
        End Select
    End Sub

    Public Sub LoadItems()
        SetFilter()
        ' Newest documents come first because rows are sorted by wdcID descending.
        Dim sqlRead = Program.Session.ExecuteReader("select * from WareIOJournal_ClientReturns " & mdlSQL.GetFilter(c_filter) & " order by wdcID desc", False, Nothing)
        ' The Finally block closes the reader and ends grid initialisation even if a cast on a bad
        ' value throws partway through.
        grdItems.BeginInit()
        Try
        grdItems.DataRows.Clear()
        While sqlRead.Read
            Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            ' The document ID kept in Tag is what OpenDoc and btnDelete_Click read back from the
            ' row.
            row.Tag = sqlRead.Item("wdcID")
            Dim [ctype] As ContractType = Program.ContractTypes(CStr(sqlRead.Item("contType")))
            Dim tType As WareIODocument = Program.WareIODocumentTypes(CStr(sqlRead.Item("wdcType")))
            row.Cells("itmType").Value = tType.Name
            row.Cells("contID").Value = CInt(sqlRead.Item("contID"))
            row.Cells("contType").Value = [ctype].Name
            row.Cells("itmID").Value = CInt(sqlRead.Item("wdcID"))
            row.Cells("itmDate").Value = CDate(sqlRead.Item("wdcDate"))
            row.Cells("itmClient").Value = CStr(sqlRead.Item("clName"))
            row.Cells("itmSumm").Value = CDbl(sqlRead.Item("wdcSumm"))
            row.Cells("itmComment").Value = CStr(sqlRead.Item("wdcComment"))
            row.Cells("itmAuthor").Value = CStr(sqlRead.Item("mngName"))
            row.Cells("itmRealisation").Value = CInt(sqlRead.Item("base"))
            row.Cells("itmWH").Value = CStr(sqlRead.Item("whName"))
            row.Cells("itmDevision").Value = CStr(sqlRead.Item("otdName"))
            ' Documents that are not completed leave the itmComplete cell empty.
            If Not IsDBNull(sqlRead.Item("wdcCompleted")) Then row.Cells("itmComplete").Value = CDate(sqlRead.Item("wdcCompleted"))
        End While
        Finally
            sqlRead.Close()
            grdItems.EndInit()
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub BuildTree()
        Dim vs() As String = {"", ""}
        ' One right sets both the tree scope (vs) and the journal scope (slot 3). "self" uses 1 =
        ' 2, which matches no row, so both stay empty. A value not listed leaves vs empty and slot
        ' 3 unchanged.
        Select Case Rights.GetRight("shop_journalview")
            Case "self" : vs(0) = "1 = 2" : c_filter(3) = "1 = 2"
            Case "devision" : vs(0) = "otdID = " & DevisionServices.CurrentDevision.ID : c_filter(3) = "wdcDevision = " & DevisionServices.CurrentDevision.ID
            Case "shop" : vs(0) = "otdWarehouse = " & DevisionServices.CurrentDevision.Warehouse : c_filter(3) = "wdcWarehouse = " & DevisionServices.CurrentDevision.Warehouse
            Case "all" : vs(0) = "" : c_filter(3) = ""
        End Select
        ' The rows are handed to the BuildTree overload that takes ReaderArgs, through AddressOf.
        Program.Session.ExecuteReader("select * from [dbo].[Warehouse] " & _
                                " inner join [dbo].[Devision] on otdWarehouse = whID " & mdlSQL.GetFilter(vs) & _
                                " order by [whShotName], otdName", AddressOf BuildTree, 60)
    End Sub

    ''' <summary>
    ''' Opens a new warehouse node each time whID differs from the previous row and puts every
    ''' division under the current one. Each finished warehouse node is added when the next one
    ''' starts, and the last one is added after the loop. Since wareID starts at 0, the first row
    ''' opens a node unless its whID is 0.
    ''' </summary>
    Private Sub BuildTree(ByVal sqlRead As Session.ReaderArgs)
        Dim nodeWarehouse As TreeNode = Nothing
        Dim wareID As Integer = 0
        While sqlRead.Read
            If sqlRead.Values("whID") <> wareID Then
                wareID = sqlRead.Values("whID")
                If Not nodeWarehouse Is Nothing Then treeObject.Nodes.Add(nodeWarehouse)
                Dim w As New Warehouse(sqlRead)
                Dim i As New TreeNode(sqlRead.Values("whName"))
                i.Tag = w
                nodeWarehouse = i
            End If
            Dim d As New Devision(sqlRead)
            Dim i1 As New TreeNode(d.Name)
            i1.Tag = d
            nodeWarehouse.Nodes.Add(i1)
        End While
        If Not nodeWarehouse Is Nothing Then treeObject.Nodes.Add(nodeWarehouse)
    End Sub

    Private Sub frmWareIOJournalClientReturns_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnDelete.Enabled = Rights.GetRight("wio_jdel") = "True"
        calBegin.Value = Today.AddDays(-7)
        cmbComplete.SelectedIndex = 0
        ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmSumm")
        BuildTree()
        LoadItems()
        c_loading = False
    End Sub

    Private Sub calBegin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calEnd.ValueChanged, calBegin.ValueChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        If txtSearch.Text.Trim = "" Then
            c_filter(1) = ""
        Else
            c_filter(1) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text.Trim, "wdcID,wdcComment,mngName,clName,mngName")
        End If
        LoadItems()
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub cmbComplete_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbComplete.SelectedIndexChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub treeObject_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles treeObject.MouseUp
        ' Clicking empty space gives Nothing, which clears slot 4 and shows every document the
        ' rights scope allows.
        Dim n As TreeNode = treeObject.GetNodeAt(e.X, e.Y)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            treeObject.SelectedNode = n
            Dim v As String = ""
            If Not n Is Nothing Then
                If TypeOf n.Tag Is Warehouse Then
                    ' Tag is checked by type first, so the late-bound ID reads a warehouse or a
                    ' division ID.
                    v = "wdcWarehouse = " & n.Tag.ID
                ElseIf TypeOf n.Tag Is Devision Then
                    v = "wdcDevision = " & n.Tag.ID
                End If
            Else
                v = ""
            End If
            ' The grid reloads only when the condition really changes, so clicking the same node
            ' twice does not query again.
            If c_filter(4) <> v Then
                c_filter(4) = v
                LoadItems()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any of these cells opens the document whose ID the row keeps in Tag.
    ''' </summary>
    Private Sub OpenDoc(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate1Column19.DoubleClick, celldataRowTemplate1Column18.DoubleClick, _
                                                                              celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column16.DoubleClick, _
                                                                              celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column14.DoubleClick, _
                                                                              celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column12.DoubleClick, _
                                                                              celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column1.DoubleClick
        Dim doc As New WareDocument(CInt(sender.ParentRow.Tag), Nothing)
        doc.OpenMe()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim filter As String = ""
        ' Builds a comma-separated ID list, so selected rows tagged 12 and 15 give "12,15"; rows
        ' that are not data rows are skipped.
        For Each row As Object In grdItems.SelectedRows
            If TypeOf row Is Xceed.Grid.DataRow Then
                filter &= If(filter = "", "", ",") & row.Tag
            End If
        Next
        If filter = "" Then Exit Sub
        If Not UI.Question("Вы действительно хотите удалить выбранные документы?", Nothing) Then Exit Sub
        ' Only documents of type 4 or 44 that are not completed are deleted; other selected IDs
        ' are left alone without any message.
        Program.Session.Execute("delete from WareDocuments where wdcType in (4, 44) and [wdcCompleted] is null and wdcID in (" & filter & ")", False, Nothing)
        ' Errors come back through LastException, not as thrown exceptions; on failure the message
        ' is shown and the grid is not reloaded.
        If Program.Session.LastException Is Nothing Then
            LoadItems()
        Else
            UI.Error(Program.Session.LastException.Message, Nothing)
        End If
    End Sub

End Class
