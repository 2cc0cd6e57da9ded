' Shows a filterable journal of ware documents from the shop_WareIOJournalFull view in an Xceed
' grid. It lets the user open, delete, retype or move the selected documents to another warehouse,
' and uncomplete or recomplete them. Filter conditions live in the five-slot c_filter array:
' SetFilter fills the date, type, contract-type and completion slots from the controls, and the
' search button alone sets the text slot. LoadItems rebuilds the grid from the whole array. Every
' bulk action joins the selected rows' Tags (document IDs) into a list and reloads the grid only
' if Session reports no exception.
Imports soldaro.tasks
Imports soldaro.tasks.ext
Imports soldaro.pos
Imports lordetra.ui.UI
Imports ui = lordetra.ui.UI
Imports soldaro.services
Imports Xceed.Grid
Imports soldaro.images

Public Class frmWareIOJournalFull
    ''' <summary>
    ''' Starts True, so change events raised while Load and ShowJournal set the controls do not
    ''' reload the grid. It only becomes False at the end of ShowJournal, so before that call the
    ''' filter controls never trigger a reload.
    ''' </summary>
    Dim c_loading As Boolean = True
    ''' <summary>
    ''' Slots are 0 date range, 1 document type, 2 text search, 3 contract type, 4 completion state.
    ''' An empty slot adds no condition when mdlSQL.GetFilter builds the where clause.
    ''' </summary>
    Dim c_filter() As String = {"", "", "", "", ""}

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LoadTypes()
        ' Each type goes both into the filter combo and into the ctxType menu, whose item Tag
        ' keeps the type object that ctxType_ItemClicked reads back.
        For Each docType As WareIODocument In (From dti As WareIODocument In soldaro.shop.Program.WareIODocumentTypes Order By dti.Name)
            cmbType.Items.Add(docType)
            ctxType.Items.Add(docType.Name).Tag = docType
        Next
    End Sub

    Private Sub LoadContracts()
        For Each contType As ContractType In (From cti As ContractType In soldaro.shop.Program.ContractTypes Order By cti.Name)
            cmbContract.Items.Add(contType)
        Next
    End Sub

    Public Sub ShowJournal()
        ' The guard is raised first so the four assignments below don't each call LoadItems
        ' through their change handlers; the single explicit LoadItems call then loads the grid.
        c_loading = True
        calBegin.Value = Today
        calEnd.Value = Today
        cmbType.SelectedIndex = 0
        cmbContract.SelectedIndex = 0

        LoadItems()
        Me.Activate()
        c_loading = False
    End Sub

    Private Sub SetFilter()
        ' The end date gets 23:59:59 appended so the whole last day is included: today to today
        ' selects from midnight to 23:59:59 of today. The text comes from ToShortDateString, so
        ' its format follows the current culture.
        c_filter(0) = "wdcDate between '" & calBegin.Value.ToShortDateString & "' and '" & _
                       calEnd.Value.ToShortDateString & " 23:59:59'"

        ' Only a real WareIODocument sets the type condition; any other selected item, or none,
        ' clears slot 1. Slot 2 is left alone, so a search stays in effect across reloads.
        If TypeOf cmbType.SelectedItem Is WareIODocument Then
            c_filter(1) = "wdcType = " & cmbType.SelectedItem.ID
        Else
            c_filter(1) = ""
        End If

        If TypeOf cmbContract.SelectedItem Is ContractType Then
            c_filter(3) = "contType = " & cmbContract.SelectedItem.ID
        Else
            c_filter(3) = ""
        End If

        ' Index 1 keeps completed documents, 2 keeps uncompleted ones, and any other index,
        ' including the 0 set in Load, adds no condition.
        Select Case cmbCompleted.SelectedIndex
            Case 1 : c_filter(4) = "wdcCompleted is not null"
            Case 2 : c_filter(4) = "wdcCompleted is null"
            Case Else : c_filter(4) = ""
        End Select
    End Sub

    Private Sub LoadItems()
        SetFilter()
        Dim dsh As soldaro.services.SessionReader = Session.ExecuteReader("select * from shop_WareIOJournalFull " & _
                                                                        mdlSQL.GetFilter(c_filter) & _
                                                                      " order by [wdcID] desc")
        ' With no reader the grid keeps its previous rows.
        If dsh Is Nothing Then Exit Sub

        ' Finally guarantees EndInit and closing the reader even if a row fails to convert; rows
        ' added before the failure stay in the grid.
        grdItems.BeginInit()
        Try
        grdItems.DataRows.Clear()
        While dsh.Read
            Dim dtr As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            Dim doct As WareIODocument = WareIODocumentTypes(CType(dsh("wdcType"), String))
            ' The row Tag holds the document ID that OpenDocument and every bulk action read back.
            dtr.Tag = dsh("wdcID")
            dtr.Cells("itmID").Value = CInt(dsh("wdcID"))
            dtr.Cells("itmType").Value = doct.Name
            dtr.Cells("itmDate").Value = CDate(dsh!wdcDate)
            dtr.Cells("itmCreated").Value = CDate(dsh!wdcCreated)
            dtr.Cells("itmComment").Value = CStr(dsh!wdcComment)
            ' Null warehouse or division names leave the cell empty.
            If Not IsDBNull(dsh!whName) Then
                dtr.Cells("itmWH").Value = CStr(dsh!whName)
            End If
            If Not IsDBNull(dsh!otdName) Then
                dtr.Cells("itmDevision").Value = CStr(dsh!otdName)
            End If

            ' A zero sum is left blank rather than shown as 0.
            If dsh!wdcSumm <> 0 Then dtr.Cells("itmSumm").Value = CDbl(dsh!wdcSumm)

            If Not IsDBNull(dsh!wdcCompleted) Then dtr.Cells("itmCompleted").Value = CDate(dsh!wdcCompleted)

            ' Contract columns are filled only for a positive wdcContract; ShowContractContext
            ' later reads itmContract from the row. A null contractor name is shown as placeholder
            ' text.
            If dsh!wdcContract > 0 Then
                dtr.Cells("itmContract").Value = CInt(dsh!wdcContract)
                dtr.Cells("itmContracgent").Value = CStr(DatabaseServices.IsNull(dsh("clName"), "<Не указан>"))
                If Not IsDBNull(dsh("contType")) Then
                    Dim ctp As ContractType = soldaro.shop.Program.ContractTypes(CStr(dsh("contType")))
                    dtr.Cells("itmContType").Value = ctp.Name
                End If
            End If

            dtr.Cells("itmAuthor").Value = CStr(dsh("mngName"))
        End While
        Finally
            grdItems.EndInit()
            dsh.Close()
        End Try
    End Sub

    Private Sub LoadWarehouses()
        ' Each warehouse becomes a mnuMoveTo entry whose Tag holds whID, which is written to
        ' wdcWarehouse when that entry is clicked.
        Dim dsh As SessionReader = Session.ExecuteReader("select * from dbo.Warehouse order by whName")
        If dsh Is Nothing Then Return

        While dsh.Read
            mnuMoveTo.DropDownItems.Add(CStr(dsh("whName"))).Tag = dsh("whID")
        End While
        dsh.Close()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    ''' <summary>
    ''' A double-click on any of these cells opens the document whose ID is in the row Tag.
    ''' </summary>
    Private Sub OpenDocument(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column110.DoubleClick
        Dim wdc As New WareDocument(CInt(sender.ParentRow.Tag))
        wdc.OpenMe()
    End Sub

    Private Sub ShowContractContext(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column17.MouseUp, celldataRowTemplate1Column18.MouseUp, celldataRowTemplate1Column19.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Subtracting the mouse offset inside the cell and adding the row height puts the menu
            ' at the cell's left edge just below the row. Example: cursor (500,300), click at
            ' (20,5) in an 18-pixel row gives (480,313).
            Dim loc As Point = System.Windows.Forms.Cursor.Position
            loc.X = loc.X - e.X
            loc.Y = loc.Y - (e.Y - sender.ParentRow.Height)
            With ctxContract
                ' The contract is kept in the menu's Tag so mnuContShowMoivings_Click knows which
                ' contract was clicked.
                .Tag = New Contract(CInt(sender.ParentRow.Cells("itmContract").Value))
                .Show(loc)
            End With
        End If
    End Sub

    Private Sub mnuContShowMoivings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContShowMoivings.Click
        Dim ctt As Contract = ctxContract.Tag
        Dim fct As New frmContractDetails
        With fct
            .ShowMovings(ctt)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' The IDs are joined with ", ", so rows 12 and 15 give "12, 15". An empty selection exits
        ' before the prompt.
        Dim strList As String = ""
        For Each drw As Xceed.Grid.DataRow In grdItems.SelectedRows
            strList &= If(strList = "", "", ", ") & drw.Tag
        Next

        If strList = "" Then Exit Sub

        If Not ui.Question("Вы действительно хотите удалить выбранные документы?") Then Exit Sub

        ' Errors are read from Session.LastException instead of being thrown; the grid reloads
        ' only on success.
        Session.Execute("delete from [dbo].[WareDocuments] where [wdcID] in (" & strList & ")", False)
        If Not Session.LastException Is Nothing Then
            UI.Error("При удалении возникла ошибка: " & Session.LastException.Message)
        Else
            LoadItems()
        End If
    End Sub


    Private Sub mnuMoveTo_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuMoveTo.DropDownItemClicked
        Dim strList As String = ""
        For Each drw As Xceed.Grid.DataRow In grdItems.SelectedRows
            strList &= If(strList = "", "", ", ") & drw.Tag
        Next

        If strList = "" Then Exit Sub

        If Not ui.Question("Вы действительно хотите прикрепить выбранные документы к новой точке?") Then Exit Sub

        ' The clicked item's Tag is the whID stored by LoadWarehouses.
        Session.Execute("update [dbo].[WareDocuments] set [wdcWarehouse] = " & _
                        e.ClickedItem.Tag & " where wdcID in (" & strList & ")", False)
        If Not Session.LastException Is Nothing Then
            UI.Error("При перемещении возникла ошибка: " & Session.LastException.Message)
        Else
            LoadItems()
        End If
    End Sub

    Private Sub WareContext_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column111.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim loc As Point = System.Windows.Forms.Cursor.Position
            loc.X = loc.X - e.X
            loc.Y = loc.Y - (e.Y - sender.ParentRow.Height)
            ' Uses the same placement as ShowContractContext: left edge of the cell, just below
            ' the row.
            ctxWaredocument.Show(loc)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both date pickers.
    ''' </summary>
    Private Sub calBegin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles calEnd.ValueChanged, calBegin.ValueChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub cmbType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbType.SelectedIndexChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub frmWareIOJournalFull_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Adds a summary row for itmSumm over the selected rows. Deleting needs the right wio_jdel
        ' to read "True", and the two completion buttons show only for the sa login.
        soldaro.services.ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmSumm")
        btnDelete.Enabled = GetRight("wio_jdel") = "True"
        btnReComplete.Visible = Session.CurrentLogin.Login = "sa"
        btnUncomplete.Visible = Session.CurrentLogin.Login = "sa"
        ' This runs while c_loading is still True, so it does not reload.
        cmbCompleted.SelectedIndex = 0
        LoadTypes()
        LoadContracts()
        LoadWarehouses()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' A blank or whitespace-only search clears slot 2; otherwise one condition spans ID,
        ' comment, contractor, division and sum.
        If txtSearch.Text.Trim = "" Then
            c_filter(2) = ""
        Else
            c_filter(2) = GetSearchConditionByMultyField(txtSearch.Text.Trim, "wdcID,wdcComment,clName,otdname,wdcSumm")
        End If

        LoadItems()
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter runs the search, and Handled stops further handling of the key.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub cmbContract_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbContract.SelectedIndexChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub btnReComplete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReComplete.Click
        prgMain.Maximum = CType(grdItems.SelectedRows, Xceed.Utils.Collections.ListBase).Count
        prgMain.Value = 0
        prgMain.Visible = True
        For Each drw As Xceed.Grid.DataRow In grdItems.SelectedRows
            prgMain.Value += 1
            ' DoEvents lets the progress bar repaint between documents.
            System.Windows.Forms.Application.DoEvents()
            Dim dcw As New WareDocument(CInt(drw.Tag))
            ' Uncompleted documents are skipped. Each completed one is uncompleted and then
            ' completed again. A failure at either step reports the ID and stops, leaving later
            ' documents untouched; one whose recompletion failed stays uncompleted. The grid is
            ' not reloaded afterwards.
            If Not dcw.IsCompleted Then Continue For
            dcw.UnCompleteDocument()
            If Not dcw.IsCompleted Then
                dcw.CompleteDocument()
                If Not dcw.IsCompleted Then
                    UI.Error("Не удалось провести документ " & dcw.ID & " операция прервана")
                    Exit For
                End If
            Else
                UI.Error("Не удалось снять с проведения документ " & dcw.ID & " операция прервана")
                Exit For
            End If
        Next
        prgMain.Visible = False
    End Sub

    Private Sub cmbCompleted_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCompleted.SelectedIndexChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub btnUncomplete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUncomplete.Click
        prgMain.Maximum = CType(grdItems.SelectedRows, Xceed.Utils.Collections.ListBase).Count
        prgMain.Value = 0
        prgMain.Visible = True
        For Each drw As Xceed.Grid.DataRow In grdItems.SelectedRows
            prgMain.Value += 1
            System.Windows.Forms.Application.DoEvents()
            Dim dcw As New WareDocument(CInt(drw.Tag))
            ' As in btnReComplete_Click, but only uncompletes; the first document that stays
            ' completed stops the loop.
            If Not dcw.IsCompleted Then Continue For
            dcw.UnCompleteDocument()
            If dcw.IsCompleted Then
                UI.Error("Не удалось снять с проведения документ " & dcw.ID & " операция прервана")
                Exit For
            End If
        Next
        prgMain.Visible = False
    End Sub

    Private Sub ShowTypeContext(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column11.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim loc As Point = System.Windows.Forms.Cursor.Position
            loc.X = loc.X - e.X
            loc.Y = loc.Y - (e.Y - sender.ParentRow.Height)
            ' Column11 also opens the document on double-click; a right-click here offers the type
            ' menu instead.
            ctxType.Show(loc)
        End If
    End Sub

    Private Sub ctxType_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ctxType.ItemClicked
        ' The type object comes from the Tag set in LoadTypes; IDs are joined with a bare comma.
        Dim type As WareIODocument = e.ClickedItem.Tag
        Dim docs As String = ""
        For Each row As Xceed.Grid.DataRow In grdItems.SelectedRows
            docs &= If(docs = "", "", ",") & row.Tag
        Next

        If docs = "" Then Exit Sub

        If Not UI.Question("Вы действительно хотите изменить тип документа (только не проведенные)?") Then Exit Sub
        ' The wdcCompleted is null condition means completed documents in the selection keep their
        ' type without any message.
        Session.Execute("update [dbo].[WareDocuments] set wdcType = " & type.ID & " where [wdcID] in (" & docs & ") and [wdcCompleted] is null", False)
        If Session.LastException Is Nothing Then
            LoadItems()
        Else
            UI.Error("Не удалось сменить тип документа: " & Session.LastException.Message)
        End If
    End Sub

    Private Sub ctxType_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxType.Opening

    End Sub
End Class
