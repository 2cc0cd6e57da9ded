''' <summary>
''' Assigns the same workers to several works of an order (WorkNaryadWorkers), shares split evenly.
''' </summary>
Public Class frmWorkNaryadSetWorkersMultyply
    ''' <summary>Names with their share, for the order's grid.</summary>
    Public ReadOnly Property DumpedFull As String = ""
    ''' <summary>Names only, for documents.</summary>
    Public ReadOnly Property DumpedSimple As String = ""
    ''' <summary>
    ''' The comma-separated entry IDs passed to SetWorkers, kept for btnOK.
    ''' </summary>
    Private c_ids As String

    ''' <param name="ids">comma-separated work entry IDs</param>
    Public Function SetWorkers(ids As String, n As WorkNaryad) As Boolean
        c_ids = ids
        ' Only managers allowed to do works who belong to the order's division (n.WorkAt) are
        ' offered, sorted by name. Each item keeps the ID as Key and the name as Value.
        Dim r = PublicData.Session.QueryReader("select mngID, mngName from [dbo].[Managers] where [mngCanDoWorks] = 1 and mngUID in (select [devmManager] from [dbo].[DevisionManagers] where [devmDeivision] = @p0) order by mngName", n.WorkAt)
        While r.Read
            lstWorkers.Items.Add(New KeyValuePair(Of Integer, String)(r("mngID"), r("mngName")))
        End While
        r.Close()
        lstWorkers.DisplayMember = "Value"
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim ws = lstWorkers.CheckedItems.Cast(Of KeyValuePair(Of Integer, String)).ToList
        If ws.Count = 0 Then
            taa.ui.UI.Warning("Отметьте исполнителей", Nothing)
            Return
        End If
        ' An equal share rounded to two decimals: 2 workers get 50 each; 3 get 33.33 each, which
        ' totals 99.99.
        Dim part = Math.Round(100 / ws.Count, 2)
        Dim q As New QueryBatch
        ' Each ID is parsed with CInt, so a non-numeric part throws before anything is sent. The
        ' delete comes before the inserts, so the checked workers replace an entry's earlier
        ' workers instead of being added to them.
        For Each id In c_ids.Split(","c).Select(Function(s) CInt(s))
            q.Add("delete from [dbo].[WorkNaryadWorkers] where [wnwEntry] = @p0", id)
            For Each w In ws
                q.Add("insert into [dbo].[WorkNaryadWorkers] ([wnwEntry], [wnwWorker], [wnwPart]) values (@p0, @p1, @p2)", id, w.Key, part)
            Next
        Next
        ' On failure the form stays open, and DumpedFull and DumpedSimple keep their earlier
        ' values.
        If Not PublicData.Session.QueryCollection(q) Then
            taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
            Return
        End If
        ' For two workers, this gives "Name (50%)" for each, joined with ", ".
        _DumpedFull = String.Join(", ", ws.Select(Function(w) $"{w.Value} ({part:0.##}%)"))
        _DumpedSimple = String.Join(", ", ws.Select(Function(w) w.Value))
        DialogResult = DialogResult.OK
    End Sub
End Class
