Imports soldaro.pos.Rights
Imports soldaro.services

Public Class frmSelectContract
    ''' <summary>
    ''' Holds the WHERE conditions passed to mdlSQL.GetFilter, one per slot: 0 is the caller's
    ''' condition, 1 the search text, 2 the client types, 3 the contract types, 4 the assignment
    ''' rule and 5 keeps only rows whose contClosed is null. Slots keep their values between calls
    ''' on the same form.
    ''' </summary>
    Private ReadOnly c_filter() As String = {"", "", "", "", "", "[contClosed] is null"}
    Private c_selected As Contract
    ''' <summary>
    ''' Fills slot 0. It applies to later loads even when NoFilters is set.
    ''' </summary>
    Public Sub SetCondition(con As String)
        c_filter(0) = con
    End Sub
    Public Property NoFilters As Boolean = False
    Public Property ByAssign As Boolean = False
    Public Function SelectContract() As Contract
        ' NoFilters skips only slots 2 to 4. The caller, search and open-contract conditions still
        ' apply.
        If Not NoFilters Then
            c_filter(2) = "clType in (" & ClientType.GetVisibleTypes() & ")"
            c_filter(3) = "contType in (" & ContractType.GetVisibleTypes() & ")"
            ' The right "cont_defassign" picks the assignment scope. "dev" matches the current
            ' division, "wh" matches its warehouse or any division tied to that warehouse, and
            ' "any" adds no condition. Any other value gives "1=2", so no rows are found.
            If ByAssign Then
                Select Case GetRight("cont_defassign")
                    Case "dev"
                        c_filter(4) = "(contAssign is not null and contAssign = " & DevisionServices.CurrentDevision.ID & ")"
                    Case "wh"
                        c_filter(4) = "(contAssign is not null and (contAssign = " & DevisionServices.CurrentDevision.Warehouse & " or contAssign in (select otdID from [dbo].[Devision] where otdWarehouse = " & DevisionServices.CurrentDevision.Warehouse & ")))"
                    Case "any"
                        c_filter(4) = ""
                    Case Else
                        c_filter(4) = "1=2"
                End Select
            End If
        End If
        ' The grid stays empty until the user presses Enter in the search box, because only that
        ' handler calls LoadItems.
        txtSearch.Focus()
        ' Only SelectIT sets DialogResult to OK. Closing the form any other way returns Nothing.
        If ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK Then
            Return c_selected
        End If
        Return Nothing
    End Function
    Private Sub LoadItems()
        Dim reader As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[shop_Contracts]
                                                                        left outer join [dbo].[shop_ContractBalance] on [pioContract] = contID 
                                                                        left outer join [dbo].[contract_InternalBalance] on [iioContract] = contID " & mdlSQL.GetFilter(c_filter), False, Nothing)
        grdItems.BeginInit()
        Try
        grdItems.DataRows.Clear()
        While reader.Read()
            Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            row.Cells("itmContract").Value = CInt(reader("contID"))
            row.Cells("itmDate").Value = CDate(reader("contDate"))
            row.Cells("itmNumber").Value = CStr(reader("contTitle"))
            ' The contract type is looked up in Program.ContractTypes. It supplies the display
            ' name and decides whether the internal balance column is filled.
            Dim ty As ContractType = Program.ContractTypes(CStr(reader("contType")))
            row.Cells("itmType").Value = ty.Name

            row.Cells("itmClient").Value = CStr(reader("clName"))
            row.Cells("itmINN").Value = CStr(reader("clINN"))
            row.Cells("clKPP").Value = CStr(reader("clKPP"))
            row.Cells("itmOrg").Value = CStr(reader("orgName"))

            ' A null or zero balance leaves the cell blank. A negative value, such as -150.5, is
            ' shown in orange-red.
            If Not IsDBNull(reader("pioBalance")) AndAlso reader("pioBalance") <> 0 Then
                With row.Cells("itmBalance")
                    .Value = CDbl(reader("pioBalance"))
                    If .Value < 0 Then .ForeColor = Color.OrangeRed
                End With
            End If
            If ty.CanInternalBalance Then
                If Not IsDBNull(reader("iioSumm")) AndAlso reader("iioSumm") <> 0 Then
                    With row.Cells("itmInternal")
                        .Value = CDbl(reader("iioSumm"))
                        If .Value < 0 Then .ForeColor = Color.OrangeRed
                    End With
                End If
            End If
            ' A contPayMode of 1 is labelled as deferred payment. Every other value is labelled as
            ' prepayment.
            row.Cells("itmMode").Value = If(reader("contPayMode") = 1, "Отсрочка", "Предоплата")
            row.EndEdit()
        End While
        Finally
            ' Runs even if a read or cast throws, so the reader is closed and the BeginInit call
            ' is matched.
            reader.Close()
            grdItems.EndInit()
        End Try
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            ' An empty box clears the search slot, so pressing Enter reloads the list with only
            ' the other conditions.
            If txtSearch.Text = "" Then
                c_filter(1) = ""
            Else
                c_filter(1) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "contID,clName,clINN,contTitle,[clOGRN],[contInNumber]")
            End If
            LoadItems()
        End If
    End Sub

    Private Sub SelectIT(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column14.DoubleClick
        ' Only the contract ID is read from the clicked row's itmContract cell. The Contract is
        ' built from that ID.
        c_selected = New Contract(CInt(sender.ParentRow.Cells("itmContract").Value), Nothing)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
