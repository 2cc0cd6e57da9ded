' Lists credit contracts from shop_CreditContracts in a grid, optionally only active ones, and
' opens them in frmContractTypeCredit for adding or editing. LoadContracts rebuilds the whole grid
' after the form loads, on refresh, when the filter changes and after any edit that returns True.
' Each row keeps its Contract in Tag so a double-click can reopen it. c_loading keeps the checkbox
' handler idle until the first load is done.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Data
Imports soldaro.services
Imports soldaro.pos
Imports soldaro.services.mdlSQL
Imports Xceed.Grid

Public Class frmCreditContracts

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LoadContracts()
        Dim recs As String() = {""}
        If Me.chkActiveOnly.Checked Then
            ' isnull maps a missing end date to a far-future date, so contracts with no end date
            ' stay in the active list.
            recs(0) = "getdate() < isnull(contEndDate, '01.01.2100')"
        Else
            recs(0) = ""
        End If

        Dim proc As SessionReader = Session.ExecuteReader("select * from shop_CreditContracts " + GetFilter(recs) + " order by clName, orgName", False, Nothing)

        Try
        Me.grdItems.DataRows.Clear()
        Do While proc.Read
            Dim itm As Xceed.Grid.DataRow = Me.grdItems.DataRows.AddNew
            ' The Contract and the Client (the bank) are both built from the same current reader
            ' row.
            Dim docContract As Contract = New Contract(proc)
            Dim bank As Client = New Client(proc)

            itm.Tag = docContract

            itm.Cells("itmID").Value = docContract.ID
            itm.Cells("itmTitle").Value = docContract.Title
            itm.Cells("itmDate").Value = docContract.Date
            itm.Cells("itmBank").Value = bank.Name
            itm.Cells("itmFirm").Value = CStr(proc("orgName"))

            ' A Date left unset equals Nothing. Such rows leave Till blank, and contracts already
            ' past their end date are greyed.
            If Not docContract.EndDate = Nothing Then
                itm.Cells("itmTill").Value = docContract.EndDate
                If docContract.EndDate < Now Then itm.ForeColor = Drawing.Color.Gray
            End If

            itm.EndEdit()
            itm = Nothing
        Loop

        Finally
        ' Closing in Finally releases the reader even if building a row throws.
        proc.Close()
        End Try

    End Sub

    Private Sub frmCreditContracts_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LoadContracts()
        ' Cleared only after the first load, so a CheckedChanged raised before then does not load
        ' a second time.
        c_loading = False
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        LoadContracts()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim c As Contract = New Contract(0, Nothing)
        c.Type = Contract.Types.Credit

        Dim form As New frmContractTypeCredit
        If form.EditContract(c) Then
            LoadContracts()
        End If
    End Sub

    Private Sub Edit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick
        ' sender is late-bound. Its ParentRow is the grid row, whose Tag holds the Contract set in
        ' LoadContracts.
        Dim c = CType(sender.ParentRow.Tag, Contract)
        Dim form As New frmContractTypeCredit
        If form.EditContract(c) Then
            LoadContracts()
        End If
    End Sub

    Private c_loading As Boolean = True
    Private Sub chkActiveOnly_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkActiveOnly.CheckedChanged
        If c_loading Then Exit Sub

        LoadContracts()

    End Sub

End Class
