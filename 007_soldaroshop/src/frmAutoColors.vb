' Shows the color records in a grid, sorted by mark title and then color title, and reloads them
' on load, on refresh, after a search and after each add, edit or delete that succeeds. The search
' text becomes a SQL condition kept in c_filter, which LoadItems adds to its query. Each grid row
' keeps its record ID in Tag, and the edit and delete handlers read that ID back.
Imports soldaro.services
Public Class frmAutoColors
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub LoadItems()

        ' The WHERE part comes from c_filter, so the latest search stays in effect on every
        ' reload.
        Dim reader = Program.Session.ExecuteReader("select * from auto_Colors " & mdlSQL.GetFilter(c_filter) & " order by amkTitle, acrTitle", False, Nothing)
        grdItems.DataRows.Clear()
        Dim row As Xceed.Grid.DataRow
        Try
        While reader.Read
            row = grdItems.DataRows.AddNew
            ' The ID stored here is what EditColor and btnDelete_Click read back.
            row.Tag = reader("acrID")
            row.Cells("itmMark").Value = CStr(reader("amkTitle"))
            row.Cells("itmCode").Value = CStr(reader("acrCode"))
            row.Cells("itmMarketName").Value = CStr(reader("acrTitle"))
            row.Cells("itmMetallic").Value = If(CBool(reader("acrMetallic")), "Да", "")

            ' A record with an empty color string gets no background color and shows "???"
            ' instead.
            If (reader("acrColor") <> "") Then
                row.Cells("itmColor").BackColor = AutoColors.GetColor(CStr(reader("acrColor")))
            Else
                row.Cells("itmColor").Value = "???"
            End If

            row.Cells("itmView").Value = CStr(reader("acrView"))
            row.EndEdit()
        End While
        Finally
            ' Closing in Finally frees the reader even if a value conversion above throws partway
            ' through.
            reader.Close()
        End Try
    End Sub

    Private Sub frmAutoColors_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadItems()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    ''' <summary>
    ''' The array reference is ReadOnly but its single element is replaced by each search and set to
    ''' an empty string when the search box is empty.
    ''' </summary>
    Private ReadOnly c_filter As String() = {""}
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        If (txtSearch.Text <> "") Then
            c_filter(0) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "acrCode,acrTitle,acrView")
        Else
            c_filter(0) = ""
        End If
        LoadItems()
    End Sub

    Private Sub EditColor(sender As Object, e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick
        ' All six column double-click events share this handler and take the record ID from the
        ' clicked cell's row.
        Dim clr As New AutoColors(CInt(sender.ParentRow.Tag), Nothing)
        Dim winColor As New frmAutoColor
        If winColor.Edit(clr) Then
            LoadItems()
        End If
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As System.EventArgs) Handles btnAdd.Click
        Dim clr As New AutoColors(0, Nothing)
        Dim winColor As New frmAutoColor
        If winColor.Edit(clr) Then
            LoadItems()
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim filter As String = ""
        For Each row As Xceed.Grid.DataRow In grdItems.SelectedRows
            ' Builds a comma-separated ID list; rows tagged 3 and 7 give "3,7".
            filter &= If(filter = "", "", ",") & row.Tag
        Next

        ' With no rows selected, it returns before the confirmation question.
        If filter = "" Then Return
        If Not taa.ui.UI.QuestionImportant("Вы действительно хотите удалить выбарные цвета?", Nothing) Then Return

        Program.Session.Execute("delete from AutoColors where acrID in (" & filter & ")", False, Nothing)
        ' Success is judged by Session.LastException, not by a thrown exception.
        If (Program.Session.LastException Is Nothing) Then
            LoadItems()
        Else
            taa.ui.UI.Error("Не удалось удалить цвета, возможно они использовались", Nothing)
        End If

    End Sub

End Class
