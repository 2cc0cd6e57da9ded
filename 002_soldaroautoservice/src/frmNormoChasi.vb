''' <summary>
''' Norm-hour cost by car mark and work category for one warehouse and order type
''' ([WorksTimeCosts] rows without a car class; mark 0 stands for any mark).
''' </summary>
Public Class frmNormoChasi
    ''' <summary>
    ''' This flag stops LoadCosts from running while Load fills the combos. It is cleared just
    ''' before the first selections so that they trigger the load.
    ''' </summary>
    Private c_loading As Boolean = True

    Private Sub frmNormoChasi_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Both tables feed the grid's combo columns; row 0 of marks is the "Все марки" entry that
        ' stands for mark 0.
        Dim marks As New DataTable, cats As New DataTable
        marks.Columns.Add("id", GetType(Integer)) : marks.Columns.Add("title")
        cats.Columns.Add("id", GetType(Integer)) : cats.Columns.Add("title")
        marks.Rows.Add(0, "Все марки")
        Fill("select cmkID, cmkTitle from [dbo].[CarMarks] order by cmkTitle", Sub(r) marks.Rows.Add(r("cmkID"), r("cmkTitle")))
        Fill("select mwtID, mwtTitle from [dbo].[WorksCategory] order by mwtTitle", Sub(r) cats.Rows.Add(r("mwtID"), r("mwtTitle")))
        ' The combo cells hold titles, not IDs (ValueMember is title), and btnSave_Click maps
        ' those titles back to IDs.
        grdCosts.Columns.Add(New DataGridViewComboBoxColumn With {.Name = "colMark", .HeaderText = "Марка", .DataSource = marks, .ValueMember = "title", .DisplayMember = "title"})
        grdCosts.Columns.Add(New DataGridViewComboBoxColumn With {.Name = "colCategory", .HeaderText = "Категория работ", .DataSource = cats, .ValueMember = "title", .DisplayMember = "title"})
        grdCosts.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "colCost", .HeaderText = "Стоимость нормо-часа", .ValueType = GetType(Double)})
        Fill("select whID, whName from [dbo].[Warehouse] where whActive = 1 order by whName", Sub(r) cmbWarehouse.Items.Add(New KeyValuePair(Of Integer, String)(r("whID"), r("whName"))))
        cmbWarehouse.DisplayMember = "Value"
        For Each t As WorkNaryadType In WorkNaryadType.Types
            cmbType.Items.Add(t)
        Next
        c_loading = False
        ' The first selection returns early in LoadCosts while cmbType has nothing selected, and
        ' the second selection loads the grid.
        If cmbWarehouse.Items.Count > 0 Then cmbWarehouse.SelectedIndex = 0
        If cmbType.Items.Count > 0 Then cmbType.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' This runs the action on each row, then closes the reader.
    ''' </summary>
    Private Shared Sub Fill(sql As String, row As Action(Of SessionReader), ParamArray values As Object())
        Dim r = PublicData.Session.QueryReader(sql, values)
        While r.Read
            row(r)
        End While
        r.Close()
    End Sub

    ''' <summary>
    ''' Loading, deleting and inserting all use this one condition, so a save replaces exactly the
    ''' rows that were shown.
    ''' </summary>
    Private Const Key As String = "[wtcClass] is null and [wtcWarehouse] = @p0 and [wtcType] = @p1"

    Private Function KeyValues() As Object()
        ' The warehouse key and the type ID become @p0 and @p1 of Key; the insert parameters
        ' continue from @p2.
        Return {cmbWarehouse.SelectedItem.Key, CType(cmbType.SelectedItem, WorkNaryadType).ID}
    End Function

    Private Sub LoadCosts(sender As Object, e As EventArgs) Handles cmbWarehouse.SelectedIndexChanged, cmbType.SelectedIndexChanged
        If c_loading OrElse cmbWarehouse.SelectedItem Is Nothing OrElse cmbType.SelectedItem Is Nothing Then Return
        grdCosts.Rows.Clear()
        ' A mark of 0 has no CarMarks row through the left join, so its NULL title is shown as
        ' "Все марки"; a missing category shows as an empty cell.
        Fill("select [cmkTitle], [mwtTitle], [wtcCost] from [dbo].[WorksTimeCosts] left join [dbo].[CarMarks] on [cmkID] = [wtcMark] left join [dbo].[WorksCategory] on [mwtID] = [wtcCategory] where " & Key, Sub(r) grdCosts.Rows.Add(If(IsDBNull(r("cmkTitle")), "Все марки", r("cmkTitle")), If(IsDBNull(r("mwtTitle")), Nothing, r("mwtTitle")), CDbl(r("wtcCost"))), KeyValues())
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If cmbWarehouse.SelectedItem Is Nothing OrElse cmbType.SelectedItem Is Nothing Then Return
        Dim q As New QueryBatch
        ' A save replaces the whole set. It deletes every row under Key, then inserts the grid
        ' rows, and all of these statements run in one QueryBatch.
        q.Add("delete from [dbo].[WorksTimeCosts] where " & Key, KeyValues())
        For Each r As DataGridViewRow In grdCosts.Rows
            ' The placeholder new row and rows with no cost are skipped.
            If r.IsNewRow OrElse r.Cells(2).Value Is Nothing Then Continue For
            ' Example: "Все марки" matches no CarMarks title, so coalesce stores 0. An empty
            ' category is passed as DBNull, its subquery matches nothing, and wtcCategory stays
            ' NULL.
            q.Add("insert into [dbo].[WorksTimeCosts] ([wtcWarehouse], [wtcType], [wtcMark], [wtcCategory], [wtcCost]) values (@p0, @p1, coalesce((select [cmkID] from [dbo].[CarMarks] where [cmkTitle] = @p2), 0), (select [mwtID] from [dbo].[WorksCategory] where [mwtTitle] = @p3), @p4)",
                  KeyValues().Concat({CStr(If(r.Cells(0).Value, "")), If(r.Cells(1).Value, DBNull.Value), CDbl(r.Cells(2).Value)}).ToArray)
        Next
        ' On success the grid is reloaded from the table, so it shows what was stored.
        If PublicData.Session.QueryCollection(q) Then
            LoadCosts(Nothing, Nothing)
        Else
            taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
        End If
    End Sub
End Class
