' Shows the recommendations recorded for a car, scoped to one work order, and lets the user add,
' edit, close or delete them. SetNaryad stores the order and calls LoadItems, which queries the
' recommendation list and refills the grid. Each handler that changes data calls LoadItems again
' when it succeeds. LoadItems also counts open recommendations and raises RecomendCountChanged
' only when that count differs from the cached value that RecomendsCount returns.
Imports Xceed.Grid
Imports soldaro.services

Public Class ctrlCarRecomends
    ''' <summary>
    ''' Current work order. Every query and handler reads its Car and ID, so SetNaryad must be
    ''' called before LoadItems or any button.
    ''' </summary>
    Private WithEvents c_nar As WorkNaryad
    Public Event RecomendCountChanged()
    Public Sub SetNaryad(ByVal n As WorkNaryad)
        c_nar = n
        ' The control is disabled when the order has no car (Car of zero or less), but the list is
        ' still loaded.
        Me.Enabled = c_nar.Car > 0
        LoadItems()
    End Sub
    Public Sub LoadItems()
        ' Selects this car's rows that are still open (wrcClosed null), were closed into this
        ' order (wrcClosedAt equals its ID) or were created on this order, oldest first.
        Dim reader As SessionReader = PublicData.Session.ExecuteReader(String.Format("select * from dbo.works_RecomendsList where wrcCar = {0} and (wrcClosed is null or wrcClosedAt = {1} or wrcNaryad = {2}) order by wrcCreated", _
         c_nar.Car, c_nar.ID, c_nar.ID), False, Nothing)
        ' The Finally block closes the reader and ends the grid update even if a cell conversion
        ' throws partway through.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Dim RecomendCount As Integer = 0
        Dim row As DataRow
        Try
        While reader.Read
            row = grdItems.DataRows.AddNew
            ' The row Tag holds wrcID, which the edit, close and delete handlers read back.
            row.Tag = reader.Item("wrcID")
            CType(row, CellRow).Cells("itmNaryad").Value = CInt(reader.Item("wrcNaryad"))
            CType(row, CellRow).Cells("itmDate").Value = CDate(reader.Item("wrcCreated"))
            CType(row, CellRow).Cells("itmAuthor").Value = CStr(reader.Item("mngName"))
            ' A row closed into an order gets one icon and a row closed without an order gets
            ' another. Open rows get no icon and are the only ones counted.
            If Not IsDBNull(reader.Item("wrcClosed")) Then
                If Not IsDBNull(reader.Item("wrcClosedAt")) Then
                    CType(row, CellRow).Cells("itmStatus").Value = My.Resources.bullet_valid_cent
                Else
                    CType(row, CellRow).Cells("itmStatus").Value = My.Resources.bullet_valid_blue
                End If
            Else
                RecomendCount += 1
            End If
            CType(row, CellRow).Cells("itmLevel").Value = WorkNaryadRecomends.RecomendLevel(reader.Item("wrcPriority"))
            CType(row, CellRow).Cells("itmMemo").Value = CStr(reader.Item("wrcMemo"))
            ' The price cell stays empty when the price is null or not positive.
            If Not IsDBNull(reader.Item("wrcPrice")) AndAlso reader.Item("wrcPrice") > 0 Then
                CType(row, CellRow).Cells("itmPrice").Value = CDbl(reader.Item("wrcPrice"))
            End If
            CType(row, CellRow).Cells("itmResult").Value = WorkNaryadRecomends.ClientFeedbacks(reader.Item("wrcClientAnswer"))
            CType(row, CellRow).EndEdit()
        End While
        Finally
        reader.Close()
        grdItems.EndInit()
        End Try
        ' The count starts at 0. A first load with 3 open rows raises the event, and a refresh
        ' that still finds 3 does not. A first load with 0 open rows raises nothing.
        If RecomendCount <> c_lastcount Then
            c_lastcount = RecomendCount
            RaiseEvent RecomendCountChanged()
        End If
    End Sub
    Private c_lastcount As Integer = 0
    Public ReadOnly Property RecomendsCount As Integer
        Get
            Return c_lastcount
        End Get
    End Property
#Region "Управление"
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Opens the dialog for a new record (ID 0), prefilled with this order and car. The grid
        ' reloads only when Edit returns True.
        Dim dlg As New WorkNaryadRecomends(0, Nothing) With {.Naryad = c_nar.ID, .Car = c_nar.Car}
        If dlg.Edit Then LoadItems()
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub
    Private Sub ShowContext(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column1.MouseUp, celldataRowTemplate1Column11.MouseUp, celldataRowTemplate1Column12.MouseUp, celldataRowTemplate1Column13.MouseUp, celldataRowTemplate1Column14.MouseUp, celldataRowTemplate1Column16.MouseUp, celldataRowTemplate1Column18.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pos As Point = Cursor.Position
            ' Subtracting the mouse offset and adding the row height places the menu at the cell's
            ' left edge, just below its row.
            pos.X -= e.X
            pos.Y -= e.Y - sender.ParentRow.Height
            With ctxItem
                ' The clicked cell is kept in Tag so ctxItem_Opening can reach its row.
                .Tag = sender
                .Show(pos)
            End With
        End If
    End Sub
    Private Sub btnInCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInCurrent.Click
        Dim ids As String = ""
        ' Joins the Tags of the selected data rows with commas and skips other row kinds. For
        ' example, tags 5 and 9 give "5,9".
        For Each drw As Object In grdItems.SelectedRows
            If TypeOf drw Is DataRow Then
                ids &= If(ids = "", "", ",") & drw.Tag
            End If
        Next
        If ids <> "" Then
            ' Closes the selected rows into the current order and stamps the time and server
            ' login. Rows that are already closed are excluded by the wrcClosed condition.
            PublicData.Session.Execute(String.Format("update [dbo].[WorkNaryadRecomends] set [wrcClosed] = getdate(), [wrcClosedAt] = {0}, [wrcCloser] = suser_sname() where [wrcID] in ({1}) and wrcClosed is null", _
                                      c_nar.ID, ids), False, Nothing)
            ' Failures are reported through LastException rather than thrown, so it is checked
            ' before reloading.
            If PublicData.Session.LastException Is Nothing Then
                LoadItems()
            Else
                taa.ui.UI.Error(PublicData.Session.LastException.Message, Nothing)
            End If
        End If
    End Sub
    Private Sub EditRec(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column18.DoubleClick, celldataRowTemplate1Column15.DoubleClick
        Dim dlg As New WorkNaryadRecomends(sender.ParentRow.Tag, Nothing)
        If dlg.Edit Then LoadItems()
    End Sub
    Private Sub btnClosedSelf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClosedSelf.Click
        Dim ids As String = ""
        For Each drw As Object In grdItems.SelectedRows
            If TypeOf drw Is DataRow Then
                ids &= If(ids = "", "", ",") & drw.Tag
            End If
        Next
        If ids <> "" Then
            ' Like the close-into-current action, but wrcClosedAt is left null, so these rows
            ' later show the other status icon.
            PublicData.Session.Execute(String.Format("update [dbo].[WorkNaryadRecomends] set [wrcClosed] = getdate(), [wrcClosedAt] = null, [wrcCloser] = suser_sname() where [wrcID] in ({0}) and wrcClosed is null", _
                                      ids), False, Nothing)
            If PublicData.Session.LastException Is Nothing Then
                LoadItems()
            Else
                taa.ui.UI.Error(PublicData.Session.LastException.Message, Nothing)
            End If
        End If
    End Sub

    Private Sub ctxItem_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxItem.Opening
        Dim row As DataRow = ctxItem.Tag.ParentRow
        ' Both close actions are enabled only when the right-clicked row was created on a
        ' different order. The check looks only at that row, while the actions apply to every
        ' selected row.
        btnInCurrent.Enabled = CType(row, CellRow).Cells("itmNaryad").Value <> c_nar.ID
        btnClosedSelf.Enabled = CType(row, CellRow).Cells("itmNaryad").Value <> c_nar.ID
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim ids As String = ""
        For Each drw As Object In grdItems.SelectedRows
            If TypeOf drw Is DataRow Then
                ids &= If(ids = "", "", ", ") & drw.Tag
            End If
        Next
        If ids <> "" Then
            ' After confirmation, the SQL deletes only open rows created on this order. Other
            ' selected rows are left alone.
            If taa.ui.UI.Question("Вы действительно хотите удалить выбранные рекомендации?", Nothing) = False Then Return
            PublicData.Session.Execute(String.Format("delete from [dbo].[WorkNaryadRecomends] where [wrcID] in ({0}) and [wrcNaryad] = {1} and [wrcClosed] is null", _
                                      ids, c_nar.ID), False, Nothing)
            If PublicData.Session.LastException Is Nothing Then
                LoadItems()
            Else
                taa.ui.UI.Error(PublicData.Session.LastException.Message, Nothing)
            End If
        End If
    End Sub
#End Region

End Class
