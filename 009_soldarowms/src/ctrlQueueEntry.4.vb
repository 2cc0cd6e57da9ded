' Implements the toolbar and context-menu actions of the queue-entry control on the rows selected
' in grdItems. Status buttons follow one pattern: they gather commands from every QueueSource
' through NotifySources, append an update of WMSQueueIO limited to the expected current status,
' run everything with one ExecuteCollection call, then remove the rows with HideIDs or show the
' session's last exception. A right-click on one cell column stores that cell in ctxItems.Tag.
' Later single-row actions read the row Tag (the queue ID) or its itmCode from there. Other
' actions open documents, reports, label dialogs, split and return forms, and several reload the
' list with LoadItems.
Option Explicit On

Imports System.ComponentModel
Imports System.Collections.Specialized
Imports Xceed.Editors
Imports Xceed.Grid
Imports Xceed.Grid.Collections
Imports Xceed.Utils.Collections
Imports Xceed.Grid.Data
Imports soldaro.services
Imports DevExpress.XtraEditors
Imports soldaro.wms.ext
Imports soldaro.pos
Imports soldaro.shop
Imports taa.ui

Partial Public Class ctrlQueueEntry
    Inherits DevExpress.XtraEditors.XtraUserControl

    Public Enum CollectedMode As Integer
        cmBoth
        cmUnCollected
        cmCollected
    End Enum
    ''' <summary>
    ''' Only qmOutput is tested in this part, to add destination text to printed labels.
    ''' </summary>
    Public Enum QueueModes As Byte
        qmBoth
        qmOutput
        qmInput
    End Enum

    Public Delegate Sub ItemSelectedEventHandler(item As WMSQueueIO)
    Private Delegate Sub ItemToggledCall(e As WMSQueueIO)
    Public Delegate Sub ItemsSelectedEventHandler(items As List(Of WMSQueueIO))

    ''' <summary>
    ''' Moves the selected items from status 3 to status 2. Source commands are added before the
    ''' update so they run ahead of it in the batch. The status filter in the where clause leaves
    ''' selected rows with any other status unchanged.
    ''' </summary>
    Private Sub btnUnload_Click(sender As Object, e As EventArgs) Handles btnUnload.Click
        Dim ids As String = GetSelectedIDs()
        If ids <> "" Then
            Dim cmds As New StringCollection
            For Each cm As String In NotifySources(ids, 2, "3")
                cmds.Add(cm)
            Next
            cmds.Add("update [dbo].[WMSQueueIO] set [queueStatus] = 2, [queueStatusDate] = getdate(), [queueStatusAuthor] = suser_sname() where [queueID] in (" & ids & ") and [queueStatus] = 3")
            If Program.Session.ExecuteCollection(cmds, False) Then
                HideIDs(ids)
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Two ID formats come from the same selection: one is a values list for the table-variable
    ''' insert, the other a comma list for the source notifications and cleanup. Only the insert
    ''' form is checked for emptiness. This batch contains no direct status update. It notifies
    ''' sources of a 4-to-5 change, runs wms_TransitCopy on the IDs, and then adds each source's
    ''' Completed cleanup.
    ''' </summary>
    Private Sub btnUnloaded_Click(sender As Object, e As EventArgs) Handles btnUnloaded.Click
        Dim ids As String = GetSelectedIDsInsert()
        Dim cids As String = GetSelectedIDs()
        If ids <> "" Then
            Dim cmds As New StringCollection
            For Each cm As String In NotifySources(cids, 5, "4")
                cmds.Add(cm)
            Next
            ' The declare, insert and exec depend on running in one batch and in this order,
            ' because a table variable exists only in the batch that declares it.
            cmds.Add("declare @ids [dbo].[intIDs]")
            cmds.Add("insert into @ids values " & ids)
            cmds.Add(String.Format("exec dbo.wms_TransitCopy @ids"))
            For Each src As QueueSource In QueueSource.Sources
                Dim cleanup As StringCollection = src.Completed(cids)
                If cleanup IsNot Nothing Then
                    For Each cm As String In cleanup
                        cmds.Add(cm)
                    Next
                End If
            Next
            If Program.Session.ExecuteCollection(cmds, False) Then
                HideIDs(cids)
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Places the menu under the clicked row, aligned with the cell's left edge, since e is
    ''' relative to the cell. For example, cursor (500,300), e (20,8) and row height 18 give X = 500
    ''' - 20 = 480 and Y = 300 - (8 - 18) = 310. The cell stored in Tag is what later menu handlers
    ''' read.
    ''' </summary>
    Private Sub ShowContext(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column13.MouseUp
        If e.Button = MouseButtons.Right Then
            Dim pos As Point = Cursor.Position
            pos.X -= e.X
            pos.Y -= e.Y - sender.ParentRow.Height
            With ctxItems
                .Tag = sender
                .Show(pos)
            End With
        End If
    End Sub
    ''' <summary>
    ''' Uses the item code of the right-clicked row, not the grid selection.
    ''' </summary>
    Private Sub btnMovings_Click(sender As Object, e As EventArgs) Handles btnMovings.Click
        With New frmWareIOShops
            .MdiParent = pos.PrimaryWindow
            .ShowMovings(ctxItems.Tag.ParentRow.Cells("itmCode").Value)
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' Merges the commands returned by each registered source into one collection, keeping source
    ''' order. Sources that return Nothing add nothing, and with no sources the result is empty.
    ''' fromstatus is passed as text so that it can hold a list such as "2,3,6". Each returned
    ''' collection is cleared after its commands are copied.
    ''' </summary>
    Public Shared Function NotifySources(ids As String, newstatus As Integer, fromstatus As String) As StringCollection
        Dim result As New StringCollection
        For Each src As QueueSource In QueueSource.Sources
            Dim cm As StringCollection = src.StatusChange(ids, newstatus, fromstatus)
            If cm IsNot Nothing Then
                For Each c As String In cm
                    result.Add(c)
                Next
                cm.Clear()
                cm = Nothing
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Moves the selected items from status 1 to status 6. The notification and the update use the
    ''' same from-status, so sources and table stay consistent.
    ''' </summary>
    Private Sub btnToCollect_Click(sender As Object, e As EventArgs) Handles btnToCollect.Click
        Dim ids As String = GetSelectedIDs()
        If ids <> "" Then
            Dim cmds As New StringCollection
            For Each cm As String In NotifySources(ids, 6, "1")
                cmds.Add(cm)
            Next
            cmds.Add("update [dbo].[WMSQueueIO] set [queueStatus] = 6, [queueStatusDate] = getdate(), [queueStatusAuthor] = suser_sname() where [queueID] in (" & ids & ") and [queueStatus] = 1")
            If Program.Session.ExecuteCollection(cmds, False) Then
                HideIDs(ids)
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' DoEvents lets the closing menu repaint before the blocking query runs. The document is found
    ''' by joining the right-clicked queue row's GUID to a type-2000 document entry. A result of 0
    ''' or less leads to the error message.
    ''' </summary>
    Private Sub btnShowDoc_Click(sender As Object, e As EventArgs) Handles btnShowDoc.Click
        Application.DoEvents()
        Dim d As Integer = Program.Session.ExecuteScalar("select wdcID from WareDocuments" & vbNewLine _
                                                       & "inner join WareDocumentsEntry on wdeDocument = wdcID" & vbNewLine _
                                                       & "inner join WMSQueueIO on queueGUID = wdeLink" & vbNewLine _
                                                       & "where wdcType = 2000 and queueID = " & ctxItems.Tag.ParentRow.Tag, False, Nothing)
        If d > 0 Then
            With New WareDocument(d, Nothing)
                .OpenMe()
            End With
        Else
            UI.[Error]("Документ не найден! Обратитесь к администратору", Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Reads the link of the same type-2000 document. A DBNull result, meaning no linked package,
    ''' gives a warning instead of opening the report.
    ''' </summary>
    Private Sub btnPrintDoc_Click(sender As Object, e As EventArgs) Handles btnPrintDoc.Click
        Application.DoEvents()
        Dim t = Program.Session.ExecuteScalar("select wdcLink from WareDocuments" & vbNewLine _
                                            & "inner join WareDocumentsEntry on wdeDocument = wdcID" & vbNewLine _
                                            & "inner join WMSQueueIO on queueGUID = wdeLink" & vbNewLine _
                                            & "where wdcType = 2000 and queueID = " & ctxItems.Tag.ParentRow.Tag, False, Nothing)
        If Not IsDBNull(t) Then
            With New Reporting.frmReport
                Dim frep As Collection = New Collection
                frep.Add(New Reporting.frmReport.ReportSettings.ReportParams("link", t.ToString))
                .LoadReport(".\reports\rptWMSTrackPack.rpt", Program.Session, frep)
                .Text = "Пакет отправки"
                .MdiParent = pos.PrimaryWindow
                .Show()
            End With
        Else
            UI.Warning("Пакет не найден или не был сформирован для этой отправки. Если уверены что пакет формировался, обратитесь к администратору.", Nothing)
        End If
    End Sub
    Private Sub btnSplit_Click(sender As Object, e As EventArgs) Handles btnSplit.Click
        With New frmQueueSplit
            ' The row Tag holds the queue ID, and the list reloads only when the split dialog
            ' reports success.
            Dim cid As Integer = ctxItems.Tag.ParentRow.Tag
            If .Split(cid) Then
                LoadItems()
            End If
        End With
    End Sub

    Private Sub btnShowPlaces_Click(sender As Object, e As EventArgs) Handles btnShowPlaces.Click
        Dim q As New WMSQueueIO(ctxItems.Tag.ParentRow.Tag, Nothing)
        ' A Code of 0 or less means the queue row does not refer to a good, so there are no places
        ' to show.
        If q.Code > 0 Then
            Dim places As New frmShowGoodPlaces
            places.ShowPlaces(q.Code)
        Else
            UI.Warning("Данная функция доступна только для товара", Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Prints one label per selected good. Rows that are not data rows, or whose itmCode is 0 or
    ''' less, are skipped.
    ''' </summary>
    Private Sub btnOnePerGood_Click(sender As Object, e As EventArgs) Handles btnOnePerGood.Click
        For Each row As Object In grdItems.SelectedRows
            If TypeOf row Is Xceed.Grid.DataRow Then
                If row.Cells("itmCode").Value > 0 Then
                    Dim dst As String = ""
                    ' Destination text is built only in output mode. A warehouse "A" with device
                    ' "B" gives "A / B", while equal values give just "A".
                    If c_qmode = QueueModes.qmOutput Then
                        If row.Cells("itmWHDest").Value <> row.Cells("itmDstDev").Value Then
                            dst = row.Cells("itmWHDest").Value & " / " & row.Cells("itmDstDev").Value
                        Else
                            dst = row.Cells("itmWHDest").Value
                        End If
                    End If
                    GlobalLabels.PrintLabelDialog(row.Cells("itmCode").Value, row.Cells("itmName").Value, 1, dst)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same as the one-per-good printing, except that each label dialog receives the row's itmCount
    ''' as the quantity.
    ''' </summary>
    Private Sub btnCountPerGood_Click(sender As Object, e As EventArgs) Handles btnCountPerGood.Click
        For Each row As Object In grdItems.SelectedRows
            If TypeOf row Is Xceed.Grid.DataRow Then
                If row.Cells("itmCode").Value > 0 Then
                    Dim dst As String = ""
                    If c_qmode = QueueModes.qmOutput Then
                        If row.Cells("itmWHDest").Value <> row.Cells("itmDstDev").Value Then
                            dst = row.Cells("itmWHDest").Value & " / " & row.Cells("itmDstDev").Value
                        Else
                            dst = row.Cells("itmWHDest").Value
                        End If
                    End If
                    GlobalLabels.PrintLabelDialog(row.Cells("itmCode").Value, row.Cells("itmName").Value, row.Cells("itmCount").Value, dst)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' After confirmation, returns items in status 2, 3 or 6 to status 1 and clears queueTask.
    ''' Selected rows in other statuses are left unchanged by the where clause.
    ''' </summary>
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        Dim ids As String = GetSelectedIDs()
        If ids <> "" Then
            If UI.QuestionImportant("Вы действительно хотите сбросить статус выбранных позиций в первоначальный?", Nothing) Then
                Dim cmds As New StringCollection
                For Each cm As String In NotifySources(ids, 1, "2,3,6")
                    cmds.Add(cm)
                Next
                cmds.Add("update [dbo].[WMSQueueIO] set [queueStatus] = 1, [queueStatusDate] = getdate(), [queueStatusAuthor] = suser_sname(), [queueTask] = null where [queueID] in (" & ids & ") and [queueStatus] in (2, 3, 6)")
                If Program.Session.ExecuteCollection(cmds, False) Then
                    HideIDs(ids)
                Else
                    UI.Error(Program.Session.LastException, Nothing)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' In status 7 the image catalog is keyed by the row's itmID with kind 10. Otherwise it is
    ''' keyed by itmCode with kind 0. When no cell is current, the catalog is set to (0, 0).
    ''' </summary>
    Private Sub grdItems_CurrentCellChanged(sender As Object, e As EventArgs) Handles grdItems.CurrentCellChanged
        If Not grdItems.CurrentCell Is Nothing Then
            With grdItems.CurrentCell.ParentRow
                If c_status = 7 Then
                    catImages.SetObject(10, .Cells("itmID").Value)
                Else
                    catImages.SetObject(0, .Cells("itmCode").Value)
                End If
            End With
        Else
            catImages.SetObject(0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Handles both discard buttons. The items are loaded as one package, each is discarded with
    ''' the same reason, and everything is saved together. On success the whole list reloads rather
    ''' than only the selected rows being hidden.
    ''' </summary>
    Private Sub btnDiscard_Click(sender As Object, e As EventArgs) Handles btnDiscard.Click, btnDiscard2.Click
        Dim ids As String = GetSelectedIDs()
        If ids <> "" Then
            If UI.Question("Вы действительно хотите аннулировать выбранные задачи?", Nothing) Then
                Dim p As New WMSQueuePackage
                p.LoadPackage(New String() {"queueID in (" & ids & ")"})
                For Each q As WMSQueueIO In p.Items
                    q.Discard("Принудительная остановка")
                Next
                If p.Save() Then
                    LoadItems()
                Else
                    UI.[Error]("Не удалось аннулировать задачи", Nothing)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Actions that read a single row are enabled only when exactly one row is selected. The flag
    ''' submenu shows only when the right's value is exactly the text "True".
    ''' </summary>
    Private Sub CtxItems_Opening(sender As Object, e As CancelEventArgs) Handles ctxItems.Opening
        btnSplit.Enabled = grdItems.SelectedRows.Count = 1
        btnShowPlaces.Enabled = btnSplit.Enabled
        btnMovings.Enabled = btnSplit.Enabled
        btnShowDoc.Enabled = btnSplit.Enabled
        mnuFlag.Visible = Rights.GetRight("wms_qflags") = "True"
    End Sub

    ''' <summary>
    ''' Only the first selected row is used. Nothing happens unless that item's status is Transit,
    ''' and the list reloads only if the return dialog succeeds.
    ''' </summary>
    Private Sub BtnReturn_Click(sender As Object, e As EventArgs) Handles btnReturn.Click
        If grdItems.SelectedRows.Count > 0 Then
            Dim qid As Integer = grdItems.SelectedRows(0).Tag
            Dim q As New WMSQueueIO(qid, Nothing)
            If q.Status = IOStatuses.Transit Then
                Dim frm As New frmQueueReturn
                If frm.ReturnIt(q) Then
                    LoadItems()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The flag value written is the clicked menu item's Tag. Success is judged by LastException
    ''' being Nothing, not by a return value.
    ''' </summary>
    Private Sub mnuFlag_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles mnuFlag.DropDownItemClicked
        Dim ids As String = GetSelectedIDs()
        If ids <> "" Then
            Program.Session.Execute(String.Format("update [dbo].[WMSQueueIO] set [queueFlag] = {0} where [queueID] in ({1})", e.ClickedItem.Tag, ids), False, Nothing)
            If Program.Session.LastException Is Nothing Then
                LoadItems()
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes the filter text built from c_filter to the to-unload report.
    ''' </summary>
    Private Sub btnPrint1_Click(sender As Object, e As EventArgs) Handles btnPrint1.Click
        Dim filter As String = services.GetFilter(c_filter)
        With New Reporting.frmReport
            Dim f As Collection = New Collection
            f.Add(New Reporting.frmReport.ReportSettings.ReportParams("filter", filter))
            .LoadReport(".\reports\rptWMSQueueToUnload.rpt", Program.Session, f)
            .MdiParent = pos.PrimaryWindow
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' Same filter as the first print button, but with the report variant for placed items.
    ''' </summary>
    Private Sub btnPrint2_Click(sender As Object, e As EventArgs) Handles btnPrint2.Click
        Dim filter As String = services.GetFilter(c_filter)
        With New Reporting.frmReport
            Dim f As Collection = New Collection
            f.Add(New Reporting.frmReport.ReportSettings.ReportParams("filter", filter))
            .LoadReport(".\reports\rptWMSQueueToUnloadPlaced.rpt", Program.Session, f)
            .MdiParent = pos.PrimaryWindow
            .Show()
        End With
    End Sub

End Class
