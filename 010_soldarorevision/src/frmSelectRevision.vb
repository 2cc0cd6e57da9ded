''' <summary>
''' Fills the list with one row per revision, showing its ID and title, and tags each row with its
''' Revision. It then shows the form as a modal dialog. Activating a row returns that revision,
''' while the cancel link or closing the form returns Nothing.
''' </summary>
Public Class frmSelectRevision

    Private c_selected As Revision

    Public Function SelectRevision(ByVal revs As List(Of Revision)) As Revision
        For Each rev In revs
            With lstItems
                Dim item = .Items.Add(CStr(rev.ID))
                item.Tag = rev
                item.SubItems.Add(rev.Title)
            End With
        Next
        If ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return c_selected
        End If
        Return Nothing
    End Function

    Private Sub lnkCancel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCancel.LinkClicked
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub lstItems_ItemActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstItems.ItemActivate
        ' ItemActivate fires on a selected row, so index 0 is the activated item.
        c_selected = lstItems.SelectedItems(0).Tag
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub
End Class
