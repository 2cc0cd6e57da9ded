' Shows counterparties with their balances in a grid and lets the user filter them, drill into
' their contracts and act on them through context menus. The query's WHERE clause is built from
' the six slots of c_filter: each filter control writes its own slot and then calls LoadItems,
' which re-reads client_Journal and rebuilds the grid. Expanding a client row runs a second query
' that fills the detail grid with that client's contracts. Context menus store the clicked row in
' their Tag, and their handlers read the client id from ctxClient.Tag.Tag or the contract id from
' the contID cell of ctxContract.Tag. The c_loading flag blocks reloads while the Load handler
' fills the combo box and menus.
Imports System.ComponentModel
Imports Xceed.Grid
Imports lordetra.ui
Imports soldaro.services

Public Class frmClientsBalances
#Region "Поля"
    ''' <summary>
    ''' Slot use: 0 only-with-contracts, 1 text search or duplicate lists, 2 client type, 3 grid
    ''' filter row, 4 active only, 5 check problems. Slot 4 starts with the same condition that
    ''' chkActiveOnly_CheckedChanged writes when the box is checked.
    ''' </summary>
    Private ReadOnly c_filter() As String = {"", _
                                    "", _
                                    "", _
                                    "", "clActive = 1", ""}

    ''' <summary>
    ''' Declared WithEvents so that FilterUpdated reaches c_filterrow_FilterUpdated. It is created
    ''' in the Load handler because it needs the finished grid.
    ''' </summary>
    Private WithEvents c_filterrow As soldaro.exceed.FilterRow

    ''' <summary>
    ''' Stays True until the Load handler ends, so that setting cmbType.SelectedIndex and other
    ''' control events during setup don't trigger queries.
    ''' </summary>
    Private c_loading As Boolean = True

    Private ReadOnly img_wrn As Image = My.Resources.bullet_error
#End Region

#Region "Формы"
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
#End Region

#Region "Список контрагентов"
    ''' <summary>
    ''' Only slots 0 and 2 are rebuilt from the controls on every load; the other slots keep
    ''' whatever their handlers last wrote. Any selection that is not a ClientType clears the type
    ''' condition.
    ''' </summary>
    Private Sub SetFilters()
        c_filter(0) = If(chkOnlyWithCont.Checked, "clID in (select contClient from Contract)", "")
        If TypeOf (cmbType.SelectedItem) Is ClientType Then
            c_filter(2) = "clType = " & cmbType.SelectedItem.ID
        Else
            c_filter(2) = ""
        End If

    End Sub

    ''' <summary>
    ''' Each row's Tag keeps the client id. The context-menu handlers and the bulk update handlers
    ''' read ids from it, so it must be set for every row.
    ''' </summary>
    Private Sub LoadItems()
        SetFilters()
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from client_Journal " & mdlSQL.GetFilter(c_filter) & " order by clName")
        With grdItems
            ' BeginInit and EndInit bracket the clear-and-refill so the grid is rebuilt as one
            ' update.
            .BeginInit()

            .DataRows.Clear()
            While r.Read
                Dim row As DataRow = .DataRows.AddNew
                row.Tag = r("clID")
                row.Cells("clID").Value = CInt(r("clID"))
                row.Cells("itmName").Value = CStr(r("clName"))
                row.Cells("itmINN").Value = CStr(r("clINN"))
                row.Cells("itmKPP").Value = CStr(r("clKPP"))
                ' For flagged clients the description from ContragentChecker goes both onto the
                ' icon cell and into the itmError column, which chkProblems shows or hides.
                If CBool(r("clCheckProblem")) Then
                    With row.Cells("itmCheck")
                        .Value = img_wrn
                        .ErrorDescription = ContragentChecker.GetDescription(CInt(r("clCheckResult")))
                    End With
                    row.Cells("itmError").Value = row.Cells("itmCheck").ErrorDescription
                End If

                row.Cells("itmPhone").Value = CStr(r("clPhone"))

                ' Null and zero balances leave the cell empty; only non-zero amounts are shown.
                ' For example, -150 is shown in orange-red, 0 stays blank.
                If Not IsDBNull(r("balSumm")) AndAlso r("balSumm") <> 0 Then
                    With row.Cells("itmBalance")
                        .Value = CDbl(r("balSumm"))
                        If .Value < 0 Then .ForeColor = Color.OrangeRed
                    End With

                End If

                If Not IsDBNull(r("contOrders")) AndAlso r("contOrders") <> 0 Then
                    With row.Cells("itmRealBalance")
                        .Value = CDbl(r("contOrders"))
                        If .Value < 0 Then .ForeColor = Color.OrangeRed
                    End With
                End If

                ' Program.ClientTypes is looked up by the type code converted to a string.
                Dim typ As ClientType = Program.ClientTypes(CStr(r("clType")))
                row.Cells("itmType").Value = typ.Name

                row.Cells("itmRegisterd").Value = CDate(r("clRegistred"))
                row.Cells("itmAuthor").Value = CStr(r("mngName"))

                ' Inactive clients stay in the list but are greyed out.
                If Not r("clActive") Then row.ForeColor = Color.Gray

                ' Commits the row added by AddNew.
                row.EndEdit()
            End While
            r.Close()

            .EndInit()
        End With
    End Sub

    ''' <summary>
    ''' Types are sorted by name, and each type object is reused in three places: the change-type
    ''' menu, the filter combo and, only when the user has the "client_&lt;id&gt;_create" right set
    ''' to "True", the Add menu. Handlers later read the type back from Tag.
    ''' </summary>
    Private Sub LoadTypes()
        For Each cti As ClientType In From cti2 As ClientType In Program.ClientTypes Order By cti2.Name
            Me.ctxChangeType.Items.Add(cti.Name).Tag = cti
            Me.cmbType.Items.Add(cti)
            If soldaro.pos.Rights.GetRight("client_" & cti.ID & "_create") = "True" Then
                With Me.mnuAdd.DropDownItems.Add(cti.Name)
                    .Tag = cti
                End With
            End If
        Next

        ' This raises SelectedIndexChanged, which is ignored because c_loading is still True.
        Me.cmbType.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Only contract types for which the user's right reads "Create" are offered. A suffix marks
    ''' the application; for example, a works type named X appears as "X (работы)", and any other
    ''' application gets no suffix.
    ''' </summary>
    Private Sub LoadContracts()
        For Each cti As ContractType In From cti2 As ContractType In Program.ContractTypes Order By cti2.Name
            If pos.Rights.GetRight("contract_" & cti.ID) = "Create" Then
                With Me.mnuCreateContract.DropDownItems.Add(cti.Name)
                    Select Case cti.ContractApplication
                        Case ContractType.ContractApplications.caInvoices : .Text &= " (поступление)"
                        Case ContractType.ContractApplications.caWorks : .Text &= " (работы)"
                        Case ContractType.ContractApplications.caOther : .Text &= " (прочее)"
                    End Select
                    .Tag = cti
                End With
            End If
        Next
    End Sub

    ''' <summary>
    ''' Setup order matters: rights, filter row, menus, summary row, then c_loading is cleared. This
    ''' handler does not query the client list itself.
    ''' </summary>
    Private Sub frmClientsBalances_Load(sender As Object, e As EventArgs) Handles Me.Load
        btnDelete.Enabled = soldaro.pos.Rights.GetRight("client_delete") = "True"

        c_filterrow = New soldaro.exceed.FilterRow(grdItems)
        With c_filterrow
            ' Each call maps a grid column to the SQL column that its filter text is applied to.
            ' The client id column is filtered as an integer.
            .AddDirectInteger("clID", "clID")
            .AddTextField("itmName", "clName")
            .AddTextField("itmINN", "clINN")
            .AddTextField("itmKPP", "clKPP")
            .AddTextField("itmPhone", "clPhone")
        End With


        LoadTypes()
        LoadContracts()

        ' Adds a summary row for the two balance columns.
        ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmBalance, itmRealBalance")

        c_loading = False

    End Sub

    ''' <summary>
    ''' Runs on both collapse and expand; collapsing exits at once. Every expand re-queries the
    ''' contracts of the client whose id is in the parent row's Tag, so the detail always shows
    ''' current data.
    ''' </summary>
    Private Sub ExpandDetail(sender As Object, e As EventArgs) Handles detailGridTemplate1.CollapsedChanged
        With DirectCast(sender, DetailGrid)
            If .Collapsed Then Exit Sub
            ' The left joins keep contracts that have no balance rows. IsNull turns a missing
            ' internal balance into 0, and the non-zero check below then leaves that cell blank.
            Dim r As SessionReader = Program.Session.ExecuteReader("Select *, IsNull(iioSumm, 0) As [ordTotalBalance] from [dbo].[shop_ClientContracts] left outer join [dbo].[shop_ContractBalance] On [pioContract] = contID left outer join [dbo].[contract_InternalBalance] On [iioContract] = contID where [contClient] = " & .ParentDataRow.Tag)

            .DataRows.Clear()
            While r.Read
                Dim row As DataRow = .DataRows.AddNew
                row.Cells("contID").Value = CInt(r("contID"))
                row.Cells("contDate").Value = CDate(r("contDate"))
                row.Cells("contName").Value = CStr(r("contTitle"))
                row.Cells("contInNumber").Value = CStr(r("contInNumber"))

                If Not IsDBNull(r("getName")) Then row.Cells("contGetter").Value = CStr(r("getName"))

                If Not IsDBNull(r("pioBalance")) AndAlso r("pioBalance") <> 0 Then
                    With row.Cells("contBalancce")
                        .Value = CDbl(r("pioBalance"))
                        If .Value < 0 Then .ForeColor = Color.OrangeRed
                    End With
                End If

                If Not IsDBNull(r("ordTotalBalance")) AndAlso r("ordTotalBalance") <> 0 Then
                    With row.Cells("contOrdBalance")
                        .Value = CDbl(r("ordTotalBalance"))
                        If .Value < 0 Then .ForeColor = Color.OrangeRed
                    End With
                End If

                row.Cells("contOrg").Value = CStr(r("orgName"))

                ' Contracts whose end date has passed are greyed out; a null end date means the
                ' contract has no end and keeps the normal colour.
                If Not IsDBNull(r("contEndDate")) AndAlso CDate(r("contEndDate")) < Now Then
                    row.ForeColor = Color.Gray
                End If

                Dim ctyp As ContractType = Program.ContractTypes(CStr(r("contType")))
                row.Cells("conType").Value = ctyp.Name

                row.EndEdit()
            End While
            r.Close()
        End With
    End Sub
#End Region

#Region "Отчеты"
    ''' <summary>
    ''' SetFilters reads this checkbox, so a reload is enough to apply it.
    ''' </summary>
    Private Sub chkOnlyWithCont_CheckedChanged(sender As Object, e As EventArgs) Handles chkOnlyWithCont.CheckedChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    ''' <summary>
    ''' Opens the orders journal limited to the contract in the row's contID cell, inside the main
    ''' MDI window.
    ''' </summary>
    Private Sub ShowOrdsPerContract_Click(sender As Object, e As EventArgs)
        Dim f As New frmOrdersJournal
        With New Contract(CInt(sender.ParentRow.Cells("contID").Value))
            f.SetCondition("ordContract = " & .ID)
        End With

        With f
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub


#End Region

#Region "Создание, изменение"
    ''' <summary>
    ''' Empty text clears slot 1. Otherwise mdlSQL builds one condition that is matched against id,
    ''' name, INN and phone.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        If txtSearch.Text = "" Then
            c_filter(1) = ""
        Else
            c_filter(1) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "clID, clName, clINN, clPhone")
        End If

        LoadItems()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter runs the search. Handled stops the text box from processing the key itself.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' A double-click on any of the four client columns opens the editor for the id in the row's
    ''' Tag. After a successful edit only name, INN and KPP are refreshed in place; other columns
    ''' stay as they are until the next reload.
    ''' </summary>
    Private Sub EditClient(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, _
                                                                     celldataRowTemplate1Column11.DoubleClick, _
                                                                     celldataRowTemplate1Column12.DoubleClick, _
                                                                     celldataRowTemplate1Column19.DoubleClick

        Dim new_cli As New Client(CInt(sender.ParentRow.Tag))
        If new_cli.Edit() Then
            With sender.ParentRow
                .Cells("itmName").Value = new_cli.Name
                .Cells("itmINN").Value = new_cli.INN
                .Cells("itmKPP").Value = new_cli.KPP
            End With
        End If
    End Sub
#End Region

#Region "Контекстное меню"
    Private Sub ShowClientContext_MouseUp(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column1.MouseUp

        ' Moves the menu to the cell's left edge, just below the row. For example, cursor
        ' (500,300), e=(20,5) and row height 18 give p=(480,313).
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim p As Point = Cursor.Position
            p.X = p.X - e.X
            p.Y = p.Y - (e.Y - sender.ParentRow.Height)
            With ctxClient
                ' The menu keeps the whole row, so handlers read the client id from
                ' ctxClient.Tag.Tag.
                .Tag = sender.ParentRow
                .Show(p)
            End With
        End If
    End Sub

    Private Sub btnShowRealiz_Click(sender As Object, e As EventArgs) Handles btnShowRealiz.Click
        Dim cliid As Integer = ctxClient.Tag.Tag

        With New frmOrdersJournal
            .ClearFilters()
            ' Shows orders where this client is either the client or the getter.
            .SetCondition("(clID = " & cliid & " Or clGetID = " & cliid & ")")

            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show() : .Activate()
        End With
    End Sub

    ''' <summary>
    ''' Same placement logic as the client menu, but for detail rows. ctxContract.Tag keeps the
    ''' contract row, and its contID cell is what the handlers use.
    ''' </summary>
    Private Sub ShowContContext(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate2Column1.MouseUp, _
                                                                               celldataRowTemplate2Column11.MouseUp, _
                                                                               celldataRowTemplate2Column13.MouseUp, _
                                                                               celldataRowTemplate2Column14.MouseUp, _
                                                                               celldataRowTemplate2Column16.MouseUp, _
                                                                               celldataRowTemplate2Column17.MouseUp

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim p As Point = Cursor.Position
            p.X = p.X - e.X
            p.Y = p.Y - (e.Y - sender.PArentRow.Height)
            With ctxContract
                .Tag = sender.ParentRow
                .Show(p)
            End With
        End If
    End Sub

    Private Sub btnShowRealis_Click(sender As Object, e As EventArgs) Handles btnShowRealis.Click
        With New frmOrdersJournal
            .ClearFilters()
            .SetCondition("ordContract =" & ctxContract.Tag.Cells("contID").Value)

            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show() : .Activate()
        End With
    End Sub

    Private Sub btnShowMoneyIO_Click(sender As Object, e As EventArgs) Handles btnShowMoneyIO.Click
        Dim cont As New Contract(CInt(ctxContract.Tag.Cells("contID").Value))
        With New frmContractDetails
            .ShowMovings(cont)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Puts the row into ctxContract.Tag first, because btnShowRealis_Click ignores its arguments
    ''' and reads the contract from there.
    ''' </summary>
    Private Sub ShowRealByCont(sender As Object, e As EventArgs) Handles celldataRowTemplate2Column16.DoubleClick
        ctxContract.Tag = sender.ParentRow
        btnShowRealis_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same pattern: the row must be placed in ctxContract.Tag before the money-movement handler
    ''' reads it.
    ''' </summary>
    Private Sub ShowOfByCont(sender As Object, e As EventArgs) Handles celldataRowTemplate2Column13.DoubleClick
        ctxContract.Tag = sender.ParentRow
        btnShowMoneyIO_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The contract editor opens only when the contract's definition supports configuration;
    ''' otherwise the double-click does nothing.
    ''' </summary>
    Private Sub ShowCont(sender As Object, e As EventArgs) Handles celldataRowTemplate2Column1.DoubleClick
        Dim cont As New Contract(CInt(sender.ParentRow.Cells("contID").Value))
        If cont.GetDefinition.CanConfig Then cont.GetDefinition.Config(Nothing, cont)
    End Sub

    Private Sub btnContChangeClient_Click(sender As Object, e As EventArgs) Handles btnContChangeClient.Click
        Dim newclient As Client = (New frmClientList).SelectClient
        If newclient Is Nothing Then Exit Sub
        With New Contract(CInt(ctxContract.Tag.Cells("contID").Value))
            ' The getter follows the client only when they were the same. For example, client 5
            ' with getter 5 moving to 9 gives both 9, while getter 7 stays 7. The grid is not
            ' reloaded afterwards.
            If .Getter = .Client Then .Getter = newclient.ID
            .Client = newclient.ID
            If .Save() Then
                lordetra.ui.UI.Alert("Договор успешно перемещен к " & newclient.Name)
            Else
                lordetra.ui.UI.Error("Не удалось передать договор")
            End If
        End With
    End Sub

    Private Sub TypeContext(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column15.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim p As Point = Cursor.Position
            p.X = p.X - e.X
            p.Y = p.Y - (e.Y - sender.ParentRow.Height)
            With ctxChangeType
                ' Unlike the other menus, this Tag keeps the cell; ctxChangeType_ItemClicked works
                ' on the selected rows instead.
                .Tag = sender
                .Show(p)
            End With
        End If
    End Sub

    Private Sub ctxChangeType_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ctxChangeType.ItemClicked
        Dim ids As String = ""

        ' Joins the Tags of the selected rows into an id list, e.g. rows 3, 7 and 12 give
        ' "3,7,12". With no selection, nothing is executed.
        For Each r As DataRow In grdItems.SelectedRows
            ids &= If(ids = "", "", ",") & r.Tag
        Next

        If ids = "" Then Exit Sub

        Program.Session.Execute("update [dbo].[Clients] Set clType = " & e.ClickedItem.Tag.ID & " where clID In (" & ids & ")")

        ' Success is judged by Session.LastException after Execute; the list is reloaded only when
        ' no exception was recorded.
        If Program.Session.LastException Is Nothing Then
            LoadItems()
        Else
            lordetra.ui.UI.Error("Не удалось сменить тип клиента")
        End If
    End Sub

    Private Sub cmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbType.SelectedIndexChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' The client comes from the row that opened the context menu, not from the grid selection.
        ' The list is reloaded only when the delete succeeded.
        Dim id As Integer = ctxClient.Tag.Tag

        Program.Session.Execute("delete from Clients where clID = " & id)

        If Not Program.Session.LastException Is Nothing Then
            lordetra.ui.UI.Error("Не удалось удалить контрагента: " & Program.Session.LastException.Message)
            Exit Sub
        Else
            LoadItems()
        End If
    End Sub

    Private Sub mnuAdd_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles mnuAdd.DropDownItemClicked
        Dim cti As ClientType = e.ClickedItem.Tag
        ' ClientType.CanCreate is checked again here. The new client starts with id 0 and the
        ' chosen type, and the list is not reloaded after the editor closes.
        If Not cti.CanCreate Then Exit Sub

        With New Client(0)
            .Type = cti.ID
            If Not .Edit() Then Exit Sub
        End With
    End Sub

    Private Sub mnuCreateContract_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles mnuCreateContract.DropDownItemClicked
        Dim cli As New Client(CInt(ctxClient.Tag.Tag))
        Dim contract_type As ContractType = e.ClickedItem.Tag

        ' A new contract starts with id 0 and has the selected client as both client and getter,
        ' today as its date and no end date. The list is reloaded only when the type's Config
        ' reports success.
        Dim cont As New Contract(0)
        With cont
            .Type = contract_type.ID
            .Client = cli.ID : .Getter = cli.ID
            .Date = Now
            .EndDate = Nothing
        End With

        If contract_type.CanConfig Then
            If contract_type.Config(Nothing, cont) Then LoadItems()
        Else
            lordetra.ui.UI.Error("Данный вид договоров не поддерживает настройку выбранным способом")
        End If

    End Sub

    ''' <summary>
    ''' Runs every time the submenu opens, so each contract type is enabled or disabled for the
    ''' client currently held in the context menu.
    ''' </summary>
    Private Sub mnuCreateContract_DropDownOpening(sender As Object, e As EventArgs) Handles mnuCreateContract.DropDownOpening
        Dim cli As New Client(CInt(ctxClient.Tag.Tag))
        For Each item As ToolStripMenuItem In Me.mnuCreateContract.DropDownItems
            Dim [ctype] As ContractType = item.Tag
            item.Enabled = [ctype].CheckCapability(cli)
        Next
    End Sub

    Private Sub btnCommHist_Click(sender As Object, e As EventArgs) Handles btnCommHist.Click
        Dim cliid As Integer = ctxClient.Tag.Tag
        Dim cli As New Client(cliid)
        ' The communications history is searched by phone, so a client without one gets a warning
        ' instead.
        If cli.Phone = "" Then
            UI.Warning("У контрагента не зарегистрирован контактный номер телефона")
            Exit Sub
        End If

        With New soldaro.pos.frmCommunications
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .ShowByPhone(cli.Phone)
            .Show()
        End With
    End Sub

    Private Sub c_filterrow_FilterUpdated(sender As soldaro.exceed.FilterRow) Handles c_filterrow.FilterUpdated
        ' The filter row's current condition goes into slot 3, and the list is reloaded.
        c_filter(3) = c_filterrow.GetCurrentFilter
        LoadItems()
    End Sub

    Private Sub chkActiveOnly_CheckedChanged(sender As Object, e As EventArgs) Handles chkActiveOnly.CheckedChanged
        If c_loading Then Exit Sub
        ' Writes slot 4 directly; SetFilters does not touch it.
        If chkActiveOnly.Checked Then
            c_filter(4) = "clActive = 1"
        Else
            c_filter(4) = ""
        End If
        LoadItems()
    End Sub


    Private Sub btnReplaceWith_Click(sender As Object, e As EventArgs) Handles btnReplaceWith.Click
        Dim s As New frmClientSelect
        Dim cid As Integer = ctxClient.Tag.Tag
        Dim c As New Client(cid)

        ' The client being replaced is excluded from the selection list. The stored procedure
        ' receives the old id first and the chosen client's id second; the grid is not reloaded.
        s.SetCondition("(clID <> " & cid & ")")
        Dim c2 As Client = s.SelectClient()

        If c2 Is Nothing Then Exit Sub

        Program.Session.Execute("exec dbo.client_replcae " & cid & ", " & c2.ID)
        If Program.Session.LastException IsNot Nothing Then
            UI.Error(Program.Session.LastException.Message)
        End If
    End Sub

    Private Sub lnkCopys_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCopys.LinkClicked
        ' Slot 1 is overridden only for this one load and cleared afterwards, so the next reload
        ' drops it together with any earlier search condition. It lists names that occur more than
        ' once within the same client type.
        c_filter(1) = "clName in (select clName from Clients group by clName, clType having count(*) > 1)"
        LoadItems()
        c_filter(1) = ""
    End Sub

    Private Sub lnkCopyPhone_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCopyPhone.LinkClicked
        ' Same one-shot use of slot 1 for phones repeated within a type; blank phones are excluded
        ' so they don't count as duplicates.
        c_filter(1) = "clPhone in (select clPhone from Clients where clPhone <> '' group by clPhone, clType having count(*) > 1)"
        LoadItems()
        c_filter(1) = ""
    End Sub

    Private Sub ctxClient_Opening(sender As Object, e As CancelEventArgs) Handles ctxClient.Opening
    End Sub

    Private Sub chkProblems_CheckedChanged(sender As Object, e As EventArgs) Handles chkProblems.CheckedChanged
        ' The error column is shown or hidden even during loading; only the filter and the reload
        ' wait for c_loading.
        itmError.Visible = chkProblems.Checked

        If c_loading Then Exit Sub
        If chkProblems.Checked Then
            c_filter(5) = "[clCheckProblem] = 1"
        Else
            c_filter(5) = ""
        End If
        LoadItems()
    End Sub

    ''' <summary>
    ''' Same id list building as the type change. The new clActive value is taken from the clicked
    ''' item's Tag.
    ''' </summary>
    Private Sub mnuStatus_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles mnuStatus.DropDownItemClicked
        Dim ids As String = ""

        For Each r As DataRow In grdItems.SelectedRows
            ids &= If(ids = "", "", ",") & r.Tag
        Next

        If ids = "" Then Exit Sub

        Program.Session.Execute("update [dbo].[Clients] set clActive = " & e.ClickedItem.Tag & " where clID in (" & ids & ")")

        If Program.Session.LastException Is Nothing Then
            LoadItems()
        Else
            lordetra.ui.UI.Error("Не удалось сменить тип клиента")
        End If

    End Sub

#End Region
End Class
