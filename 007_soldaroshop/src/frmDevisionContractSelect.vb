' Lists the sales contracts from shop_SalesContracts in a modal grid, either to return the one the
' user double-clicks or just to browse, add, edit and delete them. SelectSalesContract and
' ShowContracts both fill the grid with LoadSalesContracts before showing the form over the
' primary window. c_selectmode decides what a double-click does, and ShowContracts clears it
' first. Each row's Tag holds the contract id, which the delete, edit and double-click handlers
' read back, and each of them reloads the whole grid after a reported change.
Imports soldaro.services
Imports soldaro.pos
Imports System.Data.SqlClient
Imports lordetra.ui

Public Class frmDevisionContractSelect

    Private c_selected As Contract
    ''' <summary>
    ''' Starts True, so SelectSalesContract needs no setup; nothing in this class sets it back to
    ''' True after ShowContracts clears it.
    ''' </summary>
    Private c_selectmode As Boolean = True

    Public Sub ShowContracts()
        c_selectmode = False
        LoadSalesContracts()
        Me.ShowDialog(lordetra.ui.UI.PrimaryWindow)
    End Sub

    Private Sub LoadSalesContracts()
        ' The reader is opened before the Try, so the Finally closes it even when a cast inside
        ' the loop fails.
        Dim l_reader As SessionReader = Session.ExecuteReader("select * from shop_SalesContracts order by orgName", False, Nothing)
        Try
        ' Clearing first lets every reload replace the rows instead of appending duplicates.
        grdItems.DataRows.Clear()
        While l_reader.Read
            Dim l_row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            l_row.Tag = l_reader.Item("contID")
            l_row.Cells("itmFirm").Value = CStr(l_reader.Item("orgName"))
            l_row.Cells("itmTitle").Value = CStr(l_reader.Item("contTitle"))
            l_row.Cells("itmINN").Value = CStr(l_reader.Item("orgINN"))
            l_row.Cells("itmKPP").Value = CStr(l_reader.Item("orgKPP"))
            l_row.EndEdit()
        End While
        Finally
        l_reader.Close()
        End Try
    End Sub

    Public Function SelectSalesContract() As soldaro.shop.Contract
        LoadSalesContracts()
        If Me.ShowDialog(lordetra.ui.UI.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            ' Only SelectContract sets DialogResult to OK, and it stores c_selected just before
            ' doing so.
            Return c_selected
        Else
            Return Nothing
        End If
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim l_ids As String = ""
        For Each it As Xceed.Grid.DataRow In grdItems.SelectedRows
            ' Builds a comma-separated id list, so rows tagged 5 and 9 give "5,9".
            l_ids &= If(l_ids = "", "", ",") & CInt(it.Tag)
        Next
        ' With no selected rows, it returns before asking for confirmation.
        If l_ids = "" Then Exit Sub
        If Not UI.QuestionImportant("Вы действительно хотите удалить выбранные контракты? В случае наличия связанных реализаций, операция будет прервана", Nothing) Then Exit Sub
        ' The grid reloads only when the delete reports at least one affected row.
        If Session.Execute("delete from dbo.Contract where contID in (" & l_ids & ")", False, Nothing) > 0 Then
            LoadSalesContracts()
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim l_item As New Contract(0, Nothing)
        With l_item
            .Base = ""
            .Client = 100000
            .Outputed = Today
            .Date = Today
            .EndDate = "01.01.2100"
            .Type = Contract.Types.Retail
            .PayDays = 0
            .PayCollect = 0
            .PayMode = Contract.PayModes.pmPrePay
            .Owner = ""
            .OwnerStatus = ""
            .Title = "Розничный договор"
            .PayDolgLimit = 0
            ' SetSigned and the reload run only when the configuration dialog returns True.
            If .GetDefinition.Config(Nothing, l_item) Then
                .SetSigned(False)
                LoadSalesContracts()
            End If
        End With
    End Sub

    Private Sub SelectContract(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick
        ' sender is late-bound, so the clicked cell's ParentRow.Tag supplies the contract id.
        Dim l_item As New soldaro.shop.Contract(CInt(sender.ParentRow.Tag), Nothing)
        If c_selectmode Then
            c_selected = l_item
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Else
            If l_item.GetDefinition.Config(Nothing, l_item) Then
                LoadSalesContracts()
            End If
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If grdItems.SelectedRows.Count > 0 Then
            ' Only the first selected row is edited, even when several are selected.
            Dim l_item As New soldaro.shop.Contract(CInt(grdItems.SelectedRows(0).Tag), Nothing)
            If l_item.GetDefinition.Config(Nothing, l_item) Then
                LoadSalesContracts()
            End If
        End If
    End Sub
End Class
