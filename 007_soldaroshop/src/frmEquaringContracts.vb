' Shows the equaring contracts from a database query in a grid, in one of two modes.
' SelectContract opens the form as a picker that returns the double-clicked contract.
' ShowContracts opens it for browsing, where a double-click edits the contract instead. LoadItems
' rebuilds the grid each time, applying the search condition that btnSearch stores in c_filter,
' and runs again after any add or edit the editor reports as successful.
Imports Xceed.Grid
Imports soldaro.services
Imports lordetra.ui

Public Class frmEquaringContracts
    Private c_selected As Contract
    ''' <summary>
    ''' Only SelectContract sets this to True, and EditOrSelect reads it to choose between returning
    ''' the row and editing it.
    ''' </summary>
    Private c_selection As Boolean = False
    ''' <summary>
    ''' The array reference is read-only, but btnSearch overwrites its single element with the
    ''' current search condition.
    ''' </summary>
    Private ReadOnly c_filter As String() = {""}

    Public Function SelectContract() As Contract
        LoadItems()

        c_selection = True

        ' Only EditOrSelect sets DialogResult to OK, so closing by the Close button returns
        ' Nothing.
        If Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return c_selected
        Else
            Return Nothing
        End If

    End Function

    Public Sub ShowContracts()
        Me.LoadItems()
        Me.ShowDialog(UI.PrimaryWindow)
    End Sub

    Private Sub LoadItems()
        Dim rdr As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[shop_ContractsEquaring] " & mdlSQL.GetFilter(c_filter) & " order by contTitle", False, Nothing)

        ' Clearing first keeps a refresh or reload from duplicating rows.
        grdItems.DataRows.Clear()

        Dim fullname As String = ""
        Dim v_row As DataRow
        Dim c As Contract

        Try
        Do While rdr.Read
            v_row = grdItems.DataRows.AddNew

            c = New Contract(rdr)

            ' EditOrSelect later recovers the Contract from the clicked cell's parent row through
            ' this Tag.
            v_row.Tag = c

            v_row.Cells.Item("itmBank").Value = CStr(rdr.Item("clName"))
            v_row.Cells.Item("itmTitle").Value = CStr(rdr.Item("contTitle"))
            v_row.Cells.Item("itmComission").Value = CDbl(c.GetEx("comission", 0))
            v_row.Cells.Item("itmOffset").Value = CInt(c.GetEx("payoffset", 0))
            v_row.Cells.Item("itmDate").Value = c.Date
            v_row.Cells.Item("itmEnd").Value = c.EndDate
            ' Date.MinValue counts as no end date, so a contract that ended yesterday is greyed
            ' while one without an end date is not.
            If c.EndDate <> Date.MinValue AndAlso c.EndDate < Today Then
                v_row.ForeColor = Color.Gray
            End If
            v_row.Cells.Item("itmFirm").Value = CStr(rdr.Item("orgName"))
            v_row.Cells.Item("itmRS").Value = CStr(rdr.Item("rsName"))
            v_row.Cells.Item("itmRSBank").Value = CStr(rdr.Item("bnkName"))
            v_row.EndEdit()

        Loop

        Finally
            ' The reader is closed even if a conversion in the loop throws.
            rdr.Close()
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frm As New frmContractTypeCards
        ' A new contract with id 0 and the Cards type goes to the card editor, and the grid
        ' reloads only if the editor returns True.
        Dim c As New Contract(0, Nothing)
        c.Type = Contract.Types.Cards

        If frm.EditContract(c) Then
            LoadItems()
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Me.LoadItems()
    End Sub

    Private Sub EditOrSelect(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column18.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column1.DoubleClick
        ' Late-bound access that relies on the double-clicked cell's parent row carrying the
        ' Contract set in LoadItems.
        Dim c As Contract = sender.ParentRow.Tag

        If c_selection Then
            c_selected = c
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            Dim frm As New frmContractTypeCards

            If frm.EditContract(c) Then
                LoadItems()
            End If
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        If txtSearch.Text = "" Then
            c_filter(0) = ""
        Else
            ' The search text is matched against contTitle only.
            c_filter(0) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "contTitle")
        End If

        Me.LoadItems()
    End Sub


End Class
