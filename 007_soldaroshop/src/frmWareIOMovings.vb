''' <summary>
''' Shows a filterable journal of warehouse movement documents in an Xceed grid and lets the user
''' open, search or delete them. SetFilter writes SQL condition fragments into slots of c_filter
''' from the user's rights, the "only my" box, the sender and destination combos, the state combo
''' and the date pickers. The search button fills slot 7 on its own, so that condition survives
''' later reloads. LoadItems calls SetFilter and rebuilds the grid from shop_wioMovings. Load sets
''' the default filters, fills the combos and loads the list once; c_loading stops the change
''' handlers from reloading before that.
''' </summary>
Public Class frmWareIOMovings
    Private Sub btnClose_Click(sender As Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LoadShops()
        Program.Session.ExecuteReader("select * from [dbo].[Warehouse] order by whName", _
                                       New soldaro.services.Session.ReaderCallback(Sub(sqlRead)
                                                                                   Dim whs As Warehouse
                                                                                   While sqlRead.Read
                                                                                       whs = New Warehouse(sqlRead)
                                                                                       Me.cmbSender.Items.Add(whs)
                                                                                       Me.cmbDest.Items.Add(whs)
                                                                                   End While
                                                                               End Sub), 60)
        ' These selections are made while c_loading is still True, so they do not trigger a
        ' reload.
        Me.cmbSender.SelectedIndex = 0
        Me.cmbDest.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Each slot holds one condition, or "" when that filter is off. Slots 0–4 and 6 are rewritten
    ''' on every SetFilter call, and slot 7 is set only by btnSearch_Click.
    ''' </summary>
    Private c_filter() As String = {"", "", "", "", "", "", "", ""}
    Private Sub SetFilter()
        ' At "dev" level, a document shows only when the current division is its destination
        ' division or its otdID.
        If Rights.GetRight("wh_movingslevel") = "dev" Then
            c_filter(6) = "(devDestID = " & DevisionServices.CurrentDevision.ID & " or otdID = " & DevisionServices.CurrentDevision.ID & ")"
        Else
            c_filter(6) = ""
        End If

        If Me.chkOnlyMy.Checked Then
            ' The list keeps documents sent from the division's own warehouse. Incoming documents
            ' for that warehouse appear only once wdcCompleted is set.
            c_filter(0) = "(whID = " & DevisionServices.CurrentDevision.Warehouse & " or (destWhID = " & DevisionServices.CurrentDevision.Warehouse & " and wdcCompleted is not null))"
        Else
            c_filter(0) = ""
        End If

        ' The TypeOf test means that any combo item that is not a Warehouse leaves the sender
        ' filter off.
        If TypeOf Me.cmbSender.SelectedItem Is Warehouse Then
            c_filter(1) = "whID = " & Me.cmbSender.SelectedItem.ID
        Else
            c_filter(1) = ""
        End If

        If TypeOf Me.cmbDest.SelectedItem Is Warehouse Then
            c_filter(2) = "destWhID = " & Me.cmbDest.SelectedItem.ID
        Else
            c_filter(2) = ""
        End If

        ' Index 1 shows documents not yet applied at the destination, index 2 shows applied ones,
        ' and any other index shows both.
        Select Case Me.cmbState.SelectedIndex
            Case 1
                c_filter(3) = "wdcDestApply is null"
            Case 2
                c_filter(3) = "wdcDestApply is not null"
            Case Else
                c_filter(3) = ""
        End Select

        If Me.calBegin.Checked And Me.calEnd.Checked Then
            ' The end date gets " 23:59:59" so the whole last day is included. For example, 01.03
            ' to 05.03 becomes between '01.03' and '05.03 23:59:59'.
            c_filter(4) = "wdcDate between '" & Me.calBegin.Value.ToShortDateString & "' and '" & Me.calEnd.Value.ToShortDateString & " 23:59:59'"
        ElseIf Me.calBegin.Checked Then
            c_filter(4) = "wdcDate >= '" & Me.calBegin.Value.ToShortDateString & "'"
        ElseIf Me.calEnd.Checked Then
            c_filter(4) = "wdcDate <= '" & Me.calEnd.Value.ToShortDateString & " 23:59:59'"
        Else
            c_filter(4) = ""
        End If
    End Sub
    Private Sub LoadItems()
        Call SetFilter()

        ' Rows come newest first by wdcID. If the reader is Nothing, the method returns before
        ' BeginInit, so the grid keeps its old rows.
        Dim sqlRead As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * from shop_wioMovings " & soldaro.services.mdlSQL.GetFilter(c_filter) & " order by wdcID desc", False, Nothing)
        If sqlRead Is Nothing Then Exit Sub

        With Me.grdItems
            ' BeginInit and EndInit wrap the clear and refill so the grid updates as one batch.
            .BeginInit()
            .DataRows.Clear()
        End With

        Dim newRow As Xceed.Grid.DataRow
        While sqlRead.Read
            newRow = Me.grdItems.DataRows.AddNew()

            newRow.Cells("itmID").Value = CInt(sqlRead("wdcID"))
            newRow.Cells("itmDate").Value = CDate(sqlRead("wdcDate"))
            newRow.Cells("itmSource").Value = CStr(sqlRead("whShotName"))
            newRow.Cells("itmDestWH").Value = CStr(sqlRead("whDestName"))
            newRow.Cells("itmDestDev").Value = CStr(sqlRead("devDestName"))
            newRow.Cells("itmAuthor").Value = CStr(sqlRead("mngName"))
            newRow.Cells("itmComment").Value = CStr(sqlRead("wdcComment"))

            ' The check cell stays empty when the document has no check.
            If Not IsDBNull(sqlRead("wchID")) Then
                newRow.Cells("itmCheck").Value = CInt(sqlRead("wchID"))
            End If

            ' Completion and apply details are filled only for completed documents.
            If Not IsDBNull(sqlRead("wdcCompleted")) Then
                newRow.Cells("itmCompleted").Value = CDate(sqlRead("wdcCompleted"))
                If Not IsDBNull(sqlRead("wdcDestApply")) Then
                    newRow.Cells("itmApply").Value = CStr(sqlRead("wdcDestApply"))
                ElseIf DateDiff(DateInterval.Day, CDate(sqlRead("wdcDate")), Now) >= 3 Then
                    newRow.ForeColor = Color.OrangeRed
                End If
            End If

            If Not IsDBNull(sqlRead("wdcwWeight")) Then
                newRow.Cells("itmWeight").Value = CDbl(sqlRead("wdcwWeight"))
            End If

            If Not IsDBNull(sqlRead("wdcwVolume")) Then
                newRow.Cells("itmVolume").Value = CDbl(sqlRead("wdcwVolume"))
            End If
        End While
        sqlRead.Close()

        Me.grdItems.EndInit()
    End Sub
    Private Sub frmWareIOMovings_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Delete is enabled only when the wio_jdel right is the string "True".
        Me.btnDelete.Enabled = Rights.GetRight("wio_jdel") = "True"
        ' By default the list shows documents not yet applied.
        Me.cmbState.SelectedIndex = 1
        Me.chkOnlyMy.Checked = True
        ' Shop- and dev-level users cannot clear "only my", so they stay limited to their own
        ' warehouse's documents.
        If Rights.GetRight("wh_movingslevel") = "shop" Or Rights.GetRight("wh_movingslevel") = "dev" Then Me.chkOnlyMy.Enabled = False

        ExceedEx.SelectedSummaryRow.AddRow(Me.grdItems, "itmWeight,itmVolume")

        ' This start date is used only when calBegin is checked.
        Me.calBegin.Value = Today.AddMonths(-3)

        Call LoadShops()
        Call LoadItems()

        ' c_loading stays True through the setup above, so the filter and combo events don't
        ' reload. Clearing it last means Load reads the list once.
        Me.c_loading = False
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As System.EventArgs) Handles btnRefresh.Click
        Call LoadItems()
    End Sub

    Private Sub OpenDocument(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, _
                                                                                          celldataRowTemplate1Column11.DoubleClick, _
                                                                                          celldataRowTemplate1Column12.DoubleClick, _
                                                                                          celldataRowTemplate1Column13.DoubleClick, _
                                                                                          celldataRowTemplate1Column14.DoubleClick, _
                                                                                          celldataRowTemplate1Column15.DoubleClick, _
                                                                                          celldataRowTemplate1Column16.DoubleClick

        ' The sender is the double-clicked cell. Its parent row's itmID is the wdcID of the
        ' document to open.
        Dim frm As New WareDocument(CInt(sender.ParentRow.Cells("itmID").Value), Nothing)
        frm.OpenMe()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As System.EventArgs) Handles btnDelete.Click
        Dim strDocIds As String = ""
        For Each selRow As Xceed.Grid.DataRow In Me.grdItems.SelectedRows
            ' This builds a comma-separated ID list. For example, selected rows 12 and 15 give
            ' "12, 15" for the IN clause.
            strDocIds &= If(strDocIds = "", "", ", ") & selRow.Cells("itmID").Value
        Next

        If strDocIds <> "" Then
            If Not UI.Question("Вы действительно хотите удалить выбранные документы?", Nothing) Then Exit Sub

            Program.Session.Execute("delete from [dbo].[WareDocuments] where [wdcID] in (" & strDocIds & ")", False, Nothing)
            ' The result is checked through Session.LastException. On an error, the list is not
            ' reloaded, so deleted and failed rows still show as before.
            If Not Program.Session.LastException Is Nothing Then
                UI.Error("При удалении возникла ошибка: " & Program.Session.LastException.Message, Nothing)
                Exit Sub
            End If

            Call LoadItems()
        End If
    End Sub
    ''' <summary>
    ''' All three filter-change handlers check this field.
    ''' </summary>
    Private c_loading As Boolean = True

    ''' <summary>
    ''' One handler serves both date pickers.
    ''' </summary>
    Private Sub calEnd_ValueChanged(sender As Object, e As EventArgs) Handles calEnd.ValueChanged, calBegin.ValueChanged
        If Me.c_loading Then Exit Sub
        Call LoadItems()
    End Sub

    ''' <summary>
    ''' One handler serves the state, sender and destination combos.
    ''' </summary>
    Private Sub cmbState_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbState.SelectedIndexChanged, cmbSender.SelectedIndexChanged, cmbDest.SelectedIndexChanged
        If Me.c_loading Then Exit Sub
        Call LoadItems()
    End Sub

    Private Sub chkOnlyMy_CheckedChanged(sender As Object, e As EventArgs) Handles chkOnlyMy.CheckedChanged
        If Me.c_loading Then Exit Sub
        Call LoadItems()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        If txtSearch.Text = "" Then
            c_filter(7) = ""
        Else
            ' The search text is matched against both the document ID and the comment.
            c_filter(7) = soldaro.services.mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "wdcID,wdcComment")
        End If
        Call LoadItems()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            ' Marking the key as handled stops the text box from processing Enter further, and
            ' pressing Enter runs the same path as the search button.
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub
    Private Sub OpenCheck(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column110.DoubleClick
        ' A check opens only when the cell holds a positive check ID.
        If sender.Value > 0 Then
            Dim fcheck As New WareCheck(sender.Value, Nothing)
            fcheck.Open()
        End If
    End Sub

End Class
