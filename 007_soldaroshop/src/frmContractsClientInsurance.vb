' Shows contracts of type 403 in a grid and opens an editor for them. LoadItems rebuilds the grid
' from the database when the form loads, on Refresh, and after any add or edit whose editor
' returns True. Each row's Tag keeps the contract ID, which the double-click handler reads to open
' that contract.
Imports soldaro.services

Public Class frmContractsClientInsurance

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LoadItems()
        Dim rs As SessionReader = Session.ExecuteReader("select * from [dbo].[shop_Contracts] where contType = 403", False, Nothing)
        ' BeginInit and EndInit bracket the whole rebuild, and the Finally closes the reader and
        ' ends the init even when a read throws.
        Me.grdItems.BeginInit()
        Try
            ' Clearing first makes each call a full reload, so repeated refreshes don't duplicate
            ' rows.
            Me.grdItems.DataRows.Clear()
            While (rs.Read())
                Dim r As Xceed.Grid.DataRow = Me.grdItems.DataRows.AddNew()
                ' EditCont reads this Tag back to pick the contract to open.
                r.Tag = rs("contID")
                r.Cells("itmID").Value = CInt(rs("contID"))
                ' A NULL in contInNumber, contDate, contEndDate, clName or orgName leaves the cell empty.
                r.Cells("itmInNumber").Value = If(IsDBNull(rs("contInNumber")), Nothing, CStr(rs("contInNumber")))
                r.Cells("itmDate").Value = If(IsDBNull(rs("contDate")), Nothing, CObj(CDate(rs("contDate"))))
                r.Cells("itmTill").Value = If(IsDBNull(rs("contEndDate")), Nothing, CObj(CDate(rs("contEndDate"))))
                r.Cells("itmCompany").Value = If(IsDBNull(rs("clName")), Nothing, CStr(rs("clName")))
                r.Cells("itmOrg").Value = If(IsDBNull(rs("orgName")), Nothing, CStr(rs("orgName")))
            End While
        Finally
            rs.Close()
            Me.grdItems.EndInit()
        End Try
    End Sub

    Private Sub frmContractsClientInsurance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call LoadItems()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Call LoadItems()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim cont As New Contract(0, Nothing)
        ' Type 403 matches the LoadItems filter, so the new contract appears after the reload.
        cont.Type = 403
        Dim wnd As New frmContractClientInsurance()
        If (wnd.EditContract(cont)) Then Call Me.LoadItems()
    End Sub

    Private Sub EditCont(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column1.DoubleClick
        ' sender is the double-clicked cell, and its row's Tag holds the contID set in LoadItems.
        Dim cont As New Contract(CInt(sender.ParentRow.Tag), Nothing)
        Dim wnd As New frmContractClientInsurance()
        If (wnd.EditContract(cont)) Then Call Me.LoadItems()
    End Sub
End Class
