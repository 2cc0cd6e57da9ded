''' <summary>Route scenarios (WMSChains): which division goods for a destination go through.</summary>
Public Class frmMoveChains
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>"Warehouse / division" of a chain end; no division: the whole warehouse.</summary>
    Friend Shared Function PointName(wh As Integer, dev As Integer) As String
        ' An unknown warehouse gives an empty name; the division name is appended only when the
        ' division is known.
        Dim w = pos.Warehouse.GetWarehouse(wh)
        Dim s = If(w Is Nothing, "", w.Name)
        If dev > 0 AndAlso shop.DevisionModule.Devisions.ContainsKey(dev) Then s &= " / " & shop.DevisionModule.Devisions(dev).Name
        Return s
    End Function

    ''' <summary>
    ''' The reverse of the picker's mapping: an id that matches no source, 0 included, shows as
    ''' "Все".
    ''' </summary>
    Friend Shared Function SourceName(id As Integer) As String
        For Each q As ext.QueueSource In ext.QueueSource.Sources
            If q.ID = id Then Return q.Name
        Next
        Return "Все"
    End Function

    Private Sub LoadItems()
        lstItems.Items.Clear()
        ' Rows are ordered by source warehouse and then by destination warehouse.
        Dim r = Program.Session.QueryReader("select * from [dbo].[WMSChains] order by [wrtrSourceWH], [wrtrDestinationWH]")
        ' A Nothing reader means the query failed; the error is shown and the list stays empty.
        If r Is Nothing Then taa.ui.UI.Error(Program.Session.LastException, Nothing) : Return
        While r.Read
            ' Each row keeps its WMSChains in Tag, so editing and deleting work on that object
            ' without another query.
            Dim c As New WMSChains(r)
            Dim via = If(shop.DevisionModule.Devisions.ContainsKey(c.Via), shop.DevisionModule.Devisions(c.Via), Nothing)
            lstItems.Items.Add(New ListViewItem({SourceName(c.Source), PointName(c.SourceWH, c.SourceDevision), PointName(c.DestinationWH, c.DestinationDevision),
                If(via Is Nothing, "", PointName(via.Warehouse, via.ID)), CStr(c.Length), If(c.Till = Nothing, "", c.Till.ToShortDateString)}) With {.Tag = c})
        End While
        r.Close()
    End Sub

    Private Sub frmMoveChains_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Editing needs the right to equal "all"; any other value leaves the list read-only, and
        ' double-click checks btnEdit.Enabled too.
        Dim edit = pos.Rights.GetRight("wms_track_journallevel") = "all"
        btnAdd.Enabled = edit : btnEdit.Enabled = edit : btnDelete.Enabled = edit
        LoadItems()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' The list reloads only when the new chain was saved.
        If New WMSChains(0).Edit() Then LoadItems()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click, lstItems.DoubleClick
        If btnEdit.Enabled AndAlso lstItems.SelectedItems.Count > 0 AndAlso CType(lstItems.SelectedItems(0).Tag, WMSChains).Edit() Then LoadItems()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' Deleting needs a selection and a confirmed question.
        If lstItems.SelectedItems.Count = 0 OrElse Not taa.ui.UI.Question("Удалить выбранные сценарии?", Nothing) Then Return
        For Each i As ListViewItem In lstItems.SelectedItems
            ' Each selected chain is deleted by its own statement; errors are checked once, after
            ' the loop, from LastException.
            Program.Session.QueryExecute("delete from [dbo].[WMSChains] where [wtrtID] = @p0", CType(i.Tag, WMSChains).ID)
        Next
        If Program.Session.LastException IsNot Nothing Then taa.ui.UI.Error(Program.Session.LastException, Nothing)
        ' The list reloads in any case, so it shows what remains.
        LoadItems()
    End Sub

    Private Sub btnTest_Click(sender As Object, e As EventArgs) Handles btnTest.Click
        With New frmMoveChainTest
            .ShowDialog(pos.Program.PrimaryWindow)
        End With
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
