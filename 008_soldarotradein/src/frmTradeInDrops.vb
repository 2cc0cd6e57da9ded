''' <summary>The expenses of one trade-in car; a manual expense can be added.</summary>
Public Class frmTradeInDrops
    ''' <summary>
    ''' Set by ShowDrops before the first load; every query and insert uses it.
    ''' </summary>
    Private c_auto As Integer

    Public Sub ShowDrops(autoid As Integer)
        c_auto = autoid
        Text = "Расходы по автомобилю №" & autoid
        LoadItems()
        ShowDialog(PrimaryWindow)
    End Sub

    Private Sub LoadItems()
        grdItems.Rows.Clear()
        ' Rows come in the order they were entered; a failed query shows the error and leaves the
        ' grid empty.
        Dim r = Session.QueryReader("select tidDate, tidDescription, tidSum from TradeinDrops where tidAutoID = @p0 order by tidID", c_auto)
        If r Is Nothing Then UI.Error(Session.LastException, Nothing) : Return
        While r.Read
            grdItems.Rows.Add(r("tidDate"), r("tidDescription"), CDbl(r("tidSum")))
        End While
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' A blank description or a zero sum is refused with a warning.
        If txtDescription.Text.Trim = "" Or numSum.Value = 0 Then
            UI.Warning("Укажите описание и сумму расхода", Nothing)
            Return
        End If
        ' Each manual expense gets its own new Guid as its link.
        Dim d As New TradeinDrops(0) With {.AutoID = c_auto, .Link = Guid.NewGuid, .Description = txtDescription.Text.Trim, .Sum = numSum.Value}
        ' Exactly one inserted row counts as success, and only then are the inputs cleared and the
        ' list reloaded.
        If Session.QueryExecute("insert into TradeinDrops (tidAutoID, tidLink, tidDescription, tidSum) values (@p0, @p1, @p2, @p3)", d.AutoID, d.Link, d.Description, d.Sum) = 1 Then
            txtDescription.Clear() : numSum.Value = 0
            LoadItems()
        Else
            UI.Error(Session.LastException, Nothing)
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
