' A modal wizard that records a cash-desk operation against a contract's ready orders. The first
' page searches contracts, with filter slots kept in c_filter and results loaded into grdItems.
' Moving forward builds c_contract from the selected row and fills grdOrders with checkable
' orders. The next page asks for a cash contract through kkmCont. The last page turns the checked
' orders into a KKMOperations record, saves it and closes with OK, and CreateOperation hands that
' record back to the caller.
Imports soldaro.pos
Imports soldaro.shop
Imports soldaro.shop.DevisionServices
Imports soldaro.services
Imports soldaro.services.ExceedEx
Imports DevExpress.XtraWizard
Imports DevExpress.XtraEditors
Imports Xceed.Grid
Imports taa.ui

Public Class frmKKMOperationInternalDropWizard
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Holds the contract chosen on the first page, or Nothing until that page has been passed
    ''' forward.
    ''' </summary>
    Public ReadOnly Property SelectedContract() As Contract
        Get
            Return c_contract
        End Get
    End Property

    Private c_contract As Contract
    ''' <summary>
    ''' Five WHERE fragments passed together to mdlSQL.GetFilter: slot 1 holds the text search,
    ''' slots 2 and 3 hold the visible client and contract types, and slot 4 keeps closed contracts
    ''' out.
    ''' </summary>
    Private c_filter As String() = {"", "", "", "", "contClosed is null"}
    ''' <summary>
    ''' Filled and saved only on the cash-contract page; CreateOperation returns it when the dialog
    ''' ends with OK.
    ''' </summary>
    Private c_result As KKMOperations

    ''' <summary>
    ''' Entry point: sets the type slots, then blocks in ShowDialog. It returns Nothing on any
    ''' result other than OK, including cancel.
    ''' </summary>
    Public Function CreateOperation() As KKMOperations
        ' Slots 2 and 3 are reset on every call, so type visibility is read afresh each time the
        ' wizard opens.
        c_filter.SetValue("clType in (" & ClientType.GetVisibleTypes & ")", 2)
        c_filter.SetValue("contType in (" & ContractType.GetVisibleTypes & ")", 3)
        If Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return c_result
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Runs the filtered contract query asynchronously and rebuilds grdItems inside the callback,
    ''' ordered by contID.
    ''' </summary>
    Private Sub LoadContracts()
        ' Получаем данные
        Database.Session.ExecuteReader(String.Format("select * from [dbo].[shop_Contracts] {0} order by contID", mdlSQL.GetFilter(c_filter)), _
            Sub(e)
                ' On failure the grid keeps its old rows and only the session's last exception is
                ' shown.
                If e.IsOk Then
                    With grdItems
                        .BeginInit()
                        .DataRows.Clear()
                        Dim row As Xceed.Grid.DataRow
                        Do While e.Read
                            row = .DataRows.AddNew
                            ' The row Tag carries contID, which the contract page later reads to
                            ' build c_contract.
                            CType(row, GridElement).Tag = e.Values("contID")
                            row.Cells("itmContract").Value = CInt(e.Values("contID"))
                            row.Cells("itmNumber").Value = CStr(e.Values("contTitle"))

                            ' Turns the stored type code into a display name through the shop's
                            ' ContractTypes collection.
                            Dim ctd As ContractType = soldaro.shop.Program.ContractTypes(CStr(e.Values("contType")))
                            row.Cells("itmType").Value = ctd.Name

                            row.Cells("itmClient").Value = CStr(e.Values("clName"))
                            row.Cells("itmINN").Value = CStr(e.Values("clINN"))
                            row.Cells("itmOrg").Value = CStr(e.Values("orgName"))
                            row.EndEdit
                        Loop
                        .EndInit
                    End With
                Else
                    UI.Error(Database.Session.LastException, Nothing)
                End If
            End Sub, 60)
    End Sub


    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter (character 13) is consumed, so it runs the search instead of reaching the form.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Fills the orders grid for c_contract from the order_readytonalichka procedure. It is called
    ''' only after c_contract has been set on the contract page.
    ''' </summary>
    Private Sub LoadOrders()
        Dim rdr = Database.Session.ExecuteReader("exec order_readytonalichka " & c_contract.ID, False, Nothing)
        ' The Finally closes the reader even if a conversion such as CDate or CDbl throws on a
        ' row.
        Try
        grdOrders.DataRows.Clear()
        Dim row As Xceed.Grid.DataRow
        While rdr.Read
            row = grdOrders.DataRows.AddNew
            CType(row, GridElement).Tag = rdr("ordID")
            row.Cells("itmID").Value = CInt(rdr("ordID"))
            row.Cells("itmDate").Value = CDate(rdr("ordDate"))
            row.Cells("itmSum").Value = CDbl(rdr("oreSumm"))
            row.Cells("itmComment").Value = CStr(rdr("ordComment"))
            row.Cells("itmAuthor").Value = CStr(rdr("mngName"))
            row.Cells("itmWH").Value = CStr(rdr("whName"))
            ' Orders whose ordIncluded is not null start checked, so a reopened contract shows its
            ' earlier selection.
            If Not IsDBNull(rdr("ordIncluded")) Then
                row.Cells("itmCheck").Value = True
            Else
                row.Cells("itmCheck").Value = False
            End If
            row.EndEdit
        End While
        Finally
            rdr.Close()
        End Try
        ' The sum label and the Next lock are refreshed once after loading, the same way every
        ' check handler ends.
        lblSum.Text = FormatNumber(GetSelectedSum(), 2)
        RefreshLockState()
    End Sub
    ''' <summary>
    ''' Next is enabled only while at least one order row is checked; it stops at the first checked
    ''' row it finds.
    ''' </summary>
    Private Sub RefreshLockState()
        wipOrdersSelect.AllowNext = False
        For Each row As Xceed.Grid.DataRow In grdOrders.DataRows
            If row.Cells("itmCheck").Value = True Then
                wipOrdersSelect.AllowNext = True
                Exit For
            End If
        Next
    End Sub
    Private Sub Switch(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column16.Click
        ' Flips the clicked check cell in place; the late-bound Value toggle relies on the cell
        ' holding a Boolean.
        sender.Value = Not sender.Value
        lblSum.Text = FormatNumber(GetSelectedSum(), 2)
        RefreshLockState()
    End Sub
    ''' <summary>
    ''' Adds itmSum over the checked rows. For example, checked sums of 100.50 and 49.50 give
    ''' 150.00, while unchecked rows add nothing.
    ''' </summary>
    Private Function GetSelectedSum() As Double
        Dim res As Double = 0
        For Each row As Xceed.Grid.DataRow In grdOrders.DataRows
            If row.Cells("itmCheck").Value = True Then
                res += row.Cells("itmSum").Value
            End If
        Next
        Return res
    End Function
    Private Sub frmReincludeOrders_Load(sender As Object, e As EventArgs) Handles Me.Load
        SelectedSummaryRow.AddRow(grdOrders, "itmSum")
    End Sub

    ''' <summary>
    ''' With more than one row selected, only the selected rows are checked; otherwise every row is
    ''' checked. LinkLabel1 below does the same to uncheck.
    ''' </summary>
    Private Sub lnkCheckAll_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCheckAll.LinkClicked
        For Each row As Xceed.Grid.DataRow In grdOrders.DataRows
            If grdOrders.SelectedRows.Count > 1 Then
                If row.IsSelected Then
                    row.Cells("itmCheck").Value = True
                End If
            Else
                row.Cells("itmCheck").Value = True
            End If
        Next
        lblSum.Text = FormatNumber(GetSelectedSum(), 2)
        RefreshLockState()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        For Each row As Xceed.Grid.DataRow In grdOrders.DataRows
            If grdOrders.SelectedRows.Count > 1 Then
                If row.IsSelected Then
                    row.Cells("itmCheck").Value = False
                End If
            Else
                row.Cells("itmCheck").Value = False
            End If
        Next
        lblSum.Text = FormatNumber(GetSelectedSum(), 2)
        RefreshLockState()
    End Sub

    ''' <summary>
    ''' An empty search box clears slot 1 so that only the type and closed filters apply. Otherwise
    ''' the text is matched across contID, clName, clINN, contTitle and clOGRN.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        If txtSearch.Text = "" Then
            c_filter.SetValue("", 1)
        Else
            c_filter.SetValue(mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "contID,clName,clINN,contTitle,[clOGRN]"), 1)
        End If
        LoadContracts()
    End Sub

    ''' <summary>
    ''' Double-clicking a contract cell advances the wizard, which triggers the contract page's
    ''' validation below.
    ''' </summary>
    Private Sub SelectContract(sender As Object, e As EventArgs) Handles DataCell1.DoubleClick, _
        DataCell2.DoubleClick, _
        DataCell3.DoubleClick, _
        DataCell5.DoubleClick, _
        DataCell6.DoubleClick, _
        celldataRowTemplate1Column17.DoubleClick
        wizPrimary.SetNextPage()
    End Sub

    Private Sub wipContractSelect_PageValidating(sender As Object, e As WizardPageValidatingEventArgs) Handles wipContractSelect.PageValidating
        If e.Direction = Direction.Forward Then
            If grdItems.SelectedRows.Count = 0 Then
                UI.Alert("Укажите договор, по которому хотите провести гашение", Nothing)
                e.Valid = False
                e.ErrorText = "Укажите договор, по которому хотите провести гашение"
                Return
            End If

            ' The contract is taken from the first selected row's Tag, and its orders are then
            ' loaded for the next page.
            c_contract = New Contract(CInt(CType(grdItems.SelectedRows.Item(0), GridElement).Tag), Nothing)
            LoadOrders()
        End If
    End Sub

    Private Sub wipOrdersSelect_PageValidating(sender As Object, e As WizardPageValidatingEventArgs) Handles wipOrdersSelect.PageValidating
        If e.Direction = Direction.Forward Then
            Dim sum As Double = GetSelectedSum()
            ' Blocks going on when the checked sum is zero, which also blocks a selection whose
            ' sums add up to zero.
            If sum = 0 Then
                e.Valid = False
                e.ErrorText = "Необходимо выбрать хотябы одну реализацию из списка"
                e.ErrorIconType = System.Windows.Forms.MessageBoxIcon.Exclamation
            Else
                ' Cash contracts are loaded only once the order selection has passed this check.
                kkmCont.LoadItems()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Choosing a cash contract in kkmCont advances the wizard straight away, running the save on
    ''' the last page.
    ''' </summary>
    Private Sub kkmCont_SelectedContract() Handles kkmCont.SelectedContract
        Me.wizPrimary.SetNextPage()
    End Sub

    ''' <summary>
    ''' Final step: requires a cash contract, then builds and saves the operation. The dialog closes
    ''' only if the save succeeds.
    ''' </summary>
    Private Sub wipKKMCont_PageValidating(sender As Object, e As WizardPageValidatingEventArgs) Handles wipKKMCont.PageValidating
        If e.Direction = Direction.Forward Then
            Dim kkmCont As Contract = Me.kkmCont.Contract
            If kkmCont Is Nothing Then
                e.Valid = False
                e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
                e.ErrorText = "Укажите кассовый договор для учета наличных"
                Exit Sub
            End If

            c_result = New KKMOperations(0)
            Dim orders As String = ""
            ' Collects the Tags of the checked rows into a comma list; for example, orders 15 and
            ' 27 give "15,27".
            For Each row As Xceed.Grid.DataRow In grdOrders.DataRows
                If row.Cells("itmCheck").Value = True Then
                    orders &= If(orders = "", "", ",") & CType(row, GridElement).Tag
                End If
            Next
            With c_result
                ' Type 8 and the zero KKM, DDS and Manager values are fixed for this operation
                ' kind. Date is today and the division is the current one.
                .Type = 8
                .Contract = c_contract.ID
                .Date = Today
                .DDS = 0
                .Description = "Реализаци: " & orders
                .KKM = 0
                .KKMContract = kkmCont.ID
                .Devision = DevisionServices.CurrentDevision.ID
                .Manager = 0
                .NeedSign = False
                .NeedFiscal = False
                ' The sum is recomputed from the checked rows at save time, so it matches lblSum.
                .Sum = GetSelectedSum()
                ' The same order list is stored both in Description and in the "orders" extra
                ' field.
                .SetEx("orders", orders)
                If .Save(True) Then
                    DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                Else
                    ' A failed save keeps the wizard on this page and shows the session's last
                    ' exception.
                    e.Valid = False
                    UI.[Error](Database.Session.LastException, Nothing)
                End If
            End With
        End If
    End Sub
End Class
