' Shows cash summaries for retail contracts. On load it builds a tree of warehouses and their
' divisions. Selecting a division builds a Contract from that division's SaleContract, then
' refreshes the title, a running-balance history and the chosen day's operations. Expanding a
' detail row lists that day's realisations. c_loading keeps date changes from reloading data until
' the tree has been built, and both date changes and RefreshData do nothing until a contract is
' selected.
Imports soldaro.services
Imports soldaro.pos
Imports soldaro.services.SQL

Public Class frmCashInfo
    ''' <summary>
    ''' Stays True until frmCashInfo_Load has built the tree, so calDate_ValueChanged skips LoadDay
    ''' during initialisation.
    ''' </summary>
    Dim c_loading As Boolean = True
    ''' <summary>
    ''' Set in SelectDev together with c_devision. It is Nothing until a division node is picked.
    ''' </summary>
    Dim c_cont As Contract = Nothing
    Dim c_devision As Devision = Nothing

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the history grid from shop_kassainfo for the period from fifteen days ago to the end
    ''' of yesterday. Each row shows an opening balance, incoming and outgoing sums, and a closing
    ''' balance, and that closing balance becomes the next row's opening balance.
    ''' </summary>
    Private Sub LoadHistory(cont As Integer)
        Dim sqlSrc As New classSQLCollection
        With sqlSrc
            .Add("begin", Today.AddDays(-15), False)
            ' The end bound carries an explicit time so all of yesterday falls inside the range.
            .Add("end", CStr(Today.AddDays(-1)) & " 23:59:59", False)
            .Add("cont", cont, False)
        End With

        Dim sqlRead As SessionReader = Program.Session.ExecuteReader("exec shop_kassainfo " & sqlSrc.GetSPParameters, False, Nothing)
        grdHistory.DataRows.Clear()
        Dim rowSaldo As Xceed.Grid.DataRow
        Dim dblSaldo As Double = 0
        Dim firstRow As Boolean = True
        While sqlRead.Read
            If firstRow Then
                firstRow = False
                ' Only the first row supplies saldobegin. Later rows continue from the running
                ' total.
                dblSaldo = sqlRead("saldobegin")
            End If
            Dim dblSaldo0 As Double = dblSaldo
            rowSaldo = grdHistory.DataRows.AddNew
            rowSaldo.Cells("itmDate").Value = CDate(sqlRead("caldate"))

            With rowSaldo.Cells("itmSaldo")
                .Value = dblSaldo
                ' A zero balance is shown as an empty cell.
                If .Value = 0 Then .Value = Nothing
                If .Value > 0 Then
                    .ForeColor = Color.Green
                Else
                    .ForeColor = Color.OrangeRed
                End If
            End With

            If Not IsDBNull(sqlRead("insumm")) Then
                rowSaldo.Cells("itmIn").Value = CDbl(sqlRead("insumm"))
                dblSaldo += sqlRead("insumm")
            End If

            If Not IsDBNull(sqlRead("outsumm")) Then
                ' The out column shows outsumm with its sign flipped, while the raw outsumm is
                ' added to the balance. For example, saldobegin 100, insumm 50 and outsumm -30
                ' give an out cell of 30 and a closing balance of 120.
                rowSaldo.Cells("itmOut").Value = CDbl(-sqlRead("outsumm"))
                dblSaldo += sqlRead("outsumm")
            End If

            With rowSaldo.Cells("itmEndSaldo")
                .Value = dblSaldo
                If .Value = 0 Then .Value = Nothing
                If .Value > 0 Then
                    .ForeColor = Color.Green
                Else
                    .ForeColor = Color.OrangeRed
                End If
            End With

            ' The difference is only written when the balance moved. In the example above it is
            ' 100 - 120 = -20, and a negative difference is coloured green.
            If dblSaldo0 <> dblSaldo Then
                With rowSaldo.Cells("itmSaldoDiff")
                    .Value = dblSaldo0 - dblSaldo
                    If .Value = 0 Then .Value = Nothing
                    If .Value < 0 Then
                        .ForeColor = Color.Green
                    Else
                        .ForeColor = Color.OrangeRed
                    End If
                End With
            End If
            rowSaldo.EndEdit()
        End While
        sqlRead.Close()
        ' After the loop this holds the closing balance of the last row, or 0.00 when the query
        ' returned no rows.
        lblSaldoBegin.Text = FormatNumber(dblSaldo, 2)
    End Sub

    Private Sub SelectContract(cont As Integer)
        LoadHistory(cont)
    End Sub

    Private Sub frmCashInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadDevisions()
        c_loading = False
    End Sub

    Private Sub LoadDay(caldate As Date, cont As Integer)
        ' Lists one day's operations from shop_kassatoday. A positive csum goes to the in column,
        ' a negative csum is shown as a positive amount in the out column, and a null or zero csum
        ' leaves both cells empty.
        Dim sqlRead As SessionReader = Program.Session.ExecuteReader("exec shop_kassatoday '" & caldate.ToShortDateString & "', " & cont, False, Nothing)
        grdItems.DataRows.Clear()
        While sqlRead.Read
            Dim rowSaldo As Xceed.Grid.DataRow = grdItems.DataRows.AddNew

            rowSaldo.Cells("itmType").Value = CStr(sqlRead("ctitle"))
            If Not IsDBNull(sqlRead("csum")) Then
                If sqlRead("csum") > 0 Then
                    rowSaldo.Cells("itmDescIn").Value = CDbl(sqlRead("csum"))
                ElseIf sqlRead("csum") < 0 Then
                    rowSaldo.Cells("itmDescOut").Value = CDbl(-sqlRead("csum"))
                End If
            End If

            ' Rows flagged bolded = 1 take the summary row's font. Other rows get a plus/minus
            ' button that opens the realisations detail grid.
            If sqlRead("bolded") = 1 Then
                rowSaldo.Font = SummaryRow1.Font
            Else
                rowSaldo.ShowPlusMinus = Xceed.Grid.ShowPlusMinus.True
            End If
            rowSaldo.EndEdit()
        End While
        sqlRead.Close()
    End Sub

    Private Sub LoadDevisions()
        Dim filters() As String = {""}
        ' The cash_scope right limits the tree. "self" keeps only the current division, "shop"
        ' keeps its warehouse, and any other value applies no filter.
        If Rights.GetRight("cash_scope") = "self" Then
            filters(0) = "otdID = " & DevisionServices.CurrentDevision.ID
        ElseIf Rights.GetRight("cash_scope") = "shop" Then
            filters(0) = "whID = " & DevisionServices.CurrentDevision.Warehouse
        End If

        Program.Session.ExecuteReader("select * from [dbo].[Warehouse] inner join devision on [otdWarehouse] = [whID] " & mdlSQL.GetFilter(filters) & " order by [whName], [otdName]",
            Sub(r As soldaro.services.Session.ReaderArgs)
                Dim treeWh As TreeNode = Nothing
                Dim whid As Integer
                While r.Read
                    Dim dev As Devision
                    ' Rows arrive ordered by warehouse name, so a new warehouse node starts
                    ' whenever whID changes, and each division is added under the most recent
                    ' warehouse node.
                    If whid <> r.Values("whID") Then
                        Dim wh As New Warehouse(r)
                        treeWh = treeDevs.Nodes.Add(wh.Name)
                        treeWh.Tag = wh
                        whid = r.Values("whID")
                    End If

                    dev = New Devision(r)
                    Dim treeDev As TreeNode = treeWh.Nodes.Add(dev.Name)
                    treeDev.Tag = dev
                End While
            End Sub, 60)
        treeDevs.ExpandAll()
    End Sub

    Private Sub calDate_ValueChanged(sender As Object, e As EventArgs) Handles calDate.ValueChanged
        If c_loading Then Return
        If c_cont Is Nothing Then Return
        LoadDay(calDate.Value, c_cont.ID)
    End Sub

    Private Sub RefreshKKM()
        Dim kkm As New Cash(CInt(c_devision.HasCash))
    End Sub

    Private Sub RefreshData()
        If c_cont Is Nothing Then Return
        lblTitle.Text = "Сводка по розничному договору """ & c_cont.Title & """"
        RefreshKKM()
        LoadHistory(c_cont.ID)
        LoadDay(calDate.Value, c_cont.ID)
    End Sub

    Private Sub SelectDev(sender As Object, e As TreeViewEventArgs) Handles treeDevs.AfterSelect
        ' Only division nodes react to selection; warehouse nodes are ignored.
        If TypeOf (e.Node.Tag) Is Devision Then
            Dim dev As Devision = e.Node.Tag
            c_devision = dev
            c_cont = New Contract(dev.SaleContract, Nothing)
            RefreshData()
        End If
    End Sub

    Private Sub ShowRealisations(sender As Object, e As EventArgs) Handles detailGridTemplate1.CollapsedChanged
        Dim grid As Xceed.Grid.DetailGrid = sender
        If grid.Collapsed Then Return
        ' Loads realisations for the current contract on the date held in calDate.
        Dim sqlRead As SessionReader = Program.Session.ExecuteReader("select * from shop_kassarealisations where pioContract = " & c_cont.ID & " and cast(pioDate as date) = '" & calDate.Value.ToShortDateString & "'", False, Nothing)
        Try
        grid.DataRows.Clear()
        While sqlRead.Read
            Dim rowOrder As Xceed.Grid.DataRow = grid.DataRows.AddNew
            rowOrder.Cells("itmID").Value = CInt(sqlRead("ordID"))
            rowOrder.Cells("itmClient").Value = CStr(sqlRead("clName"))
            rowOrder.Cells("itmCont").Value = CInt(sqlRead("ordContract"))
            rowOrder.Cells("itmProvodka").Value = CDbl(sqlRead("pioSum"))
            rowOrder.Cells("itmSumm").Value = CDbl(sqlRead("ordSumm"))
            rowOrder.Cells("itmDes").Value = CStr(sqlRead("pioDescription"))
            rowOrder.Cells("itmAuthoe").Value = CStr(sqlRead("mngName"))

            ' A row is highlighted when its posting is not the exact negative of the order sum.
            ' For example, pioSum -500 with ordSumm 500 stays unhighlighted.
            If sqlRead("pioSum") <> -sqlRead("ordSumm") Then
                rowOrder.BackColor = Color.Khaki
            End If
            rowOrder.EndEdit()
        End While
        Finally
            sqlRead.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Clicking a date cell moves calDate, and its ValueChanged handler then reloads that day's
    ''' operations.
    ''' </summary>
    Private Sub SetDate(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.Click
        calDate.Value = sender.Value
    End Sub
End Class
