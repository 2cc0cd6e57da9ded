' Shows the payment history of one direct order entry in a modal grid and lets the user add
' payments, create returns or delete manual payments. ShowMoney must run first: it stores the
' entry id, which every reload and action uses, and rejects entries whose contract type is not in
' AssignedToNalOrCard. After each successful action, LoadItems rebuilds the grid from
' dbo.direct_moneyhistory.
Imports soldaro.shop, soldaro.pos, soldaro.exceed, soldaro.services, taa.ui
Public Class frmPayments
    ''' <summary>
    ''' Entry id stored by ShowMoney; the filter and the add, return and delete actions all read it.
    ''' </summary>
    Private c_entry As Integer
    ''' <summary>
    ''' One-element filter array; SetFilter overwrites its only slot before each query.
    ''' </summary>
    Private c_filter() As String = {""}

#Region "Public"
    Public Function ShowMoney(ByVal id As Integer) As Boolean
        c_entry = id
        Dim dimEntry As New DirectOrderEntry(id, Nothing)
        Dim dimOrder As New DirectOrder(dimEntry.Order, Nothing)
        Dim contract As New Contract(dimOrder.Contract, Nothing)
        If Not AssignedToNalOrCard.Contains(contract.Type) Then
            taa.ui.UI.Alert("Данный вид заказа не допускает управление платежами", Nothing)
            Return False
        End If
        LoadItems()
        ' Returns True only when the dialog ends with DialogResult.OK.
        Return Me.ShowDialog() = Windows.Forms.DialogResult.OK
    End Function
#End Region

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub SetFilter()
        c_filter(0) = "[dimEntry] = " & c_entry
    End Sub

    Private Sub LoadItems()
        SetFilter()
        Dim dr = Session.ExecuteReader("select * from dbo.direct_moneyhistory " & mdlSQL.GetFilter(c_filter) _
                                                        & " order by [dimCreated]", False, Nothing)
        Try
        ' Clearing first keeps repeated reloads from duplicating rows.
        grdItems.DataRows.Clear()
        While dr.Read()
            Dim newRow As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
            ' The row Tag holds dimID, which btnDelete collects to build its id list.
            newRow.Tag = dr.Item("dimID")
            newRow.Cells("itmDate").Value = CDate(dr.Item("dimCreated"))
            newRow.Cells("itmSum").Value = CDbl(dr.Item("dimSumm"))
            newRow.Cells("itmManager").Value = CStr(dr.Item("mngName"))
            newRow.Cells("itmComment").Value = CStr(dr.Item("dimComment"))
            ' Rows not entered manually get a lock icon; the delete statement skips them even when
            ' selected.
            If dr.Item("dimManual") = False Then
                newRow.Cells("itmLock").Value = My.Resources.lock
            End If
            newRow.EndEdit()
        End While
        Finally
        dr.Close()
        End Try
    End Sub

    Private Sub btnAddPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPayment.Click
        If New frmCreatePayment().AddPayment(c_entry) Then
            LoadItems()
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub frmPayments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Adding payments is enabled only when the current division has a positive SaleContract.
        btnAddPayment.Enabled = DevisionServices.CurrentDevision.SaleContract > 0
        ' The rights value must equal the exact string "True".
        btnDelete.Visible = (Rights.GetRight("direct_moneydelete") = "True")
    End Sub

    Private Sub btnCreateReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateReturn.Click
        If New frmCreateReturn().AddPayment(c_entry) Then
            LoadItems()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim ids As String = ""
        For Each r As Xceed.Grid.DataRow In grdItems.SelectedRows
            ' Tags 5 and 8 yield "5,8"; no selection leaves ids empty and nothing runs.
            ids = ids & If(ids = "", "", ",") & r.Tag
        Next
        If ids <> "" Then
            Session.Execute("delete from [dbo].[DirectMoney] where [dimID] in (" & ids & ") and dimManual = 1", False, Nothing)
            ' Success is judged only by Session.LastException staying Nothing after Execute.
            If Session.LastException Is Nothing Then
                LoadItems()
            Else
                UI.Error("Ошибка: " & Session.LastException.Message, Nothing)
            End If
        End If
    End Sub
End Class
