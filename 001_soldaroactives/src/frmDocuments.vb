' Lists active documents in a grid, newest first, and lets the user add, open, refresh and delete
' them. On load, the Add menu is filled from ActiveDocumentType.Types and then the grid is filled.
' Each grid row keeps its document ID in Tag, which opening and deleting read back. Deletion
' builds an ID list from the selected rows, and the grid reloads only if the session reports no
' exception.
Imports soldaro.services
Imports lordetra.ui

Public Class frmDocuments
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub BuildTypes()
        For Each type As ActiveDocumentType In ActiveDocumentType.Types
            ' Each menu item's Tag holds its type object, so the click handler can cast it back
            ' directly.
            mnuAdd.DropDownItems.Add(type.Name).Tag = type
        Next
    End Sub

    Private Sub frmDocuments_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BuildTypes()
        LoadItems()
    End Sub

    Private Sub mnuAdd_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles mnuAdd.DropDownItemClicked
        Dim docType As ActiveDocumentType = e.ClickedItem.Tag

        docType.CreateDocument()
    End Sub

    Private Sub LoadItems()
        Dim rdr As SessionReader = Session.ExecuteReader("select * from dbo.actives_Documents order by [actdDate] desc", False, Nothing)
        Dim docType As ActiveDocumentType
        Dim row As Xceed.Grid.DataRow
        With grdItems
            ' BeginInit and EndInit bracket the refill, and Finally makes sure the reader is
            ' closed and EndInit runs even if a conversion throws partway through the loop.
            .BeginInit()
            Try
            .DataRows.Clear()
            While rdr.Read
                row = .DataRows.AddNew
                ' The row Tag keeps the document ID that OpenDoc and btnDelete read back.
                row.Tag = rdr!actdID

                row.Cells("itmID").Value = CInt(rdr("actdID"))
                row.Cells("itmNumber").Value = CStr(rdr("actdInNumber"))
                row.Cells("itmDate").Value = CDate(rdr("actdDate"))
                ' The stored type code is used as a key into Types to get the display name.
                docType = ActiveDocumentType.Types(CStr(rdr("actdType")))
                row.Cells("itmType").Value = docType.Name

                ' The contract and client cells are filled only when actdContract is positive;
                ' otherwise they stay empty.
                If rdr("actdContract") > 0 Then
                    row.Cells("itmCont").Value = CInt(rdr("actdContract"))
                    row.Cells("itmClient").Value = CStr(rdr("clName"))
                End If

                ' Completion date and sum may be NULL, and are then left empty.
                If Not IsDBNull(rdr("actdCompleted")) Then row.Cells("itmCompleted").Value = CDate(rdr("actdCompleted"))
                If Not IsDBNull(rdr("adocSum")) Then row.Cells("itmSum").Value = CDbl(rdr("adocSum"))
                row.Cells("itmAuthor").Value = CStr(rdr("mngName"))

                row.EndEdit()



                row = Nothing
            End While
            Finally
            rdr.Close()

            .EndInit()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' A double-click on any of the listed cells opens the document whose ID is in that row's Tag.
    ''' </summary>
    Private Sub OpenDoc(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column18.DoubleClick
        'sender.ParentRow - ДОКУМЕНТ
        Dim doc As New ActiveDocuments(CInt(sender.ParentRow.Tag), Nothing)
        doc.Open()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub


    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim ids As String = ""
        For Each obj In grdItems.SelectedRows
            If TypeOf (obj) Is Xceed.Grid.DataRow Then
                ' For example, selected rows tagged 5 and 9 give "5,9". CInt turns each Tag into
                ' an integer before it goes into the SQL text.
                ids &= If(ids <> "", ",", "") & CInt(obj.Tag)
            End If
        Next

        If ids <> "" Then
            If ui.Question("Вы действительно хотите удалить выбранные документы?", Nothing) Then
                ' Only documents with no completion date are deleted, so any completed rows in the
                ' selection stay.
                Session.Execute("delete from [dbo].[ActiveDocuments] where [actdID] in (" & ids & ") and [actdCompleted] is null", False, Nothing)

                ' The grid reloads only on success; otherwise the stored exception is shown.
                If Session.LastException Is Nothing Then
                    LoadItems()
                Else
                    ui.Error(Session.LastException, Nothing)
                End If
            End If
        Else
            ' Reached when no data row is selected.
            ui.Warning("Не выбраны документы для удаления", Nothing)
        End If
    End Sub
End Class
