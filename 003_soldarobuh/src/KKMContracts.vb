' Lists cash-desk contracts with their balances in a grid and lets the user pick one. LoadItems
' rebuilds the filter slots, runs a query joining contracts to their balances, and hands the
' reader to FillContracts, which refills the grid. The search box and SetCondition write their own
' filter slots and then reload. Double-clicking a row raises SelectedContract, and the Contract
' property turns the selected row's Tag back into a contract.
Imports soldaro.services
Imports soldaro.pos
Imports taa.ui
Imports Xceed.Grid

Public Class KKMContracts
    ''' <summary>
    ''' Filter slots: 0 is the contract types, 1 is the text search, 2 is the caller's condition, 4
    ''' is the access check and 5 keeps only open contracts. Slot 3 is never set here.
    ''' </summary>
    Private c_filter As String() = {"contType in (0, 144)", "", "", "", "", "[contClosed] is null"}

    Private Sub SetFilter()
        ' This right adds type 147. Nothing resets slot 0 later, so once added, the type stays for
        ' every later load.
        If Rights.GetRight("incass_avancefrombuh") = "True" Then
            c_filter(0) = "contType in (0, 144, 147)"
        End If
        ' The access check runs against the warehouse when whID is set, otherwise against the
        ' department.
        c_filter(4) = String.Format("(case when whID is null then dbo.mgroup_haveaccesscurrent(otdID, {0}, getdate()) else dbo.mgroup_haveaccesscurrentWH(whID,{0}, getdate()) end = 1)", 1)
    End Sub
    Public Sub SetCondition(ByVal cond As String)
        c_filter(2) = cond
    End Sub
    Public Sub LoadItems()
        SetFilter()
        Database.Session.ExecuteReader(String.Format("select * from [dbo].[shop_Contracts]
             left outer join [dbo].[shop_ContractBalance] on [pioContract] = contID 
{0} order by contTitle", mdlSQL.GetFilter(c_filter)), AddressOf Me.FillContracts, 60)
    End Sub
    Private Sub txtSearch_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            ' Enter follows the same path as the button. Setting Handled stops the key from
            ' reaching the text box.
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Only the search slot changes, so any condition set through SetCondition still applies.
        c_filter(1) = GetSearchConditionByMultyField(txtSearch.Text, "contID,contTitle,orgName")
        Me.LoadItems()
    End Sub

    Public Event SelectedContract()
    Public ReadOnly Property Contract() As shop.Contract
        Get
            If grdItems.SelectedRows.Count = 0 Then Return Nothing
            ' The Tag holds the contID that FillContracts stored.
            Return New shop.Contract(CInt(grdItems.SelectedRows(0).Tag), Nothing)
        End Get
    End Property

    Private Sub celldataRowTemplate1Column1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column12.DoubleClick, _
        celldataRowTemplate1Column11.DoubleClick, _
        celldataRowTemplate1Column1.DoubleClick
        RaiseEvent SelectedContract()
    End Sub

    Private Sub FillContracts(ByVal e As Session.ReaderArgs)
        If e.IsOk Then
            Dim showCash As Boolean = (Rights.GetRight("buh_selkkmcashbalance") = "True")
            Dim showBuh As Boolean = (Rights.GetRight("buh_selkkmbuhbalance") = "True")
            ' The column is hidden only when both rights are missing. Otherwise, cells for types
            ' the user may not see stay blank.
            If Not showCash And Not showBuh Then
                Me.itmBalance.Visible = False
            End If
            ' BeginInit batches the clear and the refill into one grid update.
            grdItems.BeginInit()
            grdItems.DataRows.Clear()
            Dim rowCash As Xceed.Grid.DataRow
            Do While e.Read
                rowCash = grdItems.DataRows.AddNew()
                rowCash.Tag = CType(e.Values("contID"), Integer)
                Select Case e.Values("contType")
                    Case 0
                        rowCash.Cells("itmType").Value = "Касса"
                        If showCash Then
                            ' The stored balance is negated for display, so -500 shows as 500. A
                            ' NULL balance leaves the cell empty.
                            If Not IsDBNull(e.Values("pioBalance")) Then rowCash.Cells("itmBalance").Value = CDbl(-e.Values("pioBalance"))
                        End If
                    Case 144
                        rowCash.Cells("itmType").Value = "Сейф"
                        If showCash Then
                            If Not IsDBNull(e.Values("pioBalance")) Then rowCash.Cells("itmBalance").Value = CDbl(-e.Values("pioBalance"))
                        End If
                    Case 147
                        rowCash.Cells("itmType").Value = "Наличные бухгалтерии"
                        If showBuh Then
                            If Not IsDBNull(e.Values("pioBalance")) Then rowCash.Cells("itmBalance").Value = CDbl(-e.Values("pioBalance"))
                        End If
                End Select
                rowCash.Cells("itmID").Value = CType(e.Values("contID"), Integer)
                rowCash.Cells("itmTitle").Value = CType(e.Values("contTitle"), String)
                rowCash.Cells("itmFirm").Value = CType(e.Values("orgName"), String)
                rowCash.EndEdit()
            Loop
            grdItems.EndInit()
        Else
            ' On failure, the grid keeps its previous rows.
            UI.Error(Database.Session.LastException, Nothing)
        End If
    End Sub
End Class
