''' <summary>
''' Modal dialog that shows one WorkNaryad's orderings in a grid and lets the user reorder, edit,
''' add and reload them. ShowOrderings stores the naryad, fills the grid and blocks until the dialog
''' closes, then reports whether any save, edit or add succeeded. Each grid row keeps its
''' WorkNaryadOrdering in Tag, and the move and edit handlers read it back from there. After changes
''' to the list or its order, the handlers call FillOrderings on the naryad and rebuild the grid
''' with LoadItems.
''' </summary>
Public Class frmWorkNaryadOrderings
    Private c_nar As WorkNaryad
    ''' <summary>
    ''' Set only to True, by a successful move, edit or add, so the value returned by ShowOrderings
    ''' covers the whole session.
    ''' </summary>
    Private c_changed As Boolean = False

    Public Function ShowOrderings(ByVal n As WorkNaryad) As Boolean
        c_nar = n
        ' The grid has to be filled before ShowDialog, because ShowDialog does not return until
        ' the form closes.
        LoadItems()
        Me.ShowDialog()
        Return c_changed
    End Function

    Private Sub LoadItems()
        Dim sel As New Collection
        For Each r As Xceed.Grid.DataRow In grdItems.SelectedRows
            sel.Add(r.Tag.ID, CStr(r.Tag.ID))
        Next
        grdItems.BeginInit()
        ' Clearing and refilling keeps rows and their Tag objects in step with the naryad's
        ' Orderings collection after each load.
        grdItems.DataRows.Clear()
        For Each w As WorkNaryadOrdering In c_nar.Orderings
            Dim r As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            r.Tag = w
            r.Cells("itmTitle").Value = w.Title
            r.Cells("itmBegin").Value = w.Begin
            r.Cells("itmEnds").Value = w.Ends
            r.EndEdit()
        Next
        grdItems.EndInit()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If c_nar.FillOrderings Then LoadItems()
    End Sub

    Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
        If grdItems.SelectedRows.Count = 0 Then Exit Sub
        Dim r As Xceed.Grid.DataRow = grdItems.SelectedRows(0)
        ' The top row has no row above it to swap with.
        If r.Index = 0 Then Exit Sub
        Dim ind As Integer = r.Index
        Dim c1 As WorkNaryadOrdering = r.Tag
        Dim c2 As WorkNaryadOrdering = grdItems.DataRows(r.Index - 1).Tag
        ' The two items swap Position values rather than list entries, for example 2 and 3 become
        ' 3 and 2. The grid order only changes after a reload.
        Dim k As Integer = c2.Position
        c2.Position = c1.Position
        c1.Position = k
        ' Both saves are attempted, so c2 is saved even when c1's save fails; the dialog counts as
        ' changed if either succeeds.
        Dim s1 As Boolean = c1.Save(Nothing)
        Dim s2 As Boolean = c2.Save(Nothing)
        If s1 Or s2 Then c_changed = True
        If s1 And s2 Then
            ' The list is reloaded only when both saves succeeded. The moved item then sits at ind
            ' - 1 and is selected again, so repeated clicks keep moving the same item.
            If c_nar.FillOrderings Then
                LoadItems()
                grdItems.SelectedRows.Clear()
                grdItems.SelectedRows.Add(grdItems.DataRows(ind - 1))
                grdItems.CurrentRow = grdItems.DataRows(ind - 1)
            End If
        End If
    End Sub

    Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click
        If grdItems.SelectedRows.Count = 0 Then Exit Sub
        Dim r As Xceed.Grid.DataRow = grdItems.SelectedRows(0)
        ' The bottom row cannot move down. Otherwise this mirrors the move-up handler, using ind +
        ' 1.
        If r.Index = grdItems.DataRows.Count - 1 Then Exit Sub
        Dim ind As Integer = r.Index
        Dim c1 As WorkNaryadOrdering = r.Tag
        Dim c2 As WorkNaryadOrdering = grdItems.DataRows(r.Index + 1).Tag
        Dim k As Integer = c2.Position
        c2.Position = c1.Position
        c1.Position = k
        Dim s1 As Boolean = c1.Save(Nothing)
        Dim s2 As Boolean = c2.Save(Nothing)
        If s1 Or s2 Then c_changed = True
        If s1 And s2 Then
            If c_nar.FillOrderings Then
                LoadItems()
                grdItems.SelectedRows.Clear()
                grdItems.SelectedRows.Add(grdItems.DataRows(ind + 1))
                grdItems.CurrentRow = grdItems.DataRows(ind + 1)
            End If
        End If
    End Sub

    Private Sub EditEtap(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick
        Dim etap As WorkNaryadOrdering = sender.ParentRow.Tag
        If etap.Edit Then
            c_changed = True
            ' Only the title cell is refreshed in place. The begin and end cells keep their loaded
            ' values.
            sender.ParentRow.Cells("itmTitle").value = etap.Title
        End If
    End Sub

    Private Sub btnAdd_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.ButtonClick
        Dim etap As New WorkNaryadOrdering(0, Nothing)
        etap.Naryad = c_nar.ID
        ' The new item goes last, for example at position 4 when three orderings exist.
        etap.Position = c_nar.Orderings.Count + 1
        If etap.Edit Then
            c_changed = True
            c_nar.FillOrderings()
            LoadItems()
        End If
    End Sub
End Class
