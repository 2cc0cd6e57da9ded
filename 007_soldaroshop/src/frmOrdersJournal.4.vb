' Fills an order journal grid and reacts to the user's filter and row actions. LoadItems builds
' one SELECT on shop_Orders from the c_filter slots, or from c_override if it is set. It then
' paints each row's cells, colours and state icon from the order's lock level, completion,
' included sum and deletion. The Load handler sets up the filter row, the organisation list,
' order-type rights and the context menu, loads once, and only then clears c_loading. Later, the
' combo and tree handlers rewrite one c_filter slot and reload. Each row's Tag holds its ordID,
' which the double-click, context-menu and re-include handlers turn into Order objects.
Imports soldaro.services
Imports soldaro.exceed
Imports soldaro.pos
Imports taa.ui
Imports System.Windows.Forms
Imports Xceed.Grid

Partial Public Class frmOrdersJournal
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub LoadItems()
        SetFilters()
        ' When c_filter(7) is empty the query is capped with TOP 3000. A non-empty c_override
        ' replaces the whole slot filter, including the organisation and order-type slots. Rows
        ' come newest first, and ties on ordDate are broken by ordID descending.
        Dim c As SessionReader = Program.Session.ExecuteReader("select " + If(c_filter(7) = "", " TOP 3000 ", "") + " * from shop_Orders so WITH (NOLOCK) " + If(c_override <> "", "where " + c_override, mdlSQL.GetFilter(c_filter)) + " order by ordDate desc, ordID desc")
        ' On a failed read the method returns before Clear, so the grid keeps its previous rows.
        If c Is Nothing Then Return
        ' BeginInit/EndInit bracket the whole refill. The old rows are cleared first, so each call
        ' fully replaces the contents.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Dim dr As Xceed.Grid.DataRow
        While c.Read
            dr = grdItems.DataRows.AddNew
            ' The plus/minus mark is set only for rows whose hasDocLink is null.
            If IsDBNull(c("hasDocLink")) Then
                dr.ShowPlusMinus = CType(1, Xceed.Grid.ShowPlusMinus)
            End If
            ' The Tag keeps the ordID, which OpenOrder, showContext, ContextDoAction and ReInclude
            ' read back through ParentRow.Tag.
            dr.Tag = c("ordID")
            dr.Cells("itmNumber").Value = CInt(c("ordID"))
            If c("ordCard") > 0 Then dr.Cells("itmCard").Value = CInt(c("ordCard"))
            dr.Cells("itmDate").Value = CDate(c("ordDate"))
            dr.Cells("itmClient").Value = CStr(c("clName"))
            ' The receiver column is filled only when a positive getter differs from the client.
            ' If its name is null, a placeholder text is shown instead.
            If c("ordClient") <> c("ordGetter") And c("ordGetter") > 0 Then
                If Not IsDBNull(c("clGetName")) Then
                    dr.Cells("itmGet").Value = CStr(c("clGetName"))
                Else
                    dr.Cells("itmGet").Value = "<УДАЛЕН>"
                End If
            End If
            If c("ordProtected") > 0 Then dr.Cells("itmLocked").Value = My.Resources.lock
            If Not IsDBNull(c("ordReserved")) Then dr.Cells("itmReserve").Value = My.Resources.bullet_valid_blue
            dr.Cells("itmCreated").Value = CDate(c("ordCreated"))
            dr.Cells("itmShop").Value = CStr(c("whShotName"))
            dr.Cells("itmOtd").Value = CStr(c("otdName"))
            dr.Cells("itmAuthor").Value = CStr(c("mngName"))
            If Not IsDBNull(c("ordContract")) AndAlso c("ordContract") > 0 Then dr.Cells("itmContract").Value = CInt(c("ordContract"))
            dr.Cells("itmComment").Value = CStr(c("ordComment"))
            dr.Cells("itmType").Value = CStr(c("ctName"))
            ' The ordType value, as a string, is the key into Program.OrderTypes, and the display
            ' name comes from the OrderType found there.
            Dim ot As OrderType = CType(Program.OrderTypes(CStr(c("ordType"))), OrderType)
            dr.Cells("itmOrdType").Value = ot.Name
            If Not IsDBNull(c("orgName")) Then dr.Cells("itmFirm").Value = CStr(c("orgName"))

            If Not IsDBNull(c("ordCompleted")) Then
                dr.Cells("itmCompleted").Value = CDate(c("ordCompleted"))
                ' A completed order still at lock level 0 gets a khaki row.
                If c("ordLockLevel") = 0 Then dr.BackColor = Color.Khaki
            End If

            If Not IsDBNull(c("ordIncluded")) Then
                dr.Cells("itmOuted").Value = CStr(c("ordIncluded"))
            Else
                ' With no ordIncluded value, lock level 1 alone shows "Да" in the column.
                If c("ordLockLevel") = 1 Then dr.Cells("itmOuted").Value = "Да"
            End If

            If Not IsDBNull(c("carGosNumber")) Then
                dr.Cells("itmAuto").Value = CStr(c("carGosNumber"))
                dr.Cells("itmMark").Value = CStr(c("cmkTitle"))
            End If

            If Not IsDBNull(c("ordIncludedSumm")) Then
                If c("ordIncludedSumm") > 0 Then
                    With dr.Cells("itmIncluded")
                        .Value = CDbl(c("ordIncludedSumm"))
                        ' At lock level 0, any positive included sum is highlighted in white on
                        ' orange-red.
                        If c("ordLockLevel") = 0 Then
                            .BackColor = Color.OrangeRed
                            .ForeColor = Color.White
                        End If
                    End With
                End If
            End If

            If Not IsDBNull(c("ordSumm")) Then
                dr.Cells("itmSumm").Value = CDbl(c("ordSumm"))
                ' For orders at lock level 1 that are not completed, the remainder is ordSumm
                ' minus ordIncludedSumm (null counts as 0), rounded to 2 places away from zero.
                ' For example, 1500 with a null included sum gives 1500, a green cell and the
                ' green state. 1000 against 1200.50 gives -200.50, a red cell and the red state.
                If IsDBNull(c("ordCompleted")) And c("ordLockLevel") = 1 Then
                    With dr.Cells("itmInc")
                        .Value = CDbl(Math.Round((c("ordSumm") - DatabaseServices.IsNull(c("ordIncludedSumm"), 0)), 2, MidpointRounding.AwayFromZero))
                        ' A remainder of exactly 0 after rounding blanks the cell and sets the
                        ' yellow state.
                        If .Value = 0 Then
                            .Value = Nothing
                            .ParentRow.Cells("itmState").Value = state_yellow
                        ElseIf .Value > 0 Then
                            .ErrorDescription = "Можно отписать на клиента еще на " & FormatNumber(.Value, 2) & " без формирования документов отгрузки."
                            .BackColor = Color.YellowGreen
                            .ParentRow.Cells("itmState").Value = state_green
                        Else
                            .ErrorDescription = "Сумма вложенных реализаций превышает сумму отписанного документа"
                            .BackColor = Color.OrangeRed
                            .ParentRow.Cells("itmState").Value = state_red
                        End If
                    End With
                ElseIf IsDBNull(c("ordCompleted")) And c("ordLockLevel") = 0 Then
                    dr.Cells("itmState").Value = state_red
                End If
            End If
            ' This check runs last, so a deleted order's grey text and delete icon replace any
            ' state set above.
            If Not IsDBNull(c("ordDeleted")) Then
                dr.ForeColor = Color.Gray
                dr.Cells("itmState").Value = My.Resources.bullet_delete
            End If
        End While
        c.Close()
        ' The overflow row shows whenever exactly 3000 rows were loaded, which is the TOP cap when
        ' c_filter(7) is empty.
        rowOverflow.Visible = (grdItems.DataRows.Count = 3000)
        grdItems.EndInit()
    End Sub

    ''' <summary>
    ''' When True, LoadRights neither lists order types in cmbView nor writes c_filter(11).
    ''' </summary>
    Public Property IgnoreOrderTypes() As Boolean

    ''' <summary>
    ''' Adds one menu entry per context item the user has the "ordcont_" right for. The Tag holds
    ''' the item so showContext and ContextDoAction can find it.
    ''' </summary>
    Private Sub BuildContext()
        For Each coi As classOrderContextMenuItem In Program.ContextItemsOrders
            If Rights.GetRight("ordcont_" & coi.ID) = "True" Then
                Dim ti As ToolStripItem = ctxOrder.Items.Add(coi.Name)
                ti.Tag = coi
                ti.Image = coi.Icon
            End If
        Next
    End Sub

    ''' <summary>
    ''' Index 0 is a plain string standing for all organisations. all_org_ids collects every listed
    ''' ID, for example 3 and 7 give "3, 7", so slot 6 becomes "rsOrg in (3, 7)".
    ''' </summary>
    Private Sub BuildOrgs()
        cmbOrg.Items.Add("Все организации")
        For Each org As Organisation In Organisation.GetOrgs(False, True)
            cmbOrg.Items.Add(org)
            all_org_ids &= If(all_org_ids = "", org.ID, ", " & org.ID)
        Next
        cmbOrg.SelectedIndex = 0
        c_filter(6) = $"rsOrg in ({all_org_ids})"
    End Sub

    ''' <summary>
    ''' The summary row and its selected-sum totals appear only with the sum right.
    ''' </summary>
    Private Sub LoadRights()
        'Сумма
        If Rights.GetRight("shop_sjournalsumm") = "True" Then
            rowSummary.Visible = True
            ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmSumm,itmInc,itmIncluded")
        Else
            rowSummary.Visible = False
        End If

        If Not IgnoreOrderTypes Then
            ' The list starts with NULL, so the IN clause is never empty. Permitted types 2 and 5
            ' give "ordType in (NULL,2,5)", and the permitted types are added to cmbView sorted by
            ' name.
            Dim s As String = "NULL"
            For Each ot In From oti As OrderType In Program.OrderTypes Order By oti.Name
                If Rights.GetRight("ordertype_" & ot.ID) = "True" Then
                    s &= "," & ot.ID
                    cmbView.Items.Add(ot)
                End If
            Next
            c_filter(11) = "ordType in (" & s & ")"
        End If
    End Sub

    Private Sub frmOrdersJournal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selecting indexes here fires the combo handlers, which return early while c_loading is
        ' set.
        cmbOutMode.SelectedIndex = 0
        c_filterrow = New exceed.FilterRow(grdItems)
        With c_filterrow
            .AddDirectInteger("itmNumber", "[ordID]")
            .AddRangeDate("itmDate", "[ordDate]")
            .AddRangeDate("itmCreated", "[ordCreated]")
            .AddRangeDate("itmCompleted", "[ordCompleted]")
            .AddDirectInteger("itmContract", "[ordContract]")
            .AddTextField("itmType", "ctName")
            .AddTextField("itmClient", "clName")
            .AddTextField("itmGet", "clGetName")
            .AddTextField("itmAuthor", "mngName")
            .AddTextField("itmComment", "ordComment")
            .AddTextField("itmAuto", "carGosNumber")
            .AddTextField("itmMark", "cmkTitle")
            .AddDirectInteger("itmCard", "ordCard")
            With .AddRangeDouble("itmSumm", "ordSumm")
                .Min = 0
                .Max = 100000000
            End With
            With .AddRangeDouble("itmIncluded", "ordIncludedSumm")
                .Min = 0
                .Max = 100000000
            End With
            ' Inside the batch, the created-date range is preset to today, so the first load shows
            ' only orders created today.
            .BatchBegin()
            With CType(c_filterrow.GetField("itmCreated"), exceed.FilterRow.DateRangeField)
                .HaveMin = True
                .HaveMax = True
                .ValueMin = Today
                .ValueMax = Today
            End With
            .ChangeDate("itmCreated")
            .BatchEnd(True)
        End With
        cmbView.SelectedIndex = 0
        cmbCompleted.SelectedIndex = 0

        btnEdit.Enabled = Rights.GetRight("doc_editatt") = "True"
        btnMakeOutput.Enabled = Rights.GetRight("sd_allowmanualoutput") = "True"
        btnDeleteDoc.Visible = Rights.GetRight("doc_delete") = "True"
        btnDelete.Enabled = Rights.GetRight("ord_delete") = "True"
        btnDK.Enabled = Rights.GetRight("reg_viewrecs") = "True"
        If FormServices.IsSmallScreen Then
            itmGet.Visible = False
            itmType.Visible = False
            itmShop.Visible = False
        End If
        ' BuildOrgs and LoadRights must run before LoadItems because they fill c_filter slots 6
        ' and 11. c_loading is cleared last, so later changes do trigger reloads.
        BuildTree()
        BuildOrgs()
        LoadRights()
        LoadItems()
        BuildContext()
        c_loading = False
    End Sub
    Private Sub OpenOrder(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        celldataRowTemplate1Column1.DoubleClick, _
        celldataRowTemplate1Column11.DoubleClick, _
        celldataRowTemplate1Column12.DoubleClick, _
        celldataRowTemplate1Column13.DoubleClick, _
        celldataRowTemplate1Column14.DoubleClick, _
        celldataRowTemplate1Column15.DoubleClick
        ' The row's Tag holds the ordID, so any of these cells opens its order.
        Dim nOrder As New Order(CInt(sender.ParentRow.Tag))
        nOrder.OpenMe()
    End Sub


    Private Sub calDatePart_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Reloads on a change unless the form is still loading.
        If c_loading Then Return
        LoadItems()
    End Sub

    Private Sub calBegin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If c_loading Then Return
        LoadItems()
    End Sub

    ''' <summary>
    ''' On right-click, each menu entry is shown only if it is compatible with the clicked order and
    ''' enabled per its own check. The menu opens only if at least one entry is compatible.
    ''' </summary>
    Private Sub showContext(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim locContext As Point = Cursor.Position
            Dim nOrder As New Order(CInt(sender.ParentRow.Tag))
            ' This moves the menu to the cell's left edge, just below it. For example, cursor
            ' (500, 300), e.X 40, e.Y 5 and row height 20 give (460, 315).
            locContext.X = locContext.X - e.X
            locContext.Y = locContext.Y - (e.Y - sender.ParentRow.Height)
            Dim consterr As Boolean = False
            For Each cli As ToolStripMenuItem In ctxOrder.Items
                If TypeOf cli.Tag Is classOrderContextMenuItem Then
                    With CType(cli.Tag, classOrderContextMenuItem)
                        If .Compartable(nOrder) Then
                            cli.Visible = True
                            consterr = True
                        Else
                            cli.Visible = False
                        End If
                        If .Enabled(nOrder) Then
                            cli.Enabled = True
                        Else
                            cli.Enabled = False
                        End If
                    End With
                End If
            Next
            If consterr Then
                With ctxOrder
                    ' The clicked order is stored on the menu so a single-selection action can
                    ' reuse it.
                    .Tag = nOrder
                    .Show(locContext)
                End With
            End If
        End If
    End Sub

    Private Sub ContextDoAction(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ctxOrder.ItemClicked
        If TypeOf e.ClickedItem.Tag Is classOrderContextMenuItem Then
            Dim nContext As classOrderContextMenuItem = CType(e.ClickedItem.Tag, classOrderContextMenuItem)
            ' With one selected row, the order stored on the menu by showContext is used. With
            ' several, their Tags are joined, for example "101,205", and the orders are read from
            ' Orders into a list. With none selected, nothing happens.
            If grdItems.SelectedRows.Count = 1 Then
                With nContext
                    .DoAction(ctxOrder.Tag)
                End With
            ElseIf grdItems.SelectedRows.Count > 1 Then
                Dim ids As String = ""
                For Each dr As Xceed.Grid.DataRow In grdItems.SelectedRows
                    ids &= If(ids = "", "", ",") & dr.Tag
                Next
                Dim reOrders As SessionReader = Program.Session.ExecuteReader("select * from Orders where ordID in (" & ids & ")")
                Dim listOrders As New List(Of Order)
                While reOrders.Read
                    listOrders.Add(New Order(reOrders))
                End While
                reOrders.Close()
                nContext.DoAction(listOrders)
            End If
        End If
    End Sub

    Private Sub cmbOrg_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrg.SelectedIndexChanged
        If c_loading Then Return
        ' Index 0 holds the string entry, so choosing it restores the all-organisations list.
        If TypeOf cmbOrg.SelectedItem Is Organisation Then
            c_filter(6) = "rsOrg = " & cmbOrg.SelectedItem.ID
        Else
            c_filter(6) = $"rsOrg in ({all_org_ids})"
        End If
        LoadItems()
    End Sub

    Private Sub treeObject_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeObject.AfterSelect
        If c_loading Then Return
    End Sub

    ''' <summary>
    ''' On mouse-up, a Warehouse node filters by otdWarehouse and a Devision node by ordDevision.
    ''' Empty space or any other tag clears slot 1. The grid reloads only when slot 1 actually
    ''' changes, so clicking the same node again does not query.
    ''' </summary>
    Private Sub treeObject_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles treeObject.MouseUp
        Dim nd As TreeNode = treeObject.GetNodeAt(e.X, e.Y)
        Dim locF As String = ""
        If Not nd Is Nothing Then
            Dim locO As Object = nd.Tag
            If TypeOf locO Is Warehouse Then
                locF = "otdWarehouse = " & locO.ID
            ElseIf TypeOf locO Is Devision Then
                locF = "ordDevision = " & locO.ID
            End If
        Else
            locF = ""
        End If
        If locF <> c_filter(1) Then
            c_filter(1) = locF
            LoadItems()
        End If
    End Sub

    Private Sub cmbOutMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOutMode.SelectedIndexChanged
        If c_loading Then Return
        Select Case cmbOutMode.SelectedIndex
            Case 1 'Не отписанные
                c_filter(8) = "ordLockLevel = 0"
            Case 2 'Не активные
                ' Matches the same rows that LoadItems paints green: lock level 1, not completed,
                ' sum above the included sum.
                c_filter(8) = "(ordLockLevel = 1 and ordCompleted is null and ordSumm > isnull(ordIncludedSumm, 0))"
            Case 3 'Отписанные
                c_filter(8) = "ordLockLevel = 1"
            Case 4 '[Включенные]
                c_filter(8) = "([ordIncluded] is not null and ordLockLevel = 1)"
            Case Else
                c_filter(8) = ""
        End Select
        LoadItems()
    End Sub


    ''' <summary>
    ''' Works only for locked, uncompleted orders. After a successful re-include, the remainder cell
    ''' is recomputed from the Order object without reloading the grid. It is not rounded here, and
    ''' itmState and the cell's description are left unchanged.
    ''' </summary>
    Private Sub ReInclude(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate1Column115.DoubleClick
        Dim frm As New frmReincludeOrders
        Dim so As New Order(CInt(sender.ParentRow.Tag))
        If so.Locked And Not so.Completed Then
            If Not so.FillItems Then
                UI.Error("Не удалось подготовить заказ для формы вложения")
            Else
                If frm.ReInclude(so) Then
                    With CType(sender.ParentRow.Cells("itmInc"), DataCell)
                        .Value = so.CachedSumm - so.IncludedSumm
                        If .Value > 0 Then
                            .BackColor = Color.YellowGreen
                        ElseIf .Value < 0 Then
                            .BackColor = Color.OrangeRed
                        Else
                            .ResetBackColor()
                            .Value = Nothing
                        End If
                    End With
                End If
            End If
        End If
    End Sub
End Class
