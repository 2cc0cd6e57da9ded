' Shows contracts of type 90 with their balances in a grid and opens the contract configuration
' dialog to add or edit one. LoadItems fills the grid when the form loads and again whenever that
' dialog returns True. Each row's Tag holds the contract id, which the double-click handler reads
' back.
Imports soldaro
Imports soldaro.core
Imports soldaro.pos
Imports soldaro.services

Public Class frmZPContracts

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub

    Private Sub LoadItems()
        Dim rdr As SessionReader
        Dim row As Xceed.Grid.DataRow

        ' The left outer join keeps contracts that have no balance row; for those, pioBalance
        ' comes back as DBNull.
        rdr = PublicData.Session.ExecuteReader("select * from [dbo].[Contract] " & _
                                               "left outer join [dbo].[shop_ContractBalance] on [pioContract] = contID " & _
                                               "where contType = 90 " & _
                                               "order by contTitle", False, Nothing)

        ' The grid is cleared first, so each reload replaces the rows rather than appending
        ' duplicates.
        Me.grdItems.DataRows.Clear()
        Do While rdr.Read

            row = Me.grdItems.DataRows.AddNew()
            row.Tag = rdr("contID")
            With row.Cells
                .Item("itmID").Value = CInt(rdr("contID"))
                .Item("itmName").Value = CStr(rdr("contTitle"))
                ' A missing balance and a zero balance both leave the cell empty; 0 shows blank,
                ' while 125.5 shows 125.5.
                If Not IsDBNull(rdr("pioBalance")) AndAlso rdr("pioBalance") <> 0 Then .Item("itmBalance").Value = CDbl(rdr("pioBalance"))
            End With
            row.EndEdit()
        Loop
        rdr.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' An id of 0 creates a new contract. Type is set to 90 before configuring so that, once
        ' saved, it appears in this list.
        Dim cont As New soldaro.shop.Contract(0, Nothing)

        cont.Type = 90

        If cont.GetDefinition.Config(Nothing, cont) Then
            LoadItems()
        End If
    End Sub

    Private Sub frmZPContracts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadItems()

    End Sub

    ''' <summary>
    ''' One handler serves three columns. The sender is the clicked cell, and its ParentRow.Tag
    ''' holds the contract id stored by LoadItems.
    ''' </summary>
    Private Sub EditCont(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick
        Dim cont As New soldaro.shop.Contract(CInt(sender.ParentRow.Tag), Nothing)

        If cont.GetDefinition.Config(Nothing, cont) Then
            LoadItems()
        End If
    End Sub

End Class
