' Runs a two-page wizard dialog in which the user picks a contract and then ticks orders under it,
' and returns the ticked orders as loaded Order objects. SelectOrders sets the visibility filters
' and shows the dialog modally. The search button rebuilds the contract grid from the filter
' array. Moving forward from the contract page records the chosen contract and fills the order
' grid. The itmCheck ticks decide whether Next is allowed and what sum the last page shows. Finish
' reloads the ticked orders by ID into c_result and closes with OK.
Imports DevExpress.XtraWizard
Imports soldaro.services
Imports lordetra.ui
Imports Xceed.Grid

Public Class frmCashExLinkOrders
    Inherits System.Windows.Forms.Form
    Private c_contract As Contract
    Public ReadOnly Property SelectedContract As Contract
        Get
            Return c_contract
        End Get
    End Property
    ''' <summary>
    ''' Slot 1 holds the search condition, and slots 2 and 3 hold the client-type and contract-type
    ''' conditions set by SelectOrders. Slot 0 is never written in this class. The whole array goes
    ''' to GetFilter each time contracts load.
    ''' </summary>
    Private c_filter As String() = {"", "", "", ""}

    ''' <summary>
    ''' Replaced on Finish, and handed back by SelectOrders only when the dialog ends with OK.
    ''' </summary>
    Private c_result As New List(Of Order)
    ''' <summary>
    ''' The visibility conditions are rebuilt on every call, so each opening uses the current
    ''' visible types. Any result other than OK, such as closing the window, returns Nothing.
    ''' </summary>
    Public Function SelectOrders() As List(Of Order)
        c_filter(2) = "clType in (" + ClientType.GetVisibleTypes() + ")"
        c_filter(3) = "contType in (" + ContractType.GetVisibleTypes() + ")"

        If Me.ShowDialog(UI.PrimaryWindow) = DialogResult.OK Then
            Return c_result
        End If
        Return Nothing
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' The grid is cleared and rebuilt on every search. Each row's Tag keeps contID, which
    ''' wipContractSelect_PageValidating later uses to build the Contract. The type column shows the
    ''' name looked up in ContractTypes by the contType key.
    ''' </summary>
    Private Sub LoadContracts()
        Dim dr As SessionReader = Session.ExecuteReader("select * from [dbo].[shop_Contracts]  " + GetFilter(c_filter), False, Nothing)
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        While dr.Read
            Dim mRow As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            mRow.Tag = dr.Item("contID")
            mRow.Cells.Item("itmContract").Value = CInt(dr.Item("contID"))
            mRow.Cells.Item("itmNumber").Value = CStr(dr.Item("contTitle"))
            Dim contr As ContractType = CType(ContractTypes.Item(CStr(dr.Item("contType"))), ContractType)
            mRow.Cells.Item("itmType").Value = contr.Name
            mRow.Cells.Item("itmClient").Value = CStr(dr.Item("clName"))
            mRow.Cells.Item("itmINN").Value = CStr(dr.Item("clINN"))
            mRow.Cells.Item("itmOrg").Value = CStr(dr.Item("orgName"))
            mRow.EndEdit()
        End While
        dr.Close()
        grdItems.EndInit()
    End Sub
    ''' <summary>
    ''' Enter runs the search, and Handled stops the key from being processed further by the text
    ''' box.
    ''' </summary>
    Private Sub txtSearch_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Needs c_contract to be set first, which page validation does just before the call. A row
    ''' starts ticked when ordIncluded is not null. RefreshLockState runs at the end so that Next
    ''' reflects these preloaded ticks.
    ''' </summary>
    Private Sub LoadOrders()
        Dim dr As SessionReader = Session.ExecuteReader("exec order_readytonalichka " & CStr(c_contract.ID), False, Nothing)
        grdOrders.DataRows.Clear()
        While dr.Read
            Dim mRow As Xceed.Grid.DataRow = grdOrders.DataRows.AddNew
            mRow.Tag = dr.Item("ordID")
            mRow.Cells.Item("itmID").Value = CInt(dr.Item("ordID"))
            mRow.Cells.Item("itmDate").Value = CDate(dr.Item("ordDate"))
            mRow.Cells.Item("itmSum").Value = CDbl(dr.Item("oreSumm"))
            mRow.Cells.Item("itmComment").Value = CStr(dr.Item("ordComment"))
            mRow.Cells.Item("itmAuthor").Value = CStr(dr.Item("mngName"))
            mRow.Cells.Item("itmWH").Value = CStr(dr.Item("whName"))
            If (Not IsDBNull(dr.Item("ordIncluded"))) Then
                mRow.Cells.Item("itmCheck").Value = True
            Else
                mRow.Cells.Item("itmCheck").Value = False
            End If
            mRow.EndEdit()
        End While
        dr.Close()
        RefreshLockState()
    End Sub

    ''' <summary>
    ''' Next is enabled only if at least one row is ticked, so an empty order list keeps it
    ''' disabled.
    ''' </summary>
    Private Sub RefreshLockState()
        Me.wipOrdersSelect.AllowNext = False
        For Each dRow As Xceed.Grid.DataRow In grdOrders.DataRows
            If dRow.Cells.Item("itmCheck").Value = True Then
                wipOrdersSelect.AllowNext = True
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Flips the clicked check cell, then recomputes whether Next is allowed.
    ''' </summary>
    Private Sub Switch(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column16.Click
        sender.Value = Not sender.Value
        RefreshLockState()
    End Sub

    ''' <summary>
    ''' Adds itmSum over the ticked rows. For example, ticked rows of 100.5 and 20 give 120.5, and
    ''' no ticked rows give 0.
    ''' </summary>
    Private Function GetSelectedSum() As Double
        Dim d_result As Double = 0.0
        For Each mRow As Xceed.Grid.DataRow In grdOrders.DataRows
            If mRow.Cells.Item("itmCheck").Value = True Then
                d_result = d_result + mRow.Cells.Item("itmSum").Value
            End If
        Next
        Return d_result
    End Function
    Private Sub frmReincludeOrders_Load(sender As Object, e As EventArgs) Handles Me.Load
        ExceedEx.SelectedSummaryRow.AddRow(grdOrders, "itmSum")
    End Sub

    ''' <summary>
    ''' When more than one row is selected, only the selected rows are ticked. With one or no rows
    ''' selected, every row is ticked.
    ''' </summary>
    Private Sub lnkCheckAll_LinkClicked(sender As Object, e As Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCheckAll.LinkClicked
        'Кнопка выделить все
        For Each mRow As Xceed.Grid.DataRow In grdOrders.DataRows
            If grdOrders.SelectedRows.Count > 1 Then
                If mRow.IsSelected Then
                    mRow.Cells.Item("itmCheck").Value = True
                End If
            Else
                mRow.Cells.Item("itmCheck").Value = True
            End If
        Next
        RefreshLockState()
    End Sub

    ''' <summary>
    ''' Unticks rows under the same selection rule as the check-all link.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        For Each mRow As Xceed.Grid.DataRow In grdOrders.DataRows
            If grdOrders.SelectedRows.Count > 1 Then
                If mRow.IsSelected Then
                    mRow.Cells.Item("itmCheck").Value = False
                End If
            Else
                mRow.Cells.Item("itmCheck").Value = False
            End If
        Next
        RefreshLockState()
    End Sub
    ''' <summary>
    ''' An empty box clears slot 1. Otherwise the text is matched across the listed contract and
    ''' client columns.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        If txtSearch.Text = "" Then
            c_filter(1) = ""
        Else
            c_filter(1) = GetSearchConditionByMultyField(txtSearch.Text, "contID,clName,clINN,contTitle,[clOGRN]")
        End If
        LoadContracts()
    End Sub

    ''' <summary>
    ''' Double-clicking a contract cell moves forward, which runs the contract page validation.
    ''' </summary>
    Private Sub SelectContract(sender As Object, e As EventArgs) Handles DataCell1.DoubleClick, DataCell2.DoubleClick, DataCell3.DoubleClick, DataCell5.DoubleClick, DataCell6.DoubleClick, celldataRowTemplate1Column17.DoubleClick
        WizardControl1.SetNextPage()
    End Sub

    ''' <summary>
    ''' Runs only when moving forward, and blocks the move if no contract row is selected. Only the
    ''' first selected row is used. Orders are reloaded on each forward move, so earlier ticks
    ''' return to their database state.
    ''' </summary>
    Private Sub wipContractSelect_PageValidating(sender As Object, e As WizardPageValidatingEventArgs) Handles wipContractSelect.PageValidating
        If e.Direction = Direction.Forward Then
            If grdItems.SelectedRows.Count = 0 Then
                UI.Alert("Укажите договор, по которому хотите провести гашение", Nothing)
                e.Valid = False
                e.ErrorText = "Укажите договор, по которому хотите провести гашение"
                Exit Sub
            Else
                c_contract = New Contract(CType(grdItems.SelectedRows(0).Tag, Integer), Nothing)
                LoadOrders()
            End If
        End If
    End Sub

    Private Sub wipOrdersSelect_PageValidating(sender As Object, e As WizardPageValidatingEventArgs) Handles wipOrdersSelect.PageValidating
        If e.Direction = Direction.Forward Then
            ' Fills the final page with the selected total, rounded to two decimals.
            lblSumm.Text = FormatNumber(GetSelectedSum(), 2)
        End If

    End Sub

    ''' <summary>
    ''' Collects the ticked Tags into a comma list; for example, Tags 5 and 9 give "5,9". If nothing
    ''' is ticked, Cancel keeps the wizard open. Otherwise each matching Orders row is built into an
    ''' Order, and DialogResult OK lets SelectOrders return the list.
    ''' </summary>
    Private Sub WizardControl1_FinishClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles WizardControl1.FinishClick
        Dim ordIDs As String = ""
        For Each mRow As Xceed.Grid.DataRow In grdOrders.DataRows
            If mRow.Cells.Item("itmCheck").Value = True Then
                ordIDs = ordIDs & (If(ordIDs = "", "", ",") & mRow.Tag)
            End If
        Next
        If ordIDs = "" Then
            e.Cancel = True
        Else
            c_result = New List(Of Order)
            Dim dr As SessionReader = Session.ExecuteReader("select * from [dbo].[Orders] where ordID in (" + ordIDs + ")", False, Nothing)
            While dr.Read
                c_result.Add(New Order(dr))
            End While
            dr.Close()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
End Class
