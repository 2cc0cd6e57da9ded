''' <summary>
''' Tax lines of an incoming document (rate, sum with tax, tax). The totals go into the document's
''' Summ and Nalog as lines change; SetData hands the lines to the document for its Save.
''' </summary>
Public Class ctrlInvoiceNalogs
    Private c_doc As ExternalDocuments
    Private c_loading As Boolean

    ''' <summary>Negative sums allowed (corrections).</summary>
    Public Property CanMinus As Boolean
    ''' <summary>Only lines without VAT (rate 0) allowed.</summary>
    Public Property OnlyNoNDS As Boolean
    Public ReadOnly Property LastError As String = ""

    ''' <summary>
    ''' Loads the stored lines; a document without any gets one line per "nds10"/"nds18" tax amount
    ''' in its Ex data.
    ''' </summary>
    Public Sub LoadDocument(doc As ExternalDocuments)
        c_doc = doc
        c_loading = True
        grdNalogs.Rows.Clear()
        If Not doc.IsNew Then
            Dim r = Database.Session.ExecuteReader("select * from [dbo].[ExternalDocumentNalogs] where [ednDocument] = " & doc.ID & " order by [ednID]")
            If r IsNot Nothing Then
                While r.Read
                    grdNalogs.Rows.Add(CDbl(r("ednStavka")), CDbl(r("ednSumm")), CDbl(r("ednNalog")))
                End While
                r.Close()
            End If
        End If
        If grdNalogs.Rows.Count = 0 Then
            For Each st In {10, 18}
                Dim n = Val(doc.GetEx("nds" & st, "").Replace(",", "."))
                If n <> 0 Then grdNalogs.Rows.Add(CDbl(st), Math.Round(n * (100 + st) / st, 2, MidpointRounding.AwayFromZero), n)
            Next
        End If
        c_loading = False
    End Sub

    Public Sub ClearNalogs()
        grdNalogs.Rows.Clear()
        PushTotals()
    End Sub

    Public Function Add(sum As Double, stavka As Double, nalog As Double) As Boolean
        If Not CheckLine(stavka, sum) Then Return False
        grdNalogs.Rows.Add(stavka, sum, nalog)
        PushTotals()
        Return True
    End Function

    Private Function Cell(r As DataGridViewRow, col As DataGridViewColumn) As Double
        Return If(IsNumeric(r.Cells(col.Index).Value), CDbl(r.Cells(col.Index).Value), 0)
    End Function

    Public Function GetSum() As Double
        Return (From r As DataGridViewRow In grdNalogs.Rows Where Not r.IsNewRow Select Cell(r, colSumm)).Sum
    End Function
    Public Function GetNalogSum() As Double
        Return (From r As DataGridViewRow In grdNalogs.Rows Where Not r.IsNewRow Select Cell(r, colNalog)).Sum
    End Function

    Private Function CheckLine(stavka As Double, sum As Double) As Boolean
        If OnlyNoNDS And stavka <> 0 Then
            _LastError = "Для документа допустимы только суммы без НДС"
        ElseIf Not CanMinus And sum < 0 Then
            _LastError = "Отрицательные суммы не допускаются"
        Else
            _LastError = ""
        End If
        Return _LastError = ""
    End Function

    ''' <summary>Checks every line, then writes the totals and the lines into the document.</summary>
    Public Function SetData() As Boolean
        grdNalogs.EndEdit()
        Dim lines As New List(Of ExternalDocuments.NalogLine)
        For Each r As DataGridViewRow In grdNalogs.Rows
            If r.IsNewRow Then Continue For
            Dim l As New ExternalDocuments.NalogLine With {.Stavka = Cell(r, colStavka), .Summ = Cell(r, colSumm), .Nalog = Cell(r, colNalog)}
            If Not CheckLine(l.Stavka, l.Summ) Then Return False
            lines.Add(l)
        Next
        PushTotals()
        c_doc.NalogLines = lines
        Return True
    End Function

    Private Sub PushTotals()
        If c_doc Is Nothing Or c_loading Then Return
        c_doc.Summ = Math.Round(GetSum(), 2, MidpointRounding.AwayFromZero)
        c_doc.Nalog = Math.Round(GetNalogSum(), 2, MidpointRounding.AwayFromZero)
    End Sub

    ''' <summary>A changed rate or sum recomputes the tax included in the sum.</summary>
    Private Sub grdNalogs_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdNalogs.CellValueChanged
        If c_loading Or e.RowIndex < 0 Then Return
        If e.ColumnIndex <> colNalog.Index Then
            Dim r = grdNalogs.Rows(e.RowIndex), st = Cell(r, colStavka)
            c_loading = True
            r.Cells(colNalog.Index).Value = Math.Round(Cell(r, colSumm) * st / (100 + st), 2, MidpointRounding.AwayFromZero)
            c_loading = False
        End If
        PushTotals()
    End Sub

    Private Sub grdNalogs_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles grdNalogs.RowsRemoved
        PushTotals()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Add(0, If(OnlyNoNDS, 0, 18), 0)
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        For Each r As DataGridViewRow In grdNalogs.SelectedRows
            If Not r.IsNewRow Then grdNalogs.Rows.Remove(r)
        Next
    End Sub
End Class
