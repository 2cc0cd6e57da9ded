''' <summary>The list of car classes: add and edit.</summary>
Public Class frmCarClasses
    ''' <summary>
    ''' Runs on load and again after every successful edit. The list is cleared first so items are
    ''' not added twice.
    ''' </summary>
    Private Sub LoadItems() Handles Me.Load
        lstItems.Items.Clear()
        For Each c In CarClass.GetClasses()
            lstItems.Items.Add(c)
        Next
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' The list reloads only when Edit returns True.
        If New CarClass(-1).Edit() Then LoadItems()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub lstItems_DoubleClick(sender As Object, e As EventArgs) Handles lstItems.DoubleClick
        Dim c = TryCast(lstItems.SelectedItem, CarClass)
        ' TryCast gives Nothing when no item is selected, so a double-click on empty space does
        ' nothing.
        If c IsNot Nothing AndAlso c.Edit() Then LoadItems()
    End Sub
End Class
