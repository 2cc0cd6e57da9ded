' Edits two grids: one for per-model discounts (model, low price, discount) and one for assigning
' a contract to each warehouse. LoadData fills both grids from GoodAKB and the Warehouse table,
' and SaveData reads them back and passes the lists to GoodAKB. In the contracts grid, each row's
' Tag holds the warehouse ID. The contract cell's Tag holds the contract ID and its Value holds
' only display text, so saving reads the Tags.
Imports lordetra.ui

Public Class ctrlGoodAKBSettigns
  Public Function SaveData() As Boolean
    Dim docums As New List(Of GoodAKB.AKBDiscount)
    For Each row As Xceed.Grid.DataRow In grd.DataRows
      Dim doc As New GoodAKB.AKBDiscount
      With doc
        .Title = row.Cells("itmModel").Value
        ' Price and Discount are copied only when the cell is non-null and at least zero; a value
        ' of -5 leaves the object's default in place.
        If Not row.Cells("itmLowPrice").Value Is Nothing Then
          If row.Cells("itmLowPrice").Value >= 0 Then
            .Price = row.Cells("itmLowPrice").Value
          End If
        End If
        If Not row.Cells("itmDiscount").Value Is Nothing Then
          If row.Cells("itmDiscount").Value >= 0 Then
            .Discount = row.Cells("itmDiscount").Value
          End If
        End If
      End With
      docums.Add(doc)
    Next

    Dim contracts As New List(Of GoodAKB.ContractAssign)

    For Each row As Xceed.Grid.DataRow In grdContracts.DataRows
      ' Warehouses whose contract cell has no Tag, such as one cleared with Delete, produce no
      ' assignment.
      If Not row.Cells("itmContract").Tag Is Nothing Then
        Dim contr As New GoodAKB.ContractAssign
        With contr
          .Warehouse = row.Tag
          .Contract = row.Cells("itmContract").Tag
        End With
        contracts.Add(contr)
      End If
    Next

    ' Discounts are saved first, so if SaveDiscounts throws, contracts are not saved and the
    ' method returns False.
    Try
      GoodAKB.SaveDiscounts(docums)

      GoodAKB.SaveContracts(contracts)

      Return True

    Catch ex As Exception
      UI.Error(ex.Message, Nothing)
      Return False
    End Try
  End Function

  Public Sub LoadData()

    Dim discounts = GoodAKB.GetDiscounts()
    For Each doc In discounts
      With grd.DataRows.AddNew
        .Cells("itmModel").Value = doc.Title
        .Cells("itmLowPrice").Value = doc.Price
        .Cells("itmDiscount").Value = doc.Discount
        .EndEdit()
      End With
    Next

    Dim assigns = GoodAKB.GetContracts()

    Dim warehouses = New List(Of Warehouse)
    ' Warehouses are read ordered by name, which fixes the row order of the contracts grid.
    Program.Session.ExecuteReader("select * from [dbo].[Warehouse] order by whName",
                                  Sub(reader As soldaro.services.Session.ReaderArgs)
                                    Do While reader.Read
                                      warehouses.Add(New Warehouse(reader))
                                    Loop
                                  End Sub, 60)

    For Each wh In warehouses
      With grdContracts.DataRows.AddNew()
        .Tag = wh.ID
        .Cells("itmPoint").Value = wh.Name

        Dim assign As GoodAKB.ContractAssign = Nothing
        ' When several assignments share a warehouse ID, the first one found is used.
        For Each coni In assigns
          If coni.Warehouse = wh.ID Then
            assign = coni
            Exit For
          End If
        Next

        If Not assign Is Nothing Then
          With .Cells("itmContract")
            .Tag = assign.Contract
            ' The display text uses the same name-plus-number format as the double-click picker.
            Dim contY = New Contract(assign.Contract, Nothing)
            .Value = contY.GetDefinition().Name & " №" & contY.ID
          End With
        End If
        .EndEdit()
      End With
    Next

  End Sub

    Private Sub InsertionRow1_RowInserted(sender As Object, e As Xceed.Grid.RowInsertedEventArgs) Handles InsertionRow1.RowInserted
        ' Newly inserted rows default to 0.0, so SaveData's non-negative checks pass and the zeros
        ' are saved.
        If e.DataRow.Cells("itmLowPrice").Value Is Nothing Then
            e.DataRow.Cells("itmLowPrice").Value = 0.0
        End If
        If e.DataRow.Cells("itmDiscount").Value Is Nothing Then
            e.DataRow.Cells("itmDiscount").Value = 0.0
        End If
    End Sub


    Private Sub DelHandler_KeyUp(sender As Object, e As KeyEventArgs) Handles celldataRowTemplate1Column1.KeyUp, celldataRowTemplate1Column11.KeyUp, celldataRowTemplate1Column12.KeyUp
        If e.KeyCode = Keys.Delete Then
            ' Any edit in progress is abandoned without committing before the row is removed.
            If grd.CurrentCell.IsBeingEdited = True Then
                grd.CurrentCell.LeaveEdit(False)
            End If
            grd.CurrentCell.ParentRow.Remove()
        End If
    End Sub


    Private Sub celldataRowTemplate2Column11_DoubleClick(sender As Object, e As EventArgs) Handles celldataRowTemplate2Column11.DoubleClick
        Dim frmSelect As New frmSelectContract
        frmSelect.SetCondition("contType = 502")
        Dim cont = frmSelect.SelectContract()
        If Not cont Is Nothing Then
            sender.Tag = cont.ID
            sender.Value = cont.GetDefinition().Name & " №" & cont.ID
        End If
    End Sub

    Private Sub celldataRowTemplate2Column11_KeyUp(sender As Object, e As KeyEventArgs) Handles celldataRowTemplate2Column11.KeyUp
        If e.KeyCode = Keys.Delete Then
            ' Clearing the Tag as well as the Value makes SaveData skip this warehouse.
            sender.Tag = Nothing
            sender.Value = Nothing
        End If
    End Sub


End Class
