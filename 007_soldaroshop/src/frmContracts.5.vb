' Event handlers for the contracts form. Double-clicking grid cells opens a contract's editor, its
' internal balance movements or its attachments. Toolbar buttons open related journals and
' reports, or run bulk UPDATE statements on [dbo].[Contract] for the selected rows. Filter
' conditions collect in the shared c_filter array: slot 1 is set from the type tree and slot 8
' from the filter row, and services.GetFilter merges them for reports. After each Execute, the
' data-changing handlers check Program.Session.LastException and call LoadContracts only when no
' exception was recorded.
Imports System.Data.SqlClient
Imports DevExpress.Utils.CommonDialogs
Imports soldaro.exceed
Imports soldaro.pos
Imports lordetra.ui

Partial Public Class frmContracts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tag for a tree node that stands for a group of contract types rather than one type; its
    ''' Title is compared with ContractType.Group when building the filter, and ToString returns the
    ''' same title.
    ''' </summary>
    Private Class GroupEntry
        Private ReadOnly c_title As String = ""
        Public Sub New(title As String)
            c_title = title
        End Sub
        Public ReadOnly Property Title() As String
            Get
                Return c_title
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return c_title
        End Function
    End Class

    ''' <summary>
    ''' The row's Tag is passed as the contract ID; sender is late-bound, so ParentRow is resolved
    ''' at run time.
    ''' </summary>
    Private Sub ShowReal(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column115.DoubleClick
        Dim frmItem As New frmContractInternalBalance
        With frmItem
            frmItem.ShowMovings(sender.ParentRow.Tag)
        End With
    End Sub
    ''' <summary>
    ''' Reads the contract ID from the row's itmID cell. When the contract's type definition
    ''' disallows configuration, the user gets an alert and nothing is opened.
    ''' </summary>
    Private Sub Edit(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column116.DoubleClick, celldataRowTemplate1Column110.DoubleClick, celldataRowTemplate1Column112.DoubleClick
        Dim itm As New Contract(CInt(sender.ParentRow.Cells("itmID").Value)),
            definition As ContractType = itm.GetDefinition
        If Not definition.CanConfig Then
            UI.Alert("Данный договор редактировать запрещено")
            Return
        End If
        If definition.Config(Nothing, itm) Then
        End If
    End Sub

    Private Sub treeModes_MouseClick(sender As Object, e As MouseEventArgs) Handles treeModes.MouseClick
        ' GetNodeAt returns Nothing when the click lands outside any node; that case clears the
        ' type condition and reloads all types.
        Dim node As TreeNode = treeModes.GetNodeAt(e.X, e.Y)
        ' The type column is shown by default and hidden only when a single type is chosen, since
        ' every listed row then shares that type.
        itmType.Visible = True
        If node IsNot Nothing Then
            ' Ignores clicks on nodes while c_loading is set; clicks on empty space still reload.
            If c_loading Then Return
            If TypeOf node.Tag Is ContractType Then
                c_filter(1) = "[contType] = " & CType(node.Tag, ContractType).ID
                itmType.Visible = False
                LoadContracts()
            ElseIf (TypeOf node.Tag Is GroupEntry) Then
                Dim g As String = ""

                ' Collects the IDs of every type in the clicked group, e.g. types 3 and 7 give
                ' "contType in (3,7)"; a group with no types leaves slot 1 empty, so no type
                ' restriction applies.
                For Each t In (From i As ContractType In Program.ContractTypes Where i.Group = node.Tag.Title)
                    g &= If(g = "", "", ",") & t.ID
                Next
                If g = "" Then
                    c_filter(1) = ""
                Else
                    c_filter(1) = "contType in (" & g & ")"
                End If
                LoadContracts()
            End If
        Else
            c_filter(1) = ""
            LoadContracts()
        End If
    End Sub

    Private Sub btnCloseContract_Click(sender As Object, e As EventArgs) Handles btnCloseContract.Click
        ' SelectedRows can contain non-data rows, which are skipped. The loop stops at the first
        ' dialog that returns False, so later selected contracts are left untouched.
        For Each d As Object In grdItems.SelectedRows
            If TypeOf d Is Xceed.Grid.DataRow Then
                Dim cont As New Contract(CInt(d.Tag)), dlg As New frmContractClose
                If Not dlg.CloseContract(cont) Then
                    Exit For
                End If
            End If
        Next

    End Sub

    Private Sub mnuChangeType_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles mnuChangeType.DropDownItemClicked
        Dim ids As String = ""
        ' IDs come from each data row's itmID cell and are joined with commas, e.g. "12,15";
        ' nothing is sent when no data row is selected.
        For Each r As Object In grdItems.SelectedRows
            If TypeOf r Is Xceed.Grid.DataRow Then
                ids &= (If(ids = "", "", ",")) & CType(r, Xceed.Grid.DataRow).Cells("itmID").Value
            End If
        Next
        If ids = "" Then Return
        ' The clicked menu item's Tag is read late-bound for its ID, which becomes the new
        ' contType of all selected contracts.
        Program.Session.Execute("update [dbo].[Contract] set [contType] = " & e.ClickedItem.Tag.ID & " where contID in (" & ids & ")")
        If Program.Session.LastException IsNot Nothing Then
            UI.Error("Не удалось сменить тип догвора из-за ошибки. " & Program.Session.LastException.Message)
        Else
            LoadContracts()
        End If
    End Sub

    Private Sub btnBalanceMove_Click(sender As Object, e As EventArgs) Handles btnBalanceMove.Click
        ' The grid is reloaded only when MoveBalance reports True.
        Dim itm As Contract = GetContextedContract()
        Dim frm As New frmContractBalanceMove()
        If frm.MoveBalance(itm.ID) Then
            LoadContracts()
        End If
    End Sub

    Private Sub btnDocuments_Click(sender As Object, e As EventArgs) Handles btnDocuments.Click
        Dim itm As Contract = GetContextedContract()
        Dim frmJournal As New frmOrderDocuments()
        ' The journal opens non-modally as an MDI child of the primary window, filtered to this
        ' contract.
        With frmJournal
            .SetContract(itm.ID)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
            .Activate()
        End With

    End Sub

    Private Sub btnReturnsPerCont_Click(sender As Object, e As EventArgs) Handles btnReturnsPerCont.Click
        Dim itm As Contract = GetContextedContract()
        Dim frmJournal As New frmWareIOJournalClientReturns()
        With frmJournal
            .SetContract(itm.ID)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
            .Activate()
        End With
    End Sub

    Private Sub btnPrintreestrGraph_Click(sender As Object, e As EventArgs) Handles btnPrintreestrGraph.Click
        Dim frm = New soldaro.services.Reporting.frmReport
        With frm
            .LoadReport(".\reports\repContractsStateGraphic.rpt", Program.Session)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With

    End Sub

    Private Sub btnReestBalances_Click(sender As Object, e As EventArgs) Handles btnReestBalances.Click
        Dim frm As New soldaro.services.Reporting.frmReport
        Dim params As New Collection
        ' The report receives the chosen day and the same combined filter as the grid, so it
        ' covers the listed contracts.
        params.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("day", calBalancesPer.Value))
        params.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("filter", services.GetFilter(c_filter)))
        With frm
            .LoadReport(".\reports\repContractsStateDayBalance.rpt", Program.Session, params)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub calBalancesPer_ValueChanged(sender As Object, e As EventArgs) Handles calBalancesPer.ValueChanged
        If c_loading Then Return
        ' A date change reloads only when slot 0 or slot 1 of the filter holds a condition.
        If c_filter(0) <> "" Or c_filter(1) <> "" Then
            LoadContracts()
        End If
    End Sub

    Private Sub c_filterrow_FilterUpdated(sender As FilterRow) Handles c_filterrow.FilterUpdated
        ' The filter row owns slot 8; every change replaces it and reloads.
        c_filter(8) = c_filterrow.GetCurrentFilter
        LoadContracts()
    End Sub

    Private Sub btnOborots_Click(sender As Object, e As EventArgs) Handles btnOborots.Click
        With New frmContractsOborots
            ' SetFilter runs before GetFilter so the printed turnover uses up-to-date filter
            ' slots.
            SetFilter()
            .Print(services.GetFilter(c_filter))
        End With
    End Sub

    Private Sub btnAssignManager_Click(sender As Object, e As EventArgs) Handles btnAssignManager.Click
        Dim ids = GetSelectedIDS()
        If ids = "" Then Return
        If UI.Question("Вы действительно хотите сменить привязку выбранных договоров?") Then
            ' Cancelling the manager picker returns Nothing and aborts without touching the data.
            Dim s = New frmManagerSelect().SelectManager()
            If s Is Nothing Then Return
            Program.Session.Execute("update [dbo].[Contract] set [contManager] = " & s.ID & " WHERE [contID] in (" & ids & ")")
            If Program.Session.LastException Is Nothing Then
                LoadContracts()
            Else
                UI.Error(Program.Session.LastException)
            End If
        End If
    End Sub

    Private Sub EditAttach(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column125.DoubleClick
        ' Attachments are stored under the contract's GUID with container kind 3; Open is followed
        ' by storing the resulting file count on the contract.
        Dim itm As New Contract(CInt(sender.ParentRow.Tag)),
            c As New soldaro.store.FileContainer(itm.GUID, 3)
        c.Open()
        ' The cell icon changes only when SetFilesCount returns True: the attach image for one or
        ' more files, otherwise none.
        If itm.SetFilesCount(c.Files.Count) Then
            If c.Files.Count > 0 Then
                sender.Value = My.Resources.attach
            Else
                sender.Value = Nothing
            End If
        End If
    End Sub

    Private Sub btnOpenContract_Click(sender As Object, e As EventArgs) Handles btnOpenContract.Click
        Dim ids As String = ""
        For Each d As Object In grdItems.SelectedRows
            If TypeOf d Is Xceed.Grid.DataRow Then
                ' Unlike the type change, IDs here are taken from each row's Tag.
                ids &= (If(ids = "", "", ",")) & d.tag
            End If
        Next
        If ids = "" Then Return
        ' Reopening needs the cont_openclosed right to return "True"; the listed IDs go into the
        ' right's description text.
        If Rights.GetRight("cont_openclosed", New String() {"True"}, "открыть договора №" & ids) = "True" Then
            If UI.Question("Вы действительно хотите отменить закрытие договора?") Then
                ' The contClosed condition limits the update to contracts that are actually
                ' closed.
                Program.Session.Execute($"update [dbo].[Contract] set contClosed = null where contID in ({ids}) and contClosed is not null")
                If Program.Session.LastException Is Nothing Then
                    LoadContracts()
                Else
                    UI.Error(Program.Session.LastException)
                End If
            End If

        End If
    End Sub

    Private Sub btnClientCompareActs_Click(sender As Object, e As EventArgs) Handles btnClientCompareActs.Click
        Dim itm As Contract = GetContextedContract()
        Dim frmActs As New frmClientCompareActs()
        ' Shows only acts that have at least one entry referring to this contract.
        frmActs.ShowByCondition($"actID in (select [cceAct] from [dbo].[ClientCompareActEntry] where [cceContract] = {itm.ID})")
    End Sub

    Private Sub btn_Click(sender As Object, e As EventArgs) Handles btn.Click
        ' Same movement view as the cell double-click, but for the contract the context menu was
        ' opened on.
        Dim vItem As Contract = GetContextedContract()
        Dim frmItem As New frmContractInternalBalance
        With frmItem
            frmItem.ShowMovings(vItem.ID)
        End With
    End Sub

    'групповая смена отдела
    Private Sub ChangeSelectedDevision(sender As Object, e As ToolStripItemClickedEventArgs)
        ' A menu item whose Tag is Nothing writes NULL, removing the department assignment from
        ' the selected contracts.
        Dim ids As String = GetSelectedIDS()
        If ids = "" Then Return
        If UI.Question("Вы действительно хотите сменить привязку выбранных договоров?") Then
            Dim d As Devision = e.ClickedItem.Tag
            Program.Session.Execute("update [dbo].[Contract] set [contAssign] = " & If(d Is Nothing, "NULL", d.ID) & " WHERE [contID] in (" & ids & ")")
            If Program.Session.LastException Is Nothing Then
                LoadContracts()
            Else
                UI.Error(Program.Session.LastException)
            End If
        End If
    End Sub

End Class
