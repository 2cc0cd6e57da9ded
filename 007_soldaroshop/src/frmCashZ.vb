''' <summary>
''' Shows cash, card and RS in/out totals for a date range, for either one fiscal cash register or a
''' whole organisation. On load the tree is filled with organisations and their fiscal registers,
''' and the start date is set. After that, selecting a node, changing either date or pressing
''' refresh calls LoadItems. LoadItems passes the range and the selected id to the kassa_cashrecords
''' procedure and rebuilds the grid from its rows. c_cash and c_firm hold the current selection, and
''' c_loading keeps the event handlers idle until loading is done.
''' </summary>
Public Class frmCashZ
    Private c_filter As String() = New String() {""}
    ''' <summary>
    ''' Id of the selected register, or 0 when an organisation or nothing is selected.
    ''' </summary>
    Private c_cash As Integer = 0
    ''' <summary>
    ''' Id of the selected organisation, or 0 when a register or nothing is selected.
    ''' </summary>
    Private c_firm As Integer = 0
    ''' <summary>
    ''' Stays True until frmCashZ_Load finishes, so events raised while the form is being filled do
    ''' not query the database.
    ''' </summary>
    Private c_loading As Boolean = True

    Private Sub LoadItems()
        ' With nothing selected there is no filter to send, so the grid is left untouched.
        If (c_cash = 0 And c_firm = 0) Then Exit Sub

        Dim sql As New soldaro.services.SQL.classSQLCollection
        With sql
            .Add("begin", Me.calBegin.Value.ToShortDateString, False)
            ' The end date gets 23:59:59 so that records made at any time on the last day fall
            ' inside the range. The begin date is just the date, so it starts at midnight.
            .Add("end", Me.calEnd.Value.ToShortDateString + " 23:59:59", False)
            ' The unset id is added as Nothing instead of 0, so the procedure receives at most one
            ' of cash and firm as a real value.
            If (c_cash > 0) Then .Add("cash", c_cash, False) Else .Add("cash", Nothing, False)
            If (c_firm > 0) Then .Add("firm", c_firm, False) Else .Add("firm", Nothing, False)
        End With
        soldaro.shop.Program.Session.ExecuteReader("exec kassa_cashrecords " + sql.GetSPParameters(),
                                               Sub(e As soldaro.services.Session.ReaderArgs)
                                                   ' On failure the grid is neither cleared nor
                                                   ' refilled and keeps its previous rows.
                                                   If (e.IsOk) Then
                                                       ' Old rows are cleared so that each load replaces
                                                       ' the grid contents rather than adding to them.
                                                       Me.grd.BeginInit()
                                                       Me.grd.DataRows.Clear()
                                                       Do While e.Reader.Read
                                                           Dim drow As Xceed.Grid.DataRow = Me.grd.DataRows.AddNew
                                                           drow.Cells("itmDate").Value = CDate(e.Reader("dt"))

                                                           Dim in_val As Double = 0
                                                           Dim out_val As Double = 0
                                                           ' A NULL sum leaves its cell blank and counts as 0
                                                           ' in the net values below.
                                                           If Not IsDBNull(e.Reader("inSum")) Then
                                                               drow.Cells("itmIn").Value = CDbl(e.Reader("inSum"))
                                                               in_val = CDbl(e.Reader("inSum"))
                                                           End If

                                                           If Not IsDBNull(e.Reader("outSum")) Then
                                                               drow.Cells("itmOut").Value = CDbl(e.Reader("outSum"))
                                                               out_val = CDbl(e.Reader("outSum"))
                                                           End If

                                                           Dim in_card_val As Double = 0
                                                           Dim out_card_val As Double = 0
                                                           If Not IsDBNull(e.Reader("inCardSum")) Then
                                                               drow.Cells("itmCardsIn").Value = CDbl(e.Reader("inCardSum"))
                                                               in_card_val = CDbl(e.Reader("inCardSum"))
                                                           End If

                                                           If Not IsDBNull(e.Reader("outCardSum")) Then
                                                               drow.Cells("itmCardOut").Value = CDbl(e.Reader("outCardSum"))
                                                               out_card_val = CDbl(e.Reader("outCardSum"))
                                                           End If
                                                           ' The card net is only written when it is non-zero.
                                                           ' For example, 500 in and 200 out gives 300, while
                                                           ' 500 in and 500 out leaves the cell blank.
                                                           If Not ((in_card_val - out_card_val) = 0) Then
                                                               drow.Cells("itmCard").Value = in_card_val - out_card_val
                                                           End If

                                                           Dim in_rs_val As Double = 0
                                                           Dim out_rs_val As Double = 0
                                                           If Not IsDBNull(e.Reader("inRSSum")) Then
                                                               in_rs_val = CDbl(e.Reader("inRSSum"))
                                                               drow.Cells("itmRSIn").Value = in_rs_val
                                                           End If

                                                           If Not IsDBNull(e.Reader("outRSSum")) Then
                                                               out_rs_val = CDbl(e.Reader("outRSSum"))
                                                               drow.Cells("itmRSOut").Value = out_rs_val
                                                           End If

                                                           ' Same rule for RS: the net is written only when in
                                                           ' and out differ.
                                                           If Not ((in_rs_val - out_rs_val) = 0) Then
                                                               drow.Cells("itmRSTot").Value = in_rs_val - out_rs_val
                                                           End If

                                                           ' The cash balance is always written, even when it
                                                           ' is zero. A missing inSum or outSum counts as 0, so
                                                           ' 1200 in and no spending gives 1200; 1200 in and
                                                           ' 300 out gives 900.
                                                           drow.Cells("itmBalance").Value = in_val - out_val
                                                           ' Commits the row begun by AddNew before the next
                                                           ' record is read.
                                                           drow.EndEdit()
                                                       Loop
                                                       Me.grd.EndInit()
                                                   End If
                                               End Sub, 60)
    End Sub
    Private Sub LoadCashes()
        ' Starts at -1 so that the first row always opens a new organisation node.
        Dim last_firm As Integer = -1
        Dim firm_node As TreeNode = Nothing

        ' Rows come ordered by organisation name, so each organisation's registers arrive one
        ' after another. The grouping below depends on that order, because a new node starts
        ' whenever orgID changes.
        soldaro.shop.Program.Session.ExecuteReader("select * from [dbo].[Cash] inner join [dbo].[Organisations] on kkmFirm = orgID where [kkmIsFiscal] = 1 order by orgName, [kkmTitle]",
                                    Sub(reader As soldaro.services.Session.ReaderArgs)
                                        Do While reader.Read
                                            ' A change of orgID means the previous organisation's
                                            ' node has all its children, so that node is added to
                                            ' the tree now.
                                            If reader.Values("orgID") <> last_firm Then
                                                last_firm = reader.Values("orgID")
                                                If Not (firm_node Is Nothing) Then
                                                    Me.treeCashes.Nodes.Add(firm_node)
                                                End If
                                                ' The organisation and the register are both built
                                                ' from the same joined row.
                                                Dim firm As New Organisation(reader.Reader)
                                                Dim o_node As TreeNode = New TreeNode(firm.Name)
                                                o_node.Tag = firm
                                                firm_node = o_node
                                            End If
                                            Dim cash As New Cash(reader)
                                            Dim nodeKkm As New TreeNode(cash.Title)
                                            nodeKkm.Tag = cash
                                            ' Inactive registers are still listed but shown in
                                            ' gray.
                                            If (Not cash.IsActive) Then
                                                nodeKkm.ForeColor = Color.Gray
                                            End If
                                            firm_node.Nodes.Add(nodeKkm)
                                        Loop
                                    End Sub, 60)
        ' The last organisation never meets a change of orgID inside the loop, so it is added
        ' here. If no rows came back, the tree stays empty.
        If Not (firm_node Is Nothing) Then Me.treeCashes.Nodes.Add(firm_node)
        Me.treeCashes.ExpandAll()
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub frmCashZ_Load(sender As Object, e As EventArgs) Handles Me.Load
        soldaro.services.TreeViewEx.AttachHighlighter(treeCashes)

        ' Runs while c_loading is still True, so any selection events raised while the tree fills
        ' do not load data.
        Me.LoadCashes()

        ' Sets the default range to start seven days before today. The ValueChanged this raises
        ' exits early because c_loading is still set.
        Me.calBegin.Value = Today.AddDays(-7)
        Me.c_loading = False
    End Sub

    Private Sub treeCashes_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeCashes.AfterSelect
        If (Me.c_loading) Then Exit Sub

        ' A register node clears the organisation id and an organisation node clears the register
        ' id, so only one filter is set at a time. Nodes with any other tag do nothing.
        If (TypeOf (e.Node.Tag) Is Cash) Then
            Me.c_cash = e.Node.Tag.ID
            Me.c_firm = 0
            Me.LoadItems()
        ElseIf (TypeOf (e.Node.Tag) Is Organisation) Then
            Me.c_cash = 0
            Me.c_firm = e.Node.Tag.ID
            Me.LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Handles both date pickers, so changing either end of the range reloads the grid for the
    ''' current selection.
    ''' </summary>
    Private Sub calBegin_ValueChanged(sender As Object, e As EventArgs) Handles calEnd.ValueChanged, calBegin.ValueChanged
        If (Me.c_loading) Then Exit Sub
        Me.LoadItems()
    End Sub

    Private Sub BtnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' Reruns the query with the current selection and dates; it does nothing while no node has
        ' been selected.
        Me.LoadItems()
    End Sub
End Class
