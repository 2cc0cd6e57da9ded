' Shows a stock document as a grid, one row per goods code and one numeric column per division of
' the document's warehouse, and lets the user complete or reopen it. ShowDocument stores the
' document, builds the division columns, then fills the rows, since cells are addressed by the
' column names built first. The buttons only call the document, and button visibility is refreshed
' when the document raises its lock or unlock events.
Imports Xceed.Grid
Imports soldaro.core
Imports soldaro.wms.ext

Public Class frmWareIODocumentReduceGoods
    Private WithEvents c_doc As WareDocument

    Public Sub ShowDocument(doc As WareDocument)
        c_doc = doc
        BuildDevs()
        LoadItems()
        RefreshLock()
        Show()
    End Sub

    Private Sub RefreshLock()
        ' Exactly one of the two buttons is visible, chosen by the completion state.
        If (c_doc.IsCompleted) Then
            btnAccept.Visible = False
            btnUnComplete.Visible = True
        Else
            btnAccept.Visible = True
            btnUnComplete.Visible = False
        End If
    End Sub

    Private Sub BuildDevs()

        For Each di As Devision In (From pi In Devisions.Values Where pi.Warehouse = c_doc.Warehouse)
            ' The name "D" plus the division ID is the key LoadItems uses to place each count.
            Dim dCol As New Xceed.Grid.Column("D" & di.ID, GetType(Double))
            With dCol
                .Tag = di
                .Title = di.Name
                .Width = 100
            End With
            grdItems.Columns.Add(dCol)
        Next
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub LoadItems()
        c_doc.FillItems()
        Dim itIDLast = -1
        Dim cRow As Xceed.Grid.DataRow = Nothing
        For Each it As WareDocumentsEntry In c_doc.Items
            ' Consecutive entries with the same code share one row, so codes 5, 5, 7 give two rows
            ' but 5, 7, 5 give three; the previous row is ended before a new one is added.
            If (itIDLast <> it.Code) Then
                itIDLast = it.Code
                cRow?.EndEdit()
                cRow = grdItems.DataRows.AddNew()
                With cRow
                    .Cells("itmID").Value = it.Code
                    .Cells("itmName").Value = it.GoodData.Name
                End With
            End If
            cRow.Cells("D" & it.Devision).Value = it.Count
        Next
        ' Ends the last row; with no items cRow stays Nothing and this is skipped.
        cRow?.EndEdit()

    End Sub

    Private Sub btnAccept_Click(sender As Object, e As EventArgs) Handles btnAccept.Click
        c_doc.CompleteDocument()
    End Sub

    Private Sub btnUnComplete_Click(sender As Object, e As EventArgs) Handles btnUnComplete.Click
        c_doc.UnCompleteDocument()
    End Sub

    Private Sub c_doc_DocumentLocked(doc As WareDocument) Handles c_doc.DocumentLocked
        RefreshLock()
    End Sub

    Private Sub c_doc_DocumentUnlocked(doc As WareDocument) Handles c_doc.DocumentUnlocked
        RefreshLock()
    End Sub
End Class

Public Class WareIODocumentReduceGoods
    Inherits WareIODocument


    Public Overrides Sub CreateNew()
        Dim f As New frmReduceGoodsBuildProcess
        f.CreateReduce()
    End Sub

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 42
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Распределение остатков"
        End Get
    End Property

    Public Overrides Sub Open(doc As WareDocument)
        With New frmWareIODocumentReduceGoods
            ' Each call creates a new form as a child of the primary window.
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .ShowDocument(doc)
        End With
    End Sub
End Class
