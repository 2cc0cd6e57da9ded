Imports taa.ui

Partial Public Class frmZPVedomost
    ''' <summary>
    ''' These images are shared by every instance of the form. c_lock marks locked periods and
    ''' corrections, and c_outed marks employees who have been paid out.
    ''' </summary>
    Private Shared ReadOnly c_lock As Image = SystemIcons.Shield.ToBitmap, c_outed As Image = SystemIcons.Information.ToBitmap
    ''' <summary>
    ''' Each row counts balance − avance either as still to pay or as paid, depending on
    ''' zfxOutputed. Example: an unpaid row (balance 100, avance 30) and a paid row (50, 10) give
    ''' topay 70 and outed 40.
    ''' </summary>
    Private Const Sums As String = "sum(sumIn) sumIn, sum(sumOut) sumOut, sum(corIn) corIn, sum(corOut) corOut, sum(balance) balance, sum(avance) avance, sum(case when zfxOutputed is null then balance - avance else 0 end) topay, sum(case when zfxOutputed is null then 0 else balance - avance end) outed"

    ''' <summary>
    ''' Rows of the sheet under the conditions given as pairs (text, value) and those of the user's reach:
    ''' zp_vedomostsimple limits the departments, zp_veddepth "year" the last twelve months.
    ''' </summary>
    Private Function Query(head As String, tail As String, ParamArray conds() As Object) As services.SessionReader
        ' f holds the condition texts and v their values. add gives each text the placeholder @pN,
        ' where N is the index its value gets in v, so the two lists stay aligned.
        Dim f As New List(Of String), v As New List(Of Object)
        Dim add = Sub(c As String, x As Object)
                      f.Add(c & " @p" & v.Count)
                      v.Add(x)
                  End Sub
        ' conds is read in pairs. Example: ("perID =", 5, "whID =", 7) gives "perID = @p0" and
        ' "whID = @p1". An odd count throws IndexOutOfRangeException.
        For i = 0 To conds.Length - 1 Step 2
            add(conds(i), conds(i + 1))
        Next
        ' The rights conditions are added after the caller's conditions, so their placeholders
        ' follow on from the caller's numbering.
        Select Case Rights.GetRight("zp_vedomostsimple")
            Case "devision" : add("otdID =", ManagersService.CurrentManager.Otdel)
            Case "shop" : add("whID =", shop.DevisionServices.CurrentDevision.Warehouse)
        End Select
        ' Months are counted as year*12+month. Example: in month 3 of year Y the limit is
        ' Y*12+3−12, so rows from month 4 of year Y−1 through now remain.
        If Rights.GetRight("zp_veddepth") = "year" Then add("perYear * 12 + perMonth >", Today.Year * 12 + Today.Month - 12)
        ' The filter built from f goes between the view name and tail. This is why tail carries
        ' the group by and order by clauses.
        Return PublicData.Session.QueryReader(head & " from [dbo].[finance_ZPVedomost]" & mdlSQL.GetFilter(f.ToArray) & tail, v.ToArray)
    End Function

    Private Sub LoadPeriods()
        ' Gives one row per period, newest first.
        Dim r = Query("select perID, perYear, perMonth, perLocked, " & Sums, "group by perID, perYear, perMonth, perLocked order by perYear desc, perMonth desc")
        grdItems.DataRows.Clear()
        While r.Read
            Dim row = grdItems.DataRows.AddNew
            ' perID is kept in the row Tag. The warehouse and manager levels read it through
            ' ParentDataRow.
            row.Tag = CInt(r("perID"))
            row.Cells("itmYear").Value = CInt(r("perYear"))
            row.Cells("itmMonth").Value = MonthName(CInt(r("perMonth")))
            row.Cells("itmPerIn").Value = CDbl(r("sumIn"))
            row.Cells("itmPerOut").Value = CDbl(r("sumOut"))
            row.Cells("itmPerCorIn").Value = CDbl(r("corIn"))
            row.Cells("itmPerCorOut").Value = CDbl(r("corOut"))
            ' The total column shows the unpaid remainder (topay), not the balance.
            row.Cells("itmPerTotal").Value = CDbl(r("topay"))
            row.Cells("itmPeritog").Value = CDbl(r("balance"))
            row.Cells("itmPerAvance").Value = CDbl(r("avance"))
            If CBool(r("perLocked")) Then row.Cells("perLock").Value = c_lock
            row.EndEdit()
        End While
        r.Close()
    End Sub

    Private Sub ExpandPoints(sender As Object, e As EventArgs) Handles grdPoints.CollapsedChanged
        Dim g As Xceed.Grid.DetailGrid = sender
        ' CollapsedChanged fires on collapse as well as on expand. Only an expand re-queries, and
        ' it replaces the rows each time.
        If g.Collapsed Then Return
        ' Gives the per-warehouse sums within the period held in the parent row's Tag.
        Dim r = Query("select whID, whName, " & Sums, "group by whID, whName order by whName", "perID =", g.ParentDataRow.Tag)
        g.DataRows.Clear()
        While r.Read
            Dim row = g.DataRows.AddNew
            ' whID goes into the Tag so that FillManagers can filter the employees by warehouse.
            row.Tag = CInt(r("whID"))
            row.Cells("itmPoint").Value = CStr(r("whName"))
            row.Cells("itmPntIn").Value = CDbl(r("sumIn"))
            row.Cells("itmPntOut").Value = CDbl(r("sumOut"))
            row.Cells("itmPntCorIn").Value = CDbl(r("corIn"))
            row.Cells("itmPntCorOut").Value = CDbl(r("corOut"))
            ' At warehouse level the total is the amount already paid out (outed), unlike the
            ' period level, which shows topay.
            row.Cells("itmPntTotal").Value = CDbl(r("outed"))
            row.EndEdit()
        End While
        r.Close()
    End Sub

    Private Sub ExpandManagers(sender As Object, e As EventArgs) Handles grdManager.CollapsedChanged
        ' sender is late-bound here. FillManagers gets the DetailGrid that raised the event.
        If Not sender.Collapsed Then FillManagers(sender)
    End Sub

    Private Sub FillManagers(g As Xceed.Grid.DetailGrid)
        ' The period is two levels up: the manager grid's parent row is a warehouse row, whose
        ' grid's parent row is the period row.
        Dim per = g.ParentDataRow.ParentGrid.ParentDataRow.Tag
        Dim r = Query("select *", "order by mngFullName", "perID =", per, "whID =", g.ParentDataRow.Tag)
        g.DataRows.Clear()
        While r.Read
            Dim row = g.DataRows.AddNew
            ' zfxID identifies the employee's record for the period. The founds and corrections
            ' details, CurrentFix and Discard all use it.
            row.Tag = CInt(r("zfxID"))
            row.Cells("itmManager").Value = CStr(r("mngFullName"))
            row.Cells("itmDev").Value = CStr(r("otdName"))
            ' dolgn may be null, and in that case the cell stays empty.
            If Not IsDBNull(r("dolgn")) Then row.Cells("itmDolgn").Value = CStr(r("dolgn"))
            row.Cells("itmSumIn").Value = CDbl(r("sumIn"))
            row.Cells("itmSumOut").Value = CDbl(r("sumOut"))
            row.Cells("itmCorIn").Value = CDbl(r("corIn"))
            row.Cells("itmCorOut").Value = CDbl(r("corOut"))
            row.Cells("itmBalance").Value = CDbl(r("balance"))
            row.Cells("itmAvance").Value = CDbl(r("avance"))
            ' The saldo is computed per row as balance − avance, the same difference that Sums
            ' splits into topay and outed.
            row.Cells("itmSaldo").Value = CDbl(r("balance")) - CDbl(r("avance"))
            ' A paid-out row gets the icon, the payout date and the user who made it. Unpaid rows
            ' leave these cells empty.
            If Not IsDBNull(r("zfxOutputed")) Then
                row.Cells("itmOuted").Value = c_outed
                row.Cells("itmOutDate").Value = CDate(r("zfxOutputed"))
                row.Cells("itmOuter").Value = CStr(r("zfxOutputUser"))
            End If
            row.EndEdit()
        End While
        r.Close()
    End Sub

    Private Sub ExpandFounds(sender As Object, e As EventArgs) Handles grdFounds.CollapsedChanged
        Dim g As Xceed.Grid.DetailGrid = sender
        If g.Collapsed Then Return
        ' Gives the entry sums of one employee record (parent row Tag = zfxID), grouped by found.
        Dim r = PublicData.Session.QueryReader("select zpsFound, sum(zpfSumIn) sumIn, sum(zpfSumOut) sumOut from [dbo].[FinanceZPFixedEntry] inner join [dbo].[FinanceZP] on zpsID = zpfZPS where zpfFix = @p0 group by zpsFound", g.ParentDataRow.Tag)
        g.DataRows.Clear()
        While r.Read
            Dim row = g.DataRows.AddNew, id = CInt(r("zpsFound"))
            ' A found id that is absent from ZPFounds is shown as its number.
            Dim fnd = ZPFoundsModule.ZPFounds.Cast(Of ZPFound).FirstOrDefault(Function(f) f.ID = id)
            row.Cells("itmFound").Value = If(fnd Is Nothing, CStr(id), fnd.Name)
            row.Cells("itmIn").Value = CDbl(r("sumIn"))
            row.Cells("itmOut").Value = CDbl(r("sumOut"))
            row.EndEdit()
        End While
        r.Close()
    End Sub

    Private Sub ExpandCorrects(sender As Object, e As EventArgs) Handles grdCorrects.CollapsedChanged
        If Not sender.Collapsed Then FillCorrects(sender)
    End Sub

    Private Sub FillCorrects(g As Xceed.Grid.DetailGrid)
        ' The left join keeps corrections that have no type. For those zpctTitle is null and the
        ' type cell stays empty.
        Dim r = PublicData.Session.QueryReader("select * from [dbo].[FinanceZPCorrect] left outer join [dbo].[FinanceZPCorrectType] on zpctID = zpcType where zpcFix = @p0 order by zpcCreated", g.ParentDataRow.Tag)
        g.DataRows.Clear()
        While r.Read
            ' The row keeps the correction object so that the context menu and EditCorrect can use
            ' it without reloading.
            Dim c As New FinanceZPCorrect(r), row = g.DataRows.AddNew
            row.Tag = c
            row.Cells("corTitle").Value = c.Comment
            row.Cells("corSum").Value = c.Sum
            row.Cells("itmAuthor").Value = c.Author
            row.Cells("itmDate").Value = c.Created
            If Not IsDBNull(r("zpctTitle")) Then row.Cells("corType").Value = CStr(r("zpctTitle"))
            If c.IsPreout Then row.Cells("corAvance").Value = "Да"
            If c.Locked Then row.Cells("corLock").Value = c_lock
            row.EndEdit()
        End While
        r.Close()
    End Sub

    Private Sub ShowManagerMenu(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate3Column1.MouseUp, celldataRowTemplate3Column11.MouseUp, celldataRowTemplate3Column12.MouseUp, celldataRowTemplate3Column13.MouseUp, celldataRowTemplate3Column14.MouseUp, celldataRowTemplate3Column15.MouseUp
        ' Only a right click opens the menu. The clicked row is stored in ctxManager.Tag, and all
        ' the menu handlers read it from there.
        If e.Button <> MouseButtons.Right Then Return
        ctxManager.Tag = sender.ParentRow
        ctxManager.Show(Cursor.Position)
    End Sub

    Private Sub ShowCorrectMenu(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate5Column1.MouseUp, celldataRowTemplate5Column11.MouseUp, celldataRowTemplate5Column12.MouseUp
        If e.Button <> MouseButtons.Right Then Return
        ctxCorrect.Tag = sender.ParentRow
        ctxCorrect.Show(Cursor.Position)
    End Sub

    Private ReadOnly Property CurrentFix As shop.FinanceZPFixed
        Get
            ' Each access builds a new FinanceZPFixed from the zfxID in the menu row's Tag.
            Return New shop.FinanceZPFixed(CInt(ctxManager.Tag.Tag))
        End Get
    End Property

    ''' <summary>Reloads the employee list (and so the sums) that holds the row the menu was opened on.</summary>
    Private Sub RefreshManagers(row As Xceed.Grid.DataRow)
        ' FillManagers re-reads the period and warehouse from the parents of row's grid and
        ' replaces all of that grid's rows.
        FillManagers(row.ParentGrid)
    End Sub

    Private Sub ctxManager_Opening(sender As Object, e As ComponentModel.CancelEventArgs) Handles ctxManager.Opening
        ' The paid-out state decides which actions are offered: corrections, discard and output
        ' before payout, and only return after it.
        Dim outed = CurrentFix.IsOutputed
        btnAddCorrect.Enabled = Not outed
        btnDiscard.Enabled = Not outed AndAlso Rights.GetRight("zp_decalc") = "True"
        btnDropOutput.Enabled = outed
        mnuOutputVia.Enabled = Not outed
        mnuOutputVia.DropDownItems.Clear()
        ' Lists contracts of type 90 assigned to the current department ID or to its warehouse.
        ' Each menu item carries its contID in Tag.
        Dim r = PublicData.Session.QueryReader("select contID, contTitle from [dbo].[Contract] where contType = 90 and contAssign in (@p0, @p1) order by contTitle", shop.DevisionServices.CurrentDevision.ID, shop.DevisionServices.CurrentDevision.Warehouse)
        While r.Read
            mnuOutputVia.DropDownItems.Add(CStr(r("contTitle"))).Tag = CInt(r("contID"))
        End While
        r.Close()
        ' With the zp_outany right, an extra item with Tag 0 allows output without a fund.
        If Rights.GetRight("zp_outany") = "True" Then mnuOutputVia.DropDownItems.Add("Без фонда").Tag = 0
    End Sub

    Private Sub mnuOutputVia_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles mnuOutputVia.DropDownItemClicked
        ctxManager.Close()
        ' The value passed is the contract id of the chosen item, or 0 for "Без фонда".
        CurrentFix.MakeOutput(CInt(e.ClickedItem.Tag))
        RefreshManagers(ctxManager.Tag)
    End Sub

    Private Sub btnDropOutput_Click(sender As Object, e As EventArgs) Handles btnDropOutput.Click
        CurrentFix.MakeReturn()
        RefreshManagers(ctxManager.Tag)
    End Sub

    Private Sub btnAddCorrect_Click(sender As Object, e As EventArgs) Handles btnAddCorrect.Click
        ' The new correction is bound to the employee record of the row the menu was opened on.
        Dim c As New FinanceZPCorrect(0) With {.Fix = CInt(ctxManager.Tag.Tag)}
        If New frmZPCorrect().Edit(c) Then RefreshManagers(ctxManager.Tag)
    End Sub

    Private Sub btnDiscard_Click(sender As Object, e As EventArgs) Handles btnDiscard.Click
        If Not UI.Question("Отменить начисления сотруднику за период?", Nothing) Then Return
        Dim id = CInt(ctxManager.Tag.Tag), q As New QueryBatch
        ' The order matters. First the entries go, then the corrections that are not advances. The
        ' record itself is deleted only if no correction remains, so a record that still has
        ' advance (preout) corrections survives.
        q.Add("delete from [dbo].[FinanceZPFixedEntry] where [zpfFix] = @p0", id)
        q.Add("delete from [dbo].[FinanceZPCorrect] where [zpcFix] = @p0 and [zpcIsPreout] = 0", id)
        q.Add("delete from [dbo].[FinanceZPFixed] where [zfxID] = @p0 and not exists (select 1 from [dbo].[FinanceZPCorrect] where [zpcFix] = @p0)", id)
        ' The batch result decides between reloading the employee list and showing LastException.
        If PublicData.Session.QueryCollection(q) Then RefreshManagers(ctxManager.Tag) Else UI.Error(PublicData.Session.LastException, Nothing)
    End Sub

    Private Sub ctxCorrect_Opening(sender As Object, e As ComponentModel.CancelEventArgs) Handles ctxCorrect.Opening
        Dim c As FinanceZPCorrect = ctxCorrect.Tag.Tag
        ' Deleting is allowed with the zp_correctsecured right, or to the author of a correction
        ' that is not locked.
        btnDelete.Enabled = Rights.GetRight("zp_correctsecured") = "True" OrElse (Not c.Locked AndAlso c.Author = PublicData.Session.CurrentLogin.Login)
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim c As FinanceZPCorrect = ctxCorrect.Tag.Tag
        If Not UI.Question("Удалить корректировку?", Nothing) Then Return
        Dim q As New QueryBatch
        ' Money movements and cash outputs linked by the correction's GUID text are removed in the
        ' same batch, before the correction itself.
        q.Add("delete from [dbo].[MoneyIO] where [pioLink] = @p0", c.GUID.ToString)
        q.Add("delete from [dbo].[CashOutputs] where [outLink] = @p0", c.GUID.ToString)
        q.Add("delete from [dbo].[FinanceZPCorrect] where [zpcID] = @p0", c.ID)
        If PublicData.Session.QueryCollection(q) Then
            ' The correction row's grid belongs to a manager row, so the employee list holding
            ' that manager row is the one reloaded.
            RefreshManagers(CType(ctxCorrect.Tag, Xceed.Grid.DataRow).ParentGrid.ParentDataRow)
        Else
            UI.Error(PublicData.Session.LastException, Nothing)
        End If
    End Sub

    Private Sub EditCorrect(sender As Object, e As EventArgs) Handles celldataRowTemplate5Column1.DoubleClick, celldataRowTemplate5Column11.DoubleClick, celldataRowTemplate5Column12.DoubleClick
        Dim row As Xceed.Grid.DataRow = sender.ParentRow
        If New frmZPCorrect().Edit(row.Tag) Then RefreshManagers(row.ParentGrid.ParentDataRow)
    End Sub

    Private Sub frmZPVedomost_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only the period level is loaded here. The detail levels query when they are expanded.
        LoadPeriods()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadPeriods()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
