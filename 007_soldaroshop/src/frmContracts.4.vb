' Shows a journal of contracts in a grid. Each row comes from one SQL query that joins a contract
' with its money-movement totals up to a chosen cut-off day, and cells are coloured when debt,
' limits or inactivity pass fixed thresholds. Three things feed the WHERE clause that
' mdlSQL.GetFilter builds from c_filter: the search box, the active-only checkbox and the column
' filter row. Right-clicking stores the clicked cell or grid in ctxContract.Tag, and every context
' action gets the contract from that object's parent row Tag. Actions that change data reload the
' grid only when Program.Session.LastException is Nothing afterwards.
Imports Xceed.Grid
Imports DevExpress.XtraGrid
Imports lordetra.ui
Imports lordetra.ui.UI
Imports soldaro.services
Imports soldaro.exceed
Imports soldaro.pos

Partial Public Class frmContracts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the whole grid from one query. SetFilter runs before the SQL text is put together,
    ''' and the last part of that text reads c_filter through mdlSQL.GetFilter.
    ''' </summary>
    Private Sub LoadContracts()
        SetFilter()

        ' The cut-off is the end of the picked day, so every movement made on that day is counted.
        Dim pDate As String = "'" + calBalancesPer.Value.ToShortDateString + " 23:59:59'"
        ' With the date picker unchecked, the cut-off falls back to the end of today.
        If Not calBalancesPer.Checked Then pDate = String.Format("'{0} 23:59:59'", Today.ToShortDateString)
        ' The balance total sums by pioDate and the current total sums by pioPayDate, both up to
        ' and including @day and only for pioState = 1. The internal total counts only rows
        ' strictly before @day. Left joins keep contracts that have no movements, and their totals
        ' come back as NULL, which the loop checks with IsDBNull.
        Dim Sql As String = "declare @day datetime = " + pDate + vbCrLf +
                            "select *, isnull([iioSumm],0) as [iioSumm]      from dbo.shop_Contracts WITH (NOLOCK) " + vbCrLf +
                            "left outer join (" + vbCrLf +
                                        vbTab + "select pioContract, sum(pioSum) as [pioBalance] from MoneyIO with (nolock) where pioDate <= @day and pioState = 1 group by pioContract" + vbCrLf +
                                    ") balance on balance.pioContract = contID" + vbCrLf +
                            "left outer join (" + vbCrLf +
                                        vbTab + "select pioContract as [cubContract], sum(pioSum) as [cubBalance] from MoneyIO with (nolock) where pioPayDate <= @day and pioState = 1 group by pioContract" + vbCrLf +
                                    ") cub on cub.cubContract = contID" + vbCrLf +
                            vbCrLf +
                            "left outer join (" + vbCrLf +
                                        vbTab + "select iioContract, sum(iioSumm) as [iioSumm] from MoneyIOInternal where iioDate < @day group by iioContract " + vbCrLf +
                                    ") internal on internal.iioContract = contID" + vbCrLf +
                            vbCrLf +
                            "left outer join dbo.shop_contractLastMoneyIOMinus on [minusContract] = contID " + vbCrLf +
                             "left outer join dbo.shop_contractLastMoneyIOplus on [plusContract] = contID" + vbCrLf +
                             mdlSQL.GetFilter(c_filter) + " order by contID"

        ' If the reader is Nothing, the method returns and the grid keeps its old rows.
        Dim rs As SessionReader = Program.Session.ExecuteReader(Sql, False, Nothing)
        If rs Is Nothing Then Exit Sub
        ' BeginInit and EndInit wrap the clear and the refill, so the grid is updated as one
        ' batch.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()

        Do While rs.Read
            Dim dr As DataRow = grdItems.DataRows.AddNew
            ' The row Tag holds contID. GetContextedContract, ShowDetails and GetSelectedIDS all
            ' read the contract from it.
            dr.Tag = rs("contID")
            dr.Cells("itmID").Value = CInt(rs("contID"))
            dr.Cells("intInNum").Value = CStr(rs("contInNumber"))
            dr.Cells("itmDate").Value = CDate(rs("contDate"))
            dr.Cells("contTitle").Value = CStr(rs("contTitle"))
            ' The attachment icon is set only when contFiles is positive.
            If rs("contFiles") > 0 Then dr.Cells("itmAtt").Value = My.Resources.attach
            ' The assignment comes from the first of these that is not null: the warehouse short
            ' name, then the warehouse name with the department, and otherwise the literal
            ' "Общий".
            If Not IsDBNull(rs("whShotName")) Then
                dr.Cells("itmAssign").Value = CStr(rs("whShotName"))
            ElseIf Not IsDBNull(rs("otdName")) Then
                dr.Cells("itmAssign").Value = CStr(rs("devWhName") & " / " & rs("otdName"))
            Else
                dr.Cells("itmAssign").Value = "Общий"
            End If
            If Not IsDBNull(rs("workerName")) Then dr.Cells("contManager").Value = CStr(rs("workerName"))

            dr.Cells("itmType").Value = CStr(rs("typeName"))
            dr.Cells("itmOrg").Value = CStr(rs("orgName"))
            dr.Cells("itmAuthor").Value = CStr(rs("mngName"))
            dr.Cells("itmOutputed").Value = Not IsDBNull(rs("contOutputed"))
            dr.Cells("itmSigned").Value = Not IsDBNull(rs("contSigned"))

            ' The getter is shown only when it is a different party from the client.
            If Not IsDBNull(rs("getName")) AndAlso rs("contGetter") <> rs("contClient") Then dr.Cells("getName").Value = CStr(rs("getName"))

            If Not IsDBNull(rs("contEndDate")) Then dr.Cells("itmTill").Value = CDate(rs("contEndDate"))
            If Not IsDBNull(rs("contClosed")) Then dr.Cells("itmClosed").Value = CDate(rs("contClosed"))

            ' The contract type is looked up by contType as a string key. Its flags decide whether
            ' the limit columns and the internal-balance column are filled.
            Dim ct As ContractType = CType(Program.ContractTypes(CStr(rs("contType"))), ContractType)
            If ct.UseLimit Then
                dr.Cells("itmLimit").Value = CDbl(rs("contPayDolgLimit"))
                ' Debt is a negative internal sum, so it is negated before comparing, and NULL
                ' counts as 0. For example, iioSumm -1200 with limit 1000 gives 1200 > 1000, so
                ' the limit cell turns khaki.
                If -DatabaseServices.IsNull(rs("iioSumm"), 0) > rs("contPayDolgLimit") Then
                    dr.Cells("itmLimit").BackColor = Color.Khaki
                End If
                If Not IsDBNull(rs("frDate")) Then
                    With dr.Cells("itmFirstOute")
                        ' Shows the days since frDate, and 0 days is left blank. Above 30 days the
                        ' background turns khaki, and from 15 to 30 the text turns orange-red; 20
                        ' days gives orange-red text.
                        .Value = CInt(DateDiff(DateInterval.Day, CDate(rs("frDate")), Now))
                        If .Value = 0 Then
                            .Value = Nothing
                        Else
                            If .Value > 30 Then
                                .BackColor = Color.Khaki
                            ElseIf .Value > 14 Then
                                .ForeColor = Color.OrangeRed
                            End If
                        End If
                    End With
                End If
            End If

            dr.Cells("itmType").Value = ct.Name
            dr.Cells("itmContragent").Value = CStr(rs("clName"))
            dr.Cells("itmINN").Value = CStr(rs("clINN"))
            If Not IsDBNull(rs("pioBalance")) AndAlso rs("pioBalance") <> 0 Then dr.Cells("itmBalance").Value = CDbl(rs("pioBalance"))
            If Not IsDBNull(rs("plusDate")) Then
                With dr.Cells("itmPlus")
                    ' Shows the days since the last plus movement, and a same-day movement is
                    ' shown blank.
                    .Value = CInt(DateDiff(DateInterval.Day, CDate(rs("plusDate")), Today))
                    If .Value = 0 Then .Value = Nothing
                End With
            End If
            If Not IsDBNull(rs("minusDate")) Then
                With dr.Cells("itmMinus")
                    .Value = CInt(DateDiff(DateInterval.Day, CDate(rs("minusDate")), Today))
                    If .Value = 0 Then .Value = Nothing

                    ' The minus cell and the plus cell are both painted orange-red only when the
                    ' last minus is more than 20 days old and the last plus is missing or also
                    ' more than 20 days old. For example, minus 25 days and plus 10 days gives no
                    ' highlight.
                    If .Value > 20 AndAlso (IsDBNull(rs("plusDate")) OrElse DateDiff(DateInterval.Day, CDate(rs("plusDate")), Today) > 20) Then
                        .BackColor = Color.OrangeRed
                        .ForeColor = Color.White
                        Dim prevCell As Cell = .ParentRow.Cells("itmPlus")
                        prevCell.BackColor = Color.OrangeRed
                        prevCell.ForeColor = Color.White
                    End If
                End With
            End If
            If ct.CanInternalBalance Then
                If Not IsDBNull(rs("iioSumm")) Then
                    dr.Cells("itmReal").Value = CDbl(rs("iioSumm"))
                    ' The internal sum turns orange-red when it is below the balance, with NULLs
                    ' taken as 0. For example, 500 against 800 is flagged.
                    If (DatabaseServices.IsNull(rs("iioSumm"), 0) < DatabaseServices.IsNull(rs("pioBalance"), 0)) Then
                        dr.Cells("itmReal").ForeColor = Color.OrangeRed
                    End If
                    ' A zero value is blanked only after the colour check has run.
                    If dr.Cells("itmReal").Value = 0 Then
                        dr.Cells("itmReal").Value = Nothing
                    End If
                End If
            End If
            ' The current balance appears only when it is negative. The filter row therefore
            ' filters on -cubBalance over the range 0 to 10^9.
            If Not IsDBNull(rs("cubBalance")) AndAlso rs("cubBalance") < 0 Then
                dr.Cells("itmCurrent").Value = CDbl(rs("cubBalance"))
                If rs("cubBalance") < 0 Then dr.Cells("itmCurrent").ForeColor = Color.OrangeRed
            End If

            ' Pay mode 1 is shown as deferred payment, and every other value as prepayment.
            dr.Cells("itmPayMode").Value = If(rs("contPayMode") = 1, "Отсрочка", "Предоплата")
            ' A collect value or a day count of zero or less leaves its cell empty.
            If rs("contPayCollect") > 0 Then dr.Cells("itmCollect").Value = CInt(rs("contPayCollect"))
            If rs("contPayDays") > 0 Then dr.Cells("itmPayDays").Value = CInt(rs("contPayDays"))
        Loop

        rs.Close()
        grdItems.EndInit()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Builds the trees and type lists, then enables buttons only when the right's value is exactly
    ''' the string "True".
    ''' </summary>
    Private Sub frmContracts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BuildTypeTree()
        LoadAssigns()
        BuildTypes()

        btnDelete.Enabled = Rights.GetRight("cont_delete") = "True"
        btnAssignManager.Enabled = Rights.GetRight("cont_change_man") = "True"
        btnClientCompareActs.Enabled = Rights.GetRight("compare_journal") = "True"

        TreeViewEx.AttachHighlighter(treeModes)

        ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmBalance,itmCurrent,itmReal")

        ' Each filter field links a grid column to a SQL expression that is used in the WHERE
        ' clause, with fixed bounds on the range fields. The bound for itmFirstOute works out days
        ' on the server with getdate, the same way the client does with DateDiff.
        c_filterrow = New FilterRow(grdItems)
        With c_filterrow
            .BatchBegin()
            .AddDirectInteger("itmID", "contID")
            .AddTextField("intInNum", "[contInNumber]")
            .AddTextField("contTitle", "contTitle")
            .AddTextField("itmOrg", "[orgName]")
            .AddTextField("itmAssign", "isnull(devWhName, whShotName)")
            .AddTextField("contManager", "workerName")
            Dim rfld As FilterRow.DoubleRangeField
            rfld = .AddRangeDouble("itmBalance", "pioBalance")
            rfld.Min = -10 ^ 10
            rfld.Max = 10 ^ 10
            rfld = .AddRangeDouble("itmCurrent", "-cubBalance")
            rfld.Min = 0
            rfld.Max = 10 ^ 9
            rfld = .AddRangeDouble("itmReal", "[iioSumm]")
            rfld.Min = -10 ^ 10
            rfld.Max = 10 ^ 10
            rfld = .AddRangeDouble("itmFirstOute", "datediff(day, [frDate], getdate())")
            rfld.Min = -10 ^ 10
            rfld.Max = 10 ^ 10
            rfld = .AddRangeDouble("itmLimit", "contPayDolgLimit")
            rfld.Min = 0
            rfld.Max = 10 ^ 9
            .AddTextField("itmContragent", "[clName]")
            .AddTextField("getName", "[getName]")
            .AddTextField("itmINN", "[clINN]")
            .AddTextField("itmAuthor", "[mngName]")
            .AddTextField("itmType", "typeName")
            .BatchEnd(False)
        End With

        ' c_loading is cleared last, so checkbox events raised during setup do not start a reload.
        c_loading = False
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadContracts()
    End Sub


    Private Sub chkActiveOnly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkActiveOnly.CheckedChanged
        ' The closed-date column is hidden while only active contracts are shown. This happens
        ' even during loading, before the early exit.
        itmClosed.Visible = Not chkActiveOnly.Checked
        If c_loading Then Exit Sub
        ' Slot 2 of c_filter holds the active-only condition, and an empty string turns it off.
        c_filter(2) = If(chkActiveOnly.Checked, "[contClosed] is null", "")
        LoadContracts()
    End Sub

    ''' <summary>
    ''' Opens the context menu on a right-click. When the sender is a cell, subtracting the mouse
    ''' offsets and adding the row height puts the menu at the bottom-left corner of the row. The
    ''' sender is kept in Tag for GetContextedContract.
    ''' </summary>
    Private Sub ShowContext(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdItems.MouseUp, celldataRowTemplate1Column1.MouseUp, celldataRowTemplate1Column11.MouseUp, celldataRowTemplate1Column12.MouseUp, celldataRowTemplate1Column14.MouseUp, celldataRowTemplate1Column15.MouseUp, celldataRowTemplate1Column16.MouseUp, celldataRowTemplate1Column110.MouseUp, celldataRowTemplate1Column112.MouseUp, celldataRowTemplate1Column114.MouseUp, celldataRowTemplate1Column116.MouseUp, celldataRowTemplate1Column124.MouseUp, celldataRowTemplate1Column125.MouseUp, celldataRowTemplate1Column126.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim po As Point = Cursor.Position
            If TypeOf sender Is Cell Then
                po.X = po.X - e.X
                po.Y = po.Y - (e.Y - CType(sender, Cell).ParentRow.Height)
            End If
            With ctxContract
                .Tag = sender
                .Show(po)
            End With
        End If
    End Sub

    Private Function GetContextedContract() As Contract
        ' Builds a Contract from the contID in the Tag of the row that owns the right-clicked
        ' cell.
        Return New Contract(CInt(ctxContract.Tag.ParentRow.Tag), Nothing)
    End Function

    Private Sub btnPrintForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintForm.Click
        Dim c As Contract = GetContextedContract()
        Dim ct As ContractType = c.GetDefinition
        ' Nothing is shown if PrePrint returns False or LoadReport returns Nothing.
        If ct.PrePrint(c) Then
            Dim rf As Reporting.frmReport = ct.LoadReport(c)
            If rf Is Nothing Then Exit Sub
            With rf
                .MdiParent = soldaro.pos.Program.PrimaryWindow
                .Show()
                .Activate()
            End With
        End If
    End Sub

    Private Sub btnCompareAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuhBalance.Click
        Dim c As Contract = GetContextedContract()
        Dim p As New frmContractDetails()
        With p
            .ShowMovings(c)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Dim cnt As Contract = GetContextedContract()
        Dim ct As ContractType = cnt.GetDefinition()
        ' The grid reloads only when Config reports a change. Types that do not allow
        ' configuration only show an alert.
        If ct.CanConfig Then
            If ct.Config(Nothing, cnt) Then LoadContracts()
        Else
            Alert("Данный договор редактировать запрещено", Nothing)
        End If
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Marking the key as handled stops Enter from reaching the text box, and the search runs
        ' through the button instead.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Opens the orders journal limited to this contract. Columns that would repeat the same value
    ''' on every row are hidden, and the order-type restriction is lifted only for users with the
    ''' right.
    ''' </summary>
    Private Sub btnRealisations_Click(sender As Object, e As EventArgs) Handles btnRealisations.Click
        Dim cnt As Contract = GetContextedContract()
        Dim w As New frmOrdersJournal
        With w
            .ClearFilters()
            .itmContract.Visible = False
            .itmType.Visible = False
            .itmClient.Visible = False
            .itmGet.Visible = False
            .IgnoreOrderTypes = Rights.GetRight("ord_access_fulfromcont") = "True"
            .SetCondition("ordContract = " & cnt.ID)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
            .Activate()
        End With
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim s As String = ""
        ' Only DataRow items are used. Their itmID values are joined with commas to form the IN
        ' list.
        For Each c As Object In grdItems.SelectedRows
            If TypeOf c Is DataRow Then s &= If(s = "", "", ",") & c.Cells("itmID").Value
        Next
        If s = "" Then Exit Sub
        If Not Question("Вы действительно хотите удалить выбранные договора?", Nothing) Then Exit Sub
        Program.Session.Execute("delete from [dbo].[Contract] where contID in (" & s & ")", False, Nothing)
        ' Errors are reported through LastException instead of being thrown, so it is checked
        ' right after Execute. On error the grid is not reloaded.
        If Not Program.Session.LastException Is Nothing Then
            UI.Error("Не удалось удалить все выбранные договора из-за ошибки. " & Program.Session.LastException.Message, Nothing) : Exit Sub
        End If
        LoadContracts()
    End Sub

    ''' <summary>
    ''' Double-clicking either of the two balance columns opens the movements for that row's
    ''' contract.
    ''' </summary>
    Private Sub ShowDetails(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column18.DoubleClick, celldataRowTemplate1Column19.DoubleClick
        Dim cnt As New Contract(CInt(sender.ParentRow.Tag), Nothing)
        Dim p As New frmContractDetails()
        With p
            .ShowMovings(cnt)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With

    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' Slot 0 of c_filter holds the search condition over the ID, client name, INN,
        ' organisation, title and internal number.
        c_filter(0) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "contID,[clName],[clINN],[orgName],[contTitle],[contInNumber]")
        LoadContracts()
    End Sub

    Private Function GetSelectedIDS() As String
        Dim s As String = ""
        For Each dr As Object In grdItems.SelectedRows
            ' Reads the row Tag instead of the itmID cell; both hold contID.
            If TypeOf dr Is DataRow Then s &= If(s = "", "", ",") & dr.Tag
        Next
        Return s
    End Function

    Private Sub mnuMoveTo_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles mnuMoveTo.DropDownItemClicked
        Dim ids As String = GetSelectedIDS()
        If ids = "" Then Exit Sub
        If Not Question("Вы действительно хотите сменить привязку выбранных договоров?", Nothing) Then Exit Sub

        ' The clicked menu item carries the target warehouse in its Tag. Nothing writes NULL,
        ' which shows as "Общий" after the reload.
        Dim to_wh As Warehouse = CType(e.ClickedItem.Tag, Warehouse)
        Program.Session.Execute("update [dbo].[Contract] set [contAssign] = " & If(to_wh Is Nothing, "NULL", to_wh.ID) & " WHERE [contID] in (" & ids & ")", False, Nothing)
        If Program.Session.LastException Is Nothing Then
            LoadContracts()
        Else
            UI.Error(Program.Session.LastException.Message, Nothing)
        End If
    End Sub

    Private Sub btnCreateRealisation_Click(sender As Object, e As EventArgs) Handles btnCreateRealisation.Click
        Dim cnt As Contract = GetContextedContract()
        Dim ct As ContractType = cnt.GetDefinition()
        ' Only contracts whose type is marked for realisation can start an order here.
        If ct.ContractApplication <> ContractType.ContractApplications.caRealisation Then
            Warning("Функция доступна только для договоров реализации", Nothing) : Exit Sub
        End If
        Dim ot As OrderType = Program.OrderTypes(CStr(0))
        ' ID 0 makes a new order that copies the contract, client and getter. It is opened only if
        ' Save succeeds.
        Dim ord As New Order(0, Nothing)
        With ord
            .Type = Order.OrderType.standart
            .Date = Now
            .Contract = cnt.ID
            .Client = cnt.Client
            .Getter = cnt.Getter
            If .Save(Nothing) Then .OpenMe()
        End With
    End Sub

    Private Sub btnReLink_Click(sender As Object, e As EventArgs) Handles btnReLink.Click
        ' The user confirms before choosing the target. If the selection dialog returns Nothing,
        ' nothing is executed.
        If Not UI.QuestionImportant("Вы действительно хотите переместить все движения по договору на другой? Операцию невозможно отменить!", Nothing) Then Exit Sub

        Dim ct_to As Contract = New frmSelectContract().SelectContract()
        Dim ct_from As Contract = GetContextedContract()
        If ct_to Is Nothing Then Exit Sub
        ' The contract_redirect procedure gets the source ID first and the target ID second.
        Program.Session.Execute("exec contract_redirect " & ct_from.ID & ", " & ct_to.ID, False, Nothing)
        If Program.Session.LastException Is Nothing Then
            UI.Alert("Все движения успешно перенесены на выбранный договор.", Nothing) : LoadContracts()
        Else
            UI.Error("Ошибка переноса: " & Program.Session.LastException.Message, Nothing)
        End If
    End Sub

    Private Sub ctxContract_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ctxContract.Opening
        ' Rights are checked every time the menu opens, so a change of rights takes effect without
        ' reopening the form.
        btnReLink.Enabled = Rights.GetRight("contract_relink") = "True"
        btnBalanceMove.Enabled = Rights.GetRight("cont_balancemove") = "True"
    End Sub

End Class
