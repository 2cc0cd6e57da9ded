' A settings form with two grids. The first grid lists configurable finance document types, and
' double-clicking a row opens that type's configuration and saves it. The second grid edits
' SrcINN/DestINN filter pairs, and each row keeps its BankClientFilterINN object in Tag so later
' cell events can reach it. Loading the form fills both grids. After that, inserting a row creates
' and saves a new filter, leaving a cell saves that field at once, and pressing Delete removes the
' database record before the row.
Imports lordetra.ui

Public Class frmFinanceDocumentSettings

    Private c_settings As New DatabaseServices.DynamicDatabaseCollection(4)
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LoadType()
        ' Only types with CanConfig are listed, sorted by Name. The row's Tag stores the type
        ' object so DoConfig can get it back from the clicked cell's parent row.
        For Each dti As FinanceDocumentType In From dti1 As FinanceDocumentType In (From fd In FinanceDocumentsModule.FinanceDocumentsTypes Select CType(fd, FinanceDocumentType)) Where dti1.CanConfig Order By dti1.Name
            Dim row As Xceed.Grid.DataRow = Me.grdItems.DataRows.AddNew
            row.Tag = dti
            row.Cells("itmID").Value = dti.ID
            row.Cells("itmName").Value = dti.Name
            row.EndEdit()
        Next
    End Sub
    Private Sub frmFinanceDocumentSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadType()
        Me.LoadFilterINN()
    End Sub
    Private Sub DoConfig(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick
        Dim dti As FinanceDocumentType = sender.ParentRow.Tag
        If dti.CanConfig Then
            ' The settings item is looked up by the type ID as a string. Config edits the item's
            ' Ex value, and a save is attempted only when Config returns True.
            Dim itm As DatabaseServices.DynamicDatabaseCollection.CollectionItem = c_settings(CStr(dti.ID))
            If dti.Config(itm.Ex) Then
                If Not itm.Save(Nothing) Then UI.Error("Не удалось сохранить изменения: " & Session.LastException.Message, Nothing)
            End If
        End If
    End Sub

#Region " BuhCodeFilter "
    Private Sub InsertionRow1_RowInserted(ByVal sender As Object, ByVal e As Xceed.Grid.RowInsertedEventArgs) Handles InsertionRow1.RowInserted
        ' A new filter starts with ID 0 and is saved right away with the insertion row's values.
        ' If the save fails, only an alert appears and the row stays in the grid.
        Dim val As New BankClientFilterINN(0, Nothing)
        Dim row As Xceed.Grid.DataRow = e.DataRow
        row.Tag = val
        val.SrcINN = row.Cells("itmINN").Value
        val.DestINN = row.Cells("itmDestINN").Value
        If Not val.Save(Nothing) Then
            UI.Alert("Ошибка", Nothing)
            Return
        End If
    End Sub
    Private Sub LoadFilterINN()
        For Each bcfi As BankClientFilterINN In BankClientFilterINN.GetFilters()
            Dim row As Xceed.Grid.DataRow = Me.grdFilters.DataRows.AddNew
            row.Tag = bcfi
            row.Cells("itmINN").Value = bcfi.SrcINN
            row.Cells("itmDestINN").Value = bcfi.DestINN
            row.EndEdit()
        Next
    End Sub

    Private Sub EditSrcINN(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate2Column1.EditLeft
        Dim bcf As BankClientFilterINN = sender.ParentRow.Tag
        With bcf
            ' Each cell edit is written to the database as soon as the editor leaves the cell.
            .SrcINN = sender.Value
            If Not .Save(Nothing) Then UI.Error("Не удалось сохранить изменения: " & Session.LastException.Message, Nothing)
        End With
    End Sub
    Private Sub EditDestINN(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate2Column11.EditLeft
        Dim bcf As BankClientFilterINN = sender.ParentRow.Tag
        With bcf
            .DestINN = sender.Value
            If Not .Save(Nothing) Then UI.Error("Не удалось сохранить изменения: " & Session.LastException.Message, Nothing)
        End With
    End Sub
    Private Sub FilDelHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles celldataRowTemplate2Column1.KeyUp, celldataRowTemplate2Column11.KeyUp
        If e.KeyCode = Keys.Delete Then
            Dim bcf As BankClientFilterINN = sender.ParentRow.Tag
            Session.Execute("delete from [dbo].[BankClientFilterINN] where bifID = " & CStr(bcf.ID), False, Nothing)
            ' The grid row is removed only when Execute left no exception, so a failed delete
            ' keeps the row visible.
            If Session.LastException Is Nothing Then
                sender.ParentRow.Remove()
            End If
        End If
    End Sub
#End Region

End Class
