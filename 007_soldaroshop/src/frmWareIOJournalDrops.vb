' Lists warehouse documents from the shop_WareIOJournalFull view in a grid. The rows are filtered
' by date range, completion state, free-text search and the user's access right. From the grid the
' user can open, delete, move to another warehouse or re-post the selected documents. The filter
' lives in a five-slot string array: SetFilter and the search button fill it, and LoadItems joins
' it through mdlSQL.GetFilter before every query. Each grid row's Tag holds the document ID, which
' the open, delete, move and re-post actions read.
Imports System.Windows.Forms
Imports System.Drawing
Imports Xceed.Grid
Imports soldaro.services
Imports soldaro.pos
Imports taa.ui

Public Class frmWareIOJournalDrops
    ''' <summary>
    ''' Starts True, so change events raised during setup (such as cmbCompleted.SelectedIndex = 0 in
    ''' Load) run no query; only ShowJournal sets it to False.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Slots: 0 date range, 1 fixed document-type list (never changed here), 2 search text, 3
    ''' access scope, 4 completion state.
    ''' </summary>
    Private c_filter() As String = {"", "wdcType in (11, 8, 41, 30, 14)", "", "", ""}
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Public Sub ShowJournal()
        ' Held True while both dates are set, so their ValueChanged handler does not reload before
        ' the explicit LoadItems call.
        c_loading = True
        calBegin.Value = Today
        calEnd.Value = Today
        Me.LoadItems()
        Me.Activate()
        c_loading = False
    End Sub
    Private Sub SetFilter()
        ' The end date gets 23:59:59 so the whole last day is included; with both dates today, the
        ' filter covers today from midnight to 23:59:59.
        c_filter(0) = "wdcDate between " & _
                "'" & calBegin.Value.ToShortDateString & "' and " & _
                "'" & calEnd.Value.ToShortDateString & " 23:59:59'"

        ' Index 0, chosen in Load, adds no completion condition.
        Select Case cmbCompleted.SelectedIndex
            Case 1 : c_filter(4) = "wdcCompleted is not null"
            Case 2 : c_filter(4) = "wdcCompleted is null"
            Case Else : c_filter(4) = ""
        End Select

        ' The right's value picks the scope: own division, own warehouse, or everything. Any other
        ' value gives "1=2", which matches no rows, so the journal comes up empty.
        Select Case Rights.GetRight("wh_correct_access")
            Case "dev" : c_filter(3) = "wdcDevision = " & DevisionServices.CurrentDevision.ID
            Case "shop" : c_filter(3) = "whID = " & DevisionServices.CurrentDevision.Warehouse
            Case "all" : c_filter(3) = ""
            Case Else : c_filter(3) = "1=2"
        End Select
    End Sub
    Private Sub LoadItems()
        Me.SetFilter()

        ' SetFilter runs first, so each reload picks up the current dates, completion choice and
        ' rights. Rows come newest ID first.
        Dim dtrItems As SessionReader = Session.ExecuteReader("select * from shop_WareIOJournalFull " & _
            mdlSQL.GetFilter(c_filter) & " order by [wdcID] desc", False, Nothing)

        ' When no reader is returned, the grid keeps whatever rows it showed before.
        If dtrItems Is Nothing Then Return

        ' Try/Finally makes sure the grid leaves batch mode and the reader is closed even if a
        ' cast throws partway through the rows.
        grdItems.BeginInit()
        Try
        grdItems.DataRows.Clear()
        While dtrItems.Read
            Dim celData As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            Dim wdcType As WareIODocument = Program.WareIODocumentTypes(CStr(dtrItems("wdcType")))

            ' The row Tag holds the document ID, read by OpenDocument, btnDelete, mnuMoveTo and
            ' btnReComplete.
            celData.Tag = dtrItems("wdcID")

            celData.Cells("itmID").Value = CInt(dtrItems("wdcID"))
            celData.Cells("itmType").Value = wdcType.Name
            celData.Cells("itmDate").Value = CDate(dtrItems("wdcDate"))
            celData.Cells("itmCreated").Value = CDate(dtrItems("wdcCreated"))
            celData.Cells("itmComment").Value = CStr(dtrItems("wdcComment"))

            If Not IsDBNull(dtrItems("whName")) Then celData.Cells("itmWH").Value = CStr(dtrItems("whName"))
            If Not IsDBNull(dtrItems("otdName")) Then celData.Cells("itmDevision").Value = CStr(dtrItems("otdName"))
            ' A zero sum leaves the cell blank; the summary row added in Load totals itmSumm.
            If dtrItems("wdcSumm") <> 0 Then celData.Cells("itmSumm").Value = CDbl(dtrItems("wdcSumm"))
            If Not IsDBNull(dtrItems("wdcCompleted")) Then celData.Cells("itmCompleted").Value = CDate(dtrItems("wdcCompleted"))

            ' Contract columns are filled only for a positive contract ID; a missing client name
            ' shows the placeholder text.
            If dtrItems("wdcContract") > 0 Then
                celData.Cells("itmContract").Value = CInt(dtrItems("wdcContract"))
                celData.Cells("itmContracgent").Value = CStr(DatabaseServices.IsNull(dtrItems("clName"), "<Не указан>"))
                If Not IsDBNull(dtrItems("contType")) Then
                    Dim contType As ContractType = Program.ContractTypes(CStr(dtrItems("contType")))
                    celData.Cells("itmContType").Value = contType.Name
                End If
            End If

            celData.Cells("itmAuthor").Value = CStr(dtrItems("mngName"))

        End While
        Finally
            grdItems.EndInit()
            dtrItems.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds one menu item per warehouse with its whID in Tag; mnuMoveTo_DropDownItemClicked writes
    ''' that Tag as the new wdcWarehouse.
    ''' </summary>
    Private Sub LoadWarehouses()
        Dim dtrWh As SessionReader = Session.ExecuteReader("select * from dbo.Warehouse order by whName", False, Nothing)
        If dtrWh Is Nothing Then Return
        While dtrWh.Read
            mnuMoveTo.DropDownItems.Add(CStr(dtrWh("whName"))).Tag = dtrWh("whID")
        End While
        dtrWh.Close()
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Me.LoadItems()
    End Sub
    ''' <summary>
    ''' Double-clicking any of the listed cells opens the document whose ID is in that row's Tag.
    ''' </summary>
    Private Sub OpenDocument(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column110.DoubleClick
        Dim wdcDocumet As New WareDocument(CInt(sender.ParentRow.Tag), Nothing)
        wdcDocumet.OpenMe()
    End Sub
    ''' <summary>
    ''' Places the contract menu at the left edge of the clicked cell, one row height below its top.
    ''' Example: cursor (500,300), in-cell offset (20,5) and row height 18 give (480,313). The
    ''' Contract built from itmContract is stored in ctxContract.Tag for the menu handler.
    ''' </summary>
    Private Sub ShowContractContext(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column17.MouseUp, celldataRowTemplate1Column18.MouseUp, celldataRowTemplate1Column19.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pntCursor As Point = Windows.Forms.Cursor.Position
            pntCursor.X = pntCursor.X - e.X
            pntCursor.Y = pntCursor.Y - (e.Y - sender.ParentRow.Height)
            With ctxContract
                .Tag = New Contract(CInt(sender.ParentRow.Cells("itmContract").Value), Nothing)
                .Show(pntCursor)
            End With
        End If
    End Sub
    Private Sub mnuContShowMoivings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContShowMoivings.Click
        ' Reads the Contract that ShowContractContext stored when it opened this menu.
        Dim contContract As Contract = ctxContract.Tag
        Dim contDetail As New frmContractDetails
        With contDetail
            .ShowMovings(contContract)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim strSelected As String = ""
        Dim celData As Xceed.Grid.DataRow
        ' Joins the Tags of the selected rows into an ID list such as "12, 15"; with nothing
        ' selected the handler exits.
        For Each celData In grdItems.SelectedRows
            strSelected &= If(strSelected = "", "", ", ") & celData.Tag
        Next
        If strSelected = "" Then Exit Sub

        If UI.Question("Вы действительно хотите удалить выбранные документы?", Nothing) Then
            ' The "wdcCompleted is null" condition means completed documents in the selection stay
            ' in place without any message; only uncompleted ones are deleted.
            Session.Execute("delete from [dbo].[WareDocuments] " & _
                    "where [wdcID] in (" & strSelected & ") and wdcCompleted is null", False, Nothing)
            ' Failure is detected through Session.LastException, not through an exception, and the
            ' grid is reloaded only on success.
            If Session.LastException IsNot Nothing Then
                UI.Error("При удалении возникла ошибка: " & Session.LastException.Message, Nothing)
            Else : LoadItems()
            End If

        End If
    End Sub
    Private Sub mnuMoveTo_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuMoveTo.DropDownItemClicked
        Dim strSelected As String = ""
        Dim celData As Xceed.Grid.DataRow
        For Each celData In grdItems.SelectedRows
            strSelected &= If(strSelected = "", "", ", ") & celData.Tag
        Next
        If strSelected = "" Then Exit Sub

        If UI.Question("Вы действительно хотите прикрепить выбранные документы к новой точке?", Nothing) Then
            ' Applies to posted and unposted documents alike.
            Program.Session.Execute("update [dbo].[WareDocuments] " & _
                "set [wdcWarehouse] = " & e.ClickedItem.Tag & _
                " where wdcID in (" & strSelected & ")", False, Nothing)
            If Program.Session.LastException IsNot Nothing Then
                UI.Error("При перемещении возникла ошибка: " & Program.Session.LastException.Message, Nothing)
            Else : LoadItems()
            End If
        End If
    End Sub
    Private Sub WareContext_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column111.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pntCuirsor As Point = Windows.Forms.Cursor.Position
            pntCuirsor.X = pntCuirsor.X - e.X
            pntCuirsor.Y = pntCuirsor.Y - (e.Y - sender.ParentRow.Height)
            ctxWaredocument.Show(pntCuirsor)
        End If
    End Sub
    ''' <summary>
    ''' Both date pickers share this handler; each change reloads once setup is over.
    ''' </summary>
    Private Sub calBegin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles calBegin.ValueChanged, calEnd.ValueChanged
        If c_loading Then Return
        Me.LoadItems()
    End Sub
    Private Sub cmbType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If c_loading Then Return
        Me.LoadItems()
    End Sub
    Private Sub frmWareIOJournalFull_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Delete is enabled only when the right equals the string "True"; re-posting is shown only
        ' to the "sa" login.
        btnDelete.Enabled = Rights.GetRight("wio_jdel") = "True"
        ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmSumm")
        btnReComplete.Visible = (Session.CurrentLogin.Login = "sa")
        cmbCompleted.SelectedIndex = 0
        Me.LoadWarehouses()
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Blank text clears slot 2; otherwise the condition searches both wdcID and wdcComment.
        If txtSearch.Text.Trim = "" Then c_filter(2) = "" _
        Else c_filter(2) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text.Trim, "wdcID,wdcComment")
        LoadItems()
    End Sub
    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter runs the search; marking the key handled stops the text box from processing it
        ' further.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub
    Private Sub cmbContract_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If c_loading Then Return
        LoadItems()
    End Sub
    ''' <summary>
    ''' For each selected document that is completed, it is un-posted and then posted again;
    ''' documents not yet completed are skipped. The loop stops at the first failure, and documents
    ''' handled before it stay re-posted. DoEvents lets the progress bar repaint. The grid is not
    ''' reloaded afterwards.
    ''' </summary>
    Private Sub btnReComplete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReComplete.Click
        prgMain.Maximum = grdItems.SelectedRows.Count
        prgMain.Value = 0
        prgMain.Visible = True
        For Each row As Xceed.Grid.DataRow In grdItems.SelectedRows
            prgMain.Value += 1
            Application.DoEvents()
            Dim wd As WareDocument = New WareDocument(CInt(row.Tag), Nothing)
            If wd.IsCompleted Then
                wd.UnCompleteDocument()
                If Not wd.IsCompleted Then
                    wd.CompleteDocument()
                    If Not wd.IsCompleted Then
                        UI.Error("Не удалось провести документ " & wd.ID & " операция прервана", Nothing)
                        Exit For
                    End If
                Else
                    UI.Error("Не удалось снять с проведения документ " & wd.ID & " операция прервана", Nothing)
                    Exit For
                End If
            End If
        Next
        prgMain.Visible = False
    End Sub

    ''' <summary>
    ''' Reloads with the new completion filter once setup is over.
    ''' </summary>
    Private Sub cmbCompleted_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCompleted.SelectedIndexChanged
        If c_loading Then Return
        LoadItems()
    End Sub
End Class
