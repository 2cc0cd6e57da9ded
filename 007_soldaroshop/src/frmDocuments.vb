' Lists the documents linked to one order in a modal grid. ShowDocuments stores the order and
' fills the grid before opening the dialog; refresh reloads rows for that same stored order.
Imports System.Data.SqlClient

Public Class frmDocuments
    Private c_order As Order

    Public Function ShowDocuments(ByVal ord As Order) As Boolean
        c_order = ord
        LoadItems()
        Return Me.ShowDialog(lordetra.ui.UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub LoadItems()
        ' Picks documents whose oddID appears in OrderDocumentLinks for this order, with
        ' c_order.ID concatenated into the SQL text.
        Dim rd As services.SessionReader = Session.ExecuteReader("select * from shop_OrderDocuments where oddID in (select odlDocument from OrderDocumentLinks where odlOrder = " & c_order.ID & ")", False, Nothing)

        grdItems.BeginInit()
        ' Clearing first keeps a refresh from appending duplicates of rows already shown.
        grdItems.DataRows.Clear()

        While rd.Read
            Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            row.Cells("docID").Value = CInt(rd("oddID"))
            row.Cells("docRegNumber").Value = CStr(rd("oddNumber"))
            row.Cells("itmDate").Value = CDate(rd("oddDate"))
            row.Cells("itmVersion").Value = CInt(rd("oddVersion"))
            row.Cells("docAuthor").Value = CStr(rd("mngName"))

            ' The stored oddType code is mapped to a display name through DocumentTypes.
            Dim dt As DocumentType = DocumentTypes.Item(CStr(rd("oddType")))
            row.Cells("docType").Value = dt.Name

            ' Only oddOutputed is NULL-checked; a NULL in the other cast columns would throw.
            If Not IsDBNull(rd("oddOutputed")) Then
                row.Cells("itmOutputed").Value = CDate(rd("oddOutputed"))
            End If

            row.EndEdit()
        End While

        rd.Close()
        grdItems.EndInit()
    End Sub

End Class
