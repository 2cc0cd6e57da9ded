Imports soldaro.services

Public Class frmCarSchemes
    ''' <summary>
    ''' Set only by SelectScheme; when True the form works as a picker, so choosing or adding a
    ''' scheme closes it with OK instead of reloading the list.
    ''' </summary>
    Private c_mode As Boolean = False
    ''' <summary>
    ''' One-element array whose first slot holds the search condition from btnSearch_Click;
    ''' GetFilter receives it whenever the query is built, and an empty string there means no
    ''' search.
    ''' </summary>
    Private c_filter() As String = {""} 'условие фильтрации
    ''' <summary>
    ''' Scheme returned by SelectScheme; it is set just before DialogResult becomes OK.
    ''' </summary>
    Private c_selected As CarSchemes

    Private Sub btnCarSchemes_Click(sender As Object, e As EventArgs) Handles btnCarSchemes.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Gives the picked scheme only when the dialog closes with OK, after a row double-click or a
    ''' successful add; any other close gives Nothing.
    ''' </summary>
    Public Function SelectScheme() As CarSchemes
        c_mode = True
        If Me.ShowDialog = DialogResult.OK Then
            Return c_selected
        Else
            Return Nothing
        End If
    End Function
    Private Sub LoadItems()
        Dim reader As SessionReader

        ' The SQL is the table, then whatever GetFilter builds from c_filter, then a sort by
        ' title.
        reader = Session.ExecuteReader("select * from dbo.car_Schemes " & GetFilter(c_filter) & " order by [cshTitle]", False, Nothing)

        ' The Finally closes the reader and ends the grid init even if a read or conversion throws
        ' mid-loop.
        grdItems.BeginInit()
        Try
        grdItems.DataRows.Clear()
        Do While reader.Read
            Dim row As Xceed.Grid.DataRow
            row = grdItems.DataRows.AddNew
            ' The scheme ID kept in Tag is what EditScheme reads back from the clicked cell's
            ' parent row.
            row.Tag = reader("cshID")
            row.Cells("itmID").Value = CInt(reader("cshID"))
            row.Cells("itmTitle").Value = CStr(reader("cshTitle"))
            ' A link, mod or variant count of zero leaves that cell blank instead of showing 0.
            If reader("cmdCount") > 0 Then row.Cells("itmLinks").Value = CInt(reader("cmdCount"))
            If reader("ccmCount") > 0 Then row.Cells("itmMods").Value = CInt(reader("ccmCount"))
            If reader("cvrCount") > 0 Then row.Cells("itmVar").Value = CInt(reader("cvrCount"))
            row.Cells("itmDescription").Value = CStr(reader("cshComment"))
            row.Cells("itmCreated").Value = CDate(reader("cshCreated"))
            row.Cells("itmAuthor").Value = CStr(reader("mngName"))
            row.EndEdit()
        Loop
        Finally
        reader.Close()
        grdItems.EndInit()
        End Try

    End Sub
    Private Sub btnAddScheme_Click(sender As Object, e As EventArgs) Handles btnAddScheme.Click
        Dim s As New CarSchemes(0, Nothing)
        ' The list is reloaded, or the scheme returned, only when Edit returns True.
        If s.Edit Then
            If Not c_mode Then
                LoadItems()
            Else
                c_selected = s
                DialogResult = DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub
    Private Sub frmCarSchemes_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadItems()
    End Sub
    Private Sub EditScheme(sender As Object, e As EventArgs) _
        Handles celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column17.DoubleClick
        ' The Tag set in LoadItems gives the ID of the scheme on the double-clicked row.
        Dim s As New CarSchemes(sender.ParentRow.Tag, Nothing)
        ' In picker mode a double-click selects the scheme without opening its editor.
        If c_mode Then
            c_selected = s
            DialogResult = DialogResult.OK
            Me.Close()
        Else
            If s.Edit Then LoadItems()
        End If

    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        'выполняем поиск
        If txtSearch.Text = "" Then
            c_filter(0) = ""
        Else
            ' The typed text is matched across the ID, title, comment and author name columns.
            c_filter(0) = GetSearchConditionByMultyField(txtSearch.Text, "[cshID],[cshTitle],[cshComment],mngName")
        End If
        LoadItems()
    End Sub
    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter (character 13) runs the search, and Handled stops the key from reaching the text
        ' box.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub
End Class
