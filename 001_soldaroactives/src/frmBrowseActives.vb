Imports soldaro.services
Imports lordetra.ui
Imports Xceed.Grid

Public Class frmBrowseActives

    Private c_doc As ActiveDocuments
    Private c_isminus As Boolean = False
    Private c_filter As String() = {"", "", ""}

    ''' <summary>
    ''' Stores the target document and direction, then shows the form modally over the primary
    ''' window; when isminus is True every item added from the grid gets quantity -1 instead of 1.
    ''' </summary>
    Public Sub Browse(ByVal doc As ActiveDocuments, ByVal isminus As Boolean)
        c_doc = doc : c_isminus = isminus

        Me.ShowDialog(pos.Program.PrimaryWindow)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Slot 0 of c_filter holds the condition built from the search text over the ID,
        ' description name and title columns. LoadItems then turns all slots into the where clause
        ' that fills {0} in the query.
        c_filter(0) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "[actID],[dscName],[actTitle]")
        LoadItems()
    End Sub

    Private Sub LoadItems()
        ' Rows come back sorted by title.
        Dim reader As SessionReader = publicdata.Session.ExecuteReader(String.Format("select [actID], [dscName], [actTitle], [aioEnds], [aioPrice] from [dbo].[active_Actives] {0} order by [actTitle]", mdlSQL.GetFilter(c_filter)), False, Nothing)
        Dim row As DataRow
        grdItems.BeginInit()
        Try

        ' Clearing and refilling happen between BeginInit and EndInit.
        grdItems.DataRows.Clear()

        While reader.Read

            row = grdItems.DataRows.AddNew
            row.Tag = reader("actID")
            row.Cells("itmID").Value = CType(reader("actID"), Integer)
            row.Cells("itmType").Value = CType(reader("dscName"), String)
            row.Cells("itmName").Value = CType(reader("actTitle"), String)

            ' The unit price is aioPrice divided by aioEnds, so 120 over 4 ends gives 30. A null
            ' or zero aioEnds skips this, which avoids dividing by zero and leaves both cells
            ' empty.
            If Not IsDBNull(reader("aioEnds")) AndAlso reader("aioEnds") <> 0 Then
                row.Cells("itmEnds").Value = CType(reader("aioEnds"), Double)
                row.Cells("itmPrice").Value = CType(reader("aioPrice"), Double) / CType(reader("aioEnds"), Double)
            End If

            row.EndEdit()

        End While

        Finally
            ' Finally closes the reader and ends grid initialisation even when reading a row
            ' throws.
            reader.Close()

            grdItems.EndInit()
        End Try
    End Sub

    Private Sub AddToDoc(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick
        ' The row Tag holds the actID that LoadItems stored.
        Dim actID As Integer = CType(sender.ParentRow.Tag, Integer)
        Dim itm As New Actives(actID, Nothing)

        ' AwayFromZero rounds the unit price so that 2.345 becomes 2.35 rather than 2.34.
        Dim itmPrice As Double = Math.Round(sender.ParentRow.Cells("itmPrice").Value, 2, MidpointRounding.AwayFromZero)
        ' If AddItem returns False, the session's last exception is shown to the user.
        If Not c_doc.AddItem(itm, If(c_isminus, -1, 1), itmPrice) Then
            UI.Error(publicdata.Session.LastException, Nothing)
        End If

    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter runs the search; Handled stops the key from reaching the text box.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.btnSearch.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Slot 2 of c_filter takes effect only on the next LoadItems.
    ''' </summary>
    Public Sub SetCondition(ByVal v As String)
        c_filter(2) = v

    End Sub
End Class
