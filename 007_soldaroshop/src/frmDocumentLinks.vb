' Shows, in a modal grid, the orders linked to one order document, and lets an authorised user
' remove selected links or open a linked order. ShowLinks must run first: it sets the document
' that LoadLinks queries by ID. Each row's Tag holds the link ID, which the removal handler
' deletes before reloading.
Imports soldaro.services
Imports soldaro.pos
Imports lordetra.ui
Imports Xceed.Grid

Public Class frmDocumentLinks
    Dim c_doc As OrderDocument

    Public Sub ShowLinks(doc As OrderDocument)
        c_doc = doc
        LoadLinks()
        ' Once the document has an output value, removal stays disabled whatever the user's
        ' rights.
        If c_doc.Outputed <> Nothing Then btnExtrude.Enabled = False Else btnExtrude.Enabled = Rights.GetRight("shop_docordexclude") = "True"
        Me.ShowDialog(lordetra.ui.UI.PrimaryWindow)
    End Sub
    Private Sub LoadLinks()
        Dim sr As SessionReader = Program.Session.ExecuteReader("select * from shop_OrderDocumentLinks where odlDocument = " & c_doc.ID, False, Nothing)
        ' Clearing inside BeginInit/EndInit makes each reload replace the rows rather than append
        ' to them.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Dim row As DataRow
        While sr.Read
            row = grdItems.DataRows.AddNew
            ' The link ID in Tag, not the order ID, is what the removal handler deletes by.
            row.Tag = sr("odlID")
            row.Cells("itmID").Value = CInt(sr("ordID"))
            row.Cells("itmDate").Value = CDate(sr("ordDate"))
            row.Cells("itmOrdSumm").Value = CDbl(sr("ordSumm"))
            row.Cells("itmAuthor").Value = CStr(sr("mngName"))
            ' A null completion date leaves the cell empty.
            If Not IsDBNull(sr("ordCompleted")) Then row.Cells("itmCompleted").Value = CDate(sr("ordCompleted"))
            row.EndEdit()
        End While
        sr.Close()
        grdItems.EndInit()
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnExtrude_Click(sender As Object, e As EventArgs) Handles btnExtrude.Click
        ' The right is checked again at click time.
        If Rights.GetRight("shop_docordexclude") <> "True" Then
            lordetra.ui.UI.Warning("Нет доступа", Nothing)
            Return
        End If
        Dim clause As String = ""
        For Each row As DataRow In grdItems.SelectedRows
            ' Tags 5 and 9 give "5,9".
            clause &= If(clause = "", "", ",") & row.Tag
        Next
        If clause = "" Then Return
        Program.Session.Execute("delete from [dbo].[OrderDocumentLinks] where odlID in (" & clause & ")", False, Nothing)
        ' The grid is reloaded only when the delete raised no exception.
        If Program.Session.LastException Is Nothing Then LoadLinks()
    End Sub
    Private Sub OpenRealization(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick
        Close()
        ' Lets the dialog finish closing before the order opens.
        Application.DoEvents()
        Dim ord As New Order(CInt(sender.ParentRow.Cells("itmID").Value), Nothing)
        ord.OpenMe()

    End Sub
End Class
