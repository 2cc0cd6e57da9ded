' Shows the internal balance movements of one contract in a grid, with a running balance, a text
' search and add, edit and delete for users holding the "cont_directio" right. ShowMovings must be
' called first: it stores the contract id that SetFilter puts into the first filter slot, loads
' the rows and shows the form inside the primary MDI window. Search fills the second filter slot,
' and every change reloads the grid through LoadItems. Add and edit pass a MoneyIOInternal record
' to frmContractInternalBalanceCorrect and reload only when its Edit returns true.
Imports Xceed.Grid
Imports System.Windows.Forms
Imports soldaro.pos
Imports soldaro.services
Imports lordetra.ui

Public Class frmContractInternalBalance
    Private c_Contract As Integer
    ''' <summary>
    ''' Slot 0 holds the contract condition written by SetFilter, and slot 1 holds the search
    ''' condition written by btnSearch_Click. Both go through GetFilter into the query.
    ''' </summary>
    Private ReadOnly c_filter() As String = {"", ""}
    Public Sub ShowMovings(cont As Integer)
        c_Contract = cont
        Me.Text = "Упр. баланс (" & cont & ")"
        LoadItems()
        Me.MdiParent = pos.Program.PrimaryWindow
        Me.Show()
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub SetFilter()
        ' The contract condition is rebuilt before every load, so it always matches the contract
        ' given to ShowMovings.
        c_filter(0) = "iioContract = " & c_Contract
    End Sub
    Private Sub LoadItems()
        SetFilter()
        ' The running balance adds up only the rows the filter returns, in date order. For
        ' example, sums of 100, -150 and 30 give 100, then -50 (coloured OrangeRed), then -20.
        ' When a search is active, the balance covers only the matching rows.
        Dim _balance As Double = 0
        Dim rdr = Program.Session.ExecuteReader("select * from  dbo.shop_ContractInternalBalance " & GetFilter(c_filter) & " order by iioDate", False, Nothing)
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Do While rdr.Read
            Dim rw As DataRow = grdItems.DataRows.AddNew
            ' The Tag keeps iioID, which delete and edit read back to find the record.
            rw.Tag = rdr("iioID")
            rw.Cells("itmID").Value = CInt(rdr("iioID"))
            rw.Cells("itmManual").Value = If(CBool(rdr("iioManual")), "Да", "")
            rw.Cells("itmDate").Value = CDate(rdr("iioDate"))
            ' A positive sum goes to In and a negative one goes to Out with its sign kept. A zero
            ' sum leaves both cells empty but still appears in the balance.
            If rdr("iioSumm") > 0 Then
                rw.Cells("itmIn").Value = CDbl(rdr("iioSumm"))
            ElseIf rdr("iioSumm") < 0 Then
                rw.Cells("itmOut").Value = CDbl(rdr("iioSumm"))
            End If
            _balance += rdr("iioSumm")
            rw.Cells("itmBalance").Value = _balance
            If _balance < 0 Then rw.Cells("itmBalance").ForeColor = Color.OrangeRed
            rw.Cells("itmDescription").Value = CStr(rdr("iioDescription"))
            ' The division text is filled only when whName is not null.
            If Not IsDBNull(rdr("whName")) Then
                rw.Cells("itmDevision").Value = CStr(rdr("whName") & " / " & rdr("otdName"))
            End If
            rw.Cells("itmCreated").Value = CDate(rdr("iioCreated"))
            rw.Cells("itmAuthor").Value = CStr(rdr("mngName"))
            rw.EndEdit()
        Loop
        rdr.Close()
        grdItems.EndInit()

    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub frmContractInternalBalance_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Without the right, add and delete are hidden. Editing checks the same right on its own.
        If Rights.GetRight("cont_directio") <> "True" Then
            btnAdd.Visible = False
            btnDelete.Visible = False
        End If
        ' A summary row adds up the In and Out columns.
        ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmIn,itmOut")
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim s As String = ""
        For Each rw As DataRow In grdItems.SelectedRows
            ' Collects the selected ids as a comma list such as "5,8,12" for the IN clause.
            s &= If(s = "", "", ",") & rw.Tag
        Next
        If s <> "" Then
            If UI.Question("Удалить выбранные записи?", Nothing) Then
                Program.Session.Execute("delete from [dbo].[MoneyIOInternal] where [iioID] in (" & s & ")", False, Nothing)
                ' On a failed delete the error is shown and the grid is not reloaded.
                If Not (Program.Session.LastException Is Nothing) Then
                    UI.Error(Program.Session.LastException.Message, Nothing)
                    Exit Sub
                End If
                LoadItems()
            End If
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        If txtSearch.Text = "" Then
            c_filter(1) = ""
        Else
            c_filter(1) = GetSearchConditionByMultyField(txtSearch.Text, "[iioDescription]")
        End If
        LoadItems()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter (character 13) runs the search.
        If e.KeyChar = Chr(13) Then
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub EditRecord(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column18.DoubleClick, celldataRowTemplate1Column19.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column1.DoubleClick
        If Rights.GetRight("cont_directio") = "True" Then
            ' The double-clicked cell's row Tag holds the iioID stored by LoadItems.
            Dim id As Integer = sender.ParentRow.Tag
            Dim rcd As New MoneyIOInternal(id, Nothing)
            Dim frm As New frmContractInternalBalanceCorrect()
            If CBool(frm.Edit(rcd)) Then
                LoadItems()
            End If
        End If
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Id 0 makes a new record, prefilled with this contract, today's date, the current
        ' division and the manual flag.
        Dim rcd As New MoneyIOInternal(0, Nothing)
        rcd.Contract = c_Contract
        rcd.Date = Today()
        rcd.Description = ""
        rcd.Devision = DevisionServices.CurrentDevision.ID
        rcd.Manual = True
        Dim frm As New frmContractInternalBalanceCorrect()
        If CBool(frm.Edit(rcd)) Then
            LoadItems()
        End If
    End Sub
End Class
