' A modal picker that lists credit programs for the current division, the order's date and a
' caller-supplied condition, and returns the one the user double-clicks. SelectProgram stores the
' order and condition, LoadItems builds the filter and fills the grid, and SelectIt records the
' choice and closes with OK; any other close returns Nothing.
Imports lordetra.ui
Imports soldaro.services
Imports System.Windows.Forms

Public Class frmCreditSelectProgram
    Private c_sel As CreditPrograms
    Private c_order As Order
    ''' <summary>
    ''' Slot 0 limits scope to -1 or the current division type, slot 1 holds the date condition from
    ''' SetFilter, and slot 2 holds the caller's condition.
    ''' </summary>
    Private ReadOnly c_filter() As String = New String() { _
        "[crpScope] in (-1, " & DevisionServices.CurrentDevision.Type & ")", _
        "", _
        ""}
    '
    Public Function SelectProgram(ByVal ord As Order, ByVal cond As String) As CreditPrograms
        c_order = ord
        ' Appending an empty string turns a Nothing condition into an empty one.
        c_filter(2) = cond & ""
        LoadItems()
        If (ShowDialog(UI.PrimaryWindow) = DialogResult.OK) Then
            Return c_sel
        End If
        Return Nothing
    End Function
    '
    Private Sub SetFilter()
        If Not (c_order Is Nothing) Then
            ' The order date must fall inside both the program and contract periods, and a missing
            ' end date counts as open-ended.
            c_filter(1) = "('" & c_order.Date.ToShortDateString & "' between crpBegin and isnull(crpEnd, '01.01.2099') and '" & c_order.Date.ToShortDateString & "' between contDate and isnull(contEndDate, '01.01.2099'))"
        End If
    End Sub
    Private Sub LoadItems()
        SetFilter()
        Dim rdr As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[shop_CreditProgramSelect] " & mdlSQL.GetFilter(c_filter) & " order by clName", False, Nothing)
        Try
        grdItems.DataRows.Clear()
        While rdr.Read
            Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            ' The tag keeps the full record so SelectIt can return it without another query.
            row.Tag = New CreditPrograms(rdr)
            row.Cells("itmBank").Value = CStr(rdr("clName"))
            row.Cells("itmOrg").Value = CStr(rdr("orgName"))
            row.Cells("itmTitle").Value = CStr(rdr("crpTitle"))
            row.Cells("itmMinPV").Value = CDbl(rdr("crpMinPercent"))
            row.Cells("itmMaxSumm").Value = CDbl(rdr("crpMaxSumm"))
            row.EndEdit()
        End While
        Finally
            rdr.Close()
        End Try
    End Sub
    Private Sub SelectIt(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        celldataRowTemplate1Column1.DoubleClick, _
        celldataRowTemplate1Column11.DoubleClick, _
        celldataRowTemplate1Column12.DoubleClick, _
        celldataRowTemplate1Column13.DoubleClick, _
        celldataRowTemplate1Column14.DoubleClick
        ' The late-bound sender is a double-clicked cell, and its parent row's tag is the program
        ' stored by LoadItems.
        c_sel = CType(sender.ParentRow.Tag, CreditPrograms)
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
