''' <summary>
''' Lets the user pick one branding document template from a modal grid: SelectTemplate fills the
''' grid with the given list, then waits on ShowDialog, and SelectIt records the double-clicked
''' row's template and closes with OK, so that template is returned; otherwise Nothing is returned.
''' </summary>
Public Class frmBrandingSelectTemplates
    Private c_selected As BrandingDocumentTemplate
    Private c_items As List(Of BrandingDocumentTemplate)

    Public Function SelectTemplate(items As List(Of BrandingDocumentTemplate)) As BrandingDocumentTemplate
        Me.c_items = items

        Me.LoadItems()

        If Me.ShowDialog(Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return Me.c_selected
        Else
            Return Nothing
        End If
    End Function
    Private Sub LoadItems()
        For Each itm In Me.c_items
            Dim dRow = Me.grdItems.DataRows.AddNew
            ' The row's Tag holds the template itself, so SelectIt can get it back from the
            ' clicked cell.
            dRow.Tag = itm

            dRow.Cells("itmTitle").Value = itm.Title

            If itm.ID = 0 Then
                dRow.Font = New Font(Me.Font, FontStyle.Bold)
            End If

            dRow.EndEdit()
        Next
    End Sub
    Private Sub SelectIt(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick
        ' sender is the clicked cell, used late-bound; its parent row's Tag is the template stored
        ' by LoadItems.
        Me.c_selected = sender.ParentRow.Tag
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub
End Class
