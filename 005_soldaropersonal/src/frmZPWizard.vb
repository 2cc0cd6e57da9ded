' Guides the user through a wizard for calculating pay. It lists open, locked financial periods,
' then lists the workers the user may accrue pay for, runs the calculation for each chosen period
' on a background worker, shows the results as a worker → division → fund drill-down, and on
' Finish writes the new accruals in one batch. The comma-separated ID strings `periods` and
' `users` are built when a page validates forward. They are reused by LoadManagers, the worker and
' the Finish queries, so the period page must pass before the managers page. `c_results` holds the
' calculation output that every sum, expand and save routine reads.
Imports soldaro.pos
Imports lordetra.ui

Public Class frmZPWizard
    ''' <summary>
    ''' Comma-separated manager IDs taken from the checked rows of grdManagers. It is rebuilt each
    ''' time the managers page passes forward and is placed straight into the SQL IN lists on
    ''' Finish.
    ''' </summary>
    Private users As String = ""
    ''' <summary>
    ''' Comma-separated period IDs taken from the checked rows of grdPeriod. It is cleared when the
    ''' user steps back from the managers page.
    ''' </summary>
    Private periods As String = ""

    ''' <summary>
    ''' Flips the boolean value of the clicked check cell. `sender` is used late-bound, so the
    ''' cell's Value is read and written without a cast.
    ''' </summary>
    Private Sub celldataRowTemplate1Column14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column14.Click
        sender.Value = Not (sender.Value)
    End Sub
    ''' <summary>
    ''' Loads at most 24 periods that are not closed but are locked, newest year and month first.
    ''' The row Tag keeps perID, which wipPeriod_PageValidating later joins into `periods`, and the
    ''' month number is shown as its month name.
    ''' </summary>
    Private Sub LoadPeriods()
        Dim read As soldaro.services.SessionReader = PublicData.Session.ExecuteReader("select top 24 * from personal_Periods where perClosed = 0 and [perLocked] = 1 order by perYear desc, perMonth desc")
        While read.Read
            Dim dr As Xceed.Grid.DataRow

            dr = grdPeriod.DataRows.AddNew()
            dr.Tag = read("perID")

            dr.Cells("perID").Value = CInt(read("perID"))
            dr.Cells("perCheck").Value = False
            dr.Cells("perYear").Value = CInt(read("perYear"))
            dr.Cells("perMonth").Value = MonthName(CInt(read("perMonth")))

            dr.EndEdit()
        End While

        read.Close()
    End Sub

    ''' <summary>
    ''' Returns the active division IDs for which the right "zp_devcalc_&lt;id&gt;" equals "full".
    ''' For example, full rights on divisions 3 and 7 give "3,7", and no rights give an empty
    ''' string.
    ''' </summary>
    Private Function GetAccessedDevs() As String
        Dim res As String = ""
        Dim read As soldaro.services.SessionReader = PublicData.Session.ExecuteReader("select otdID from Devision where otdActive = 1")

        While read.Read
            If soldaro.pos.Rights.GetRight("zp_devcalc_" & read("otdID")) = "full" Then
                res &= If(res = "", "", ",") & read("otdID")
            End If
        End While

        read.Close()

        Return res
    End Function

    ''' <summary>
    ''' Fills grdManagers with workers that pass up to five SQL conditions, which GetFilter combines
    ''' into the query. The conditions cover: is a worker, is in a permitted division, has a
    ''' division, is not already paid out in the chosen periods, and is global only if the user may
    ''' accrue to global workers.
    ''' </summary>
    Private Sub LoadManagers(ByVal periods As String)
        Dim filters(4) As String
        filters(0) = "[mngIsWorker] = 1" 'Только для работников
        filters(1) = "" 'В тех отделах, на которые есть права
        filters(2) = "isnull(mngOtdel, 0) > 0" 'Только, у которых указан отдел
        filters(3) = "" 'Выбираем только тех, за которых не начисляли в текущем выбранном периоде
        filters(4) = "" 'Администраторуов начислять могут только те пользователи, у которых есть право начислять супервизорам

        'Проверяем на права
        If soldaro.pos.Rights.GetRight("zp_cansetglobal") <> "True" Then _
            filters(4) = "isnull(mngEx.value('(data/zpglobal)[1]', 'varchar(10)'), 'False') <> 'True'"

        ' filters(1) is always set, whether or not aDevs is empty.
        Dim aDevs As String = Me.GetAccessedDevs()

        If aDevs <> "" Then
            filters(1) = "mngOtdel in (" & aDevs & ")"
        Else
            ' When the user has no division rights, an always-false condition makes the list come
            ' back empty instead of dropping the division restriction.
            filters(1) = "1 = 2" 'Защита от дурака
        End If

        If periods <> "" Then
            ' Only workers whose fixed record in a chosen period has zfxOutputed set are excluded.
            ' Workers with unpaid records still appear and can be recalculated, and Finish then
            ' deletes their old entries.
            filters(3) = "mngID not in (select [zfxManager] from [dbo].[FinanceZPFixed] where [zfxPeriod] in (" & periods & ") and [zfxOutputed] is not null)"
        End If

        ' mngIsGlobal is read from the XML column and defaults to 'False'. The grid is cleared
        ' first, so going back and forward through the period page does not duplicate rows.
        Dim read As soldaro.services.SessionReader = PublicData.Session.ExecuteReader("select *, isnull(mngEx.value('(data/zpglobal)[1]', 'varchar(10)'), 'False') as [mngIsGlobal] from [dbo].[interf_Managers]" & soldaro.services.mdlSQL.GetFilter(filters) & " order by mngName")
        'Начитываем данные в грид
        grdManagers.DataRows.Clear()

        While read.Read
            Dim dr As Xceed.Grid.DataRow

            dr = grdManagers.DataRows.AddNew()
            dr.Tag = read("mngID")

            dr.Cells("manCheck").Value = False
            dr.Cells("usrName").Value = CStr(read("mngFullName"))

            ' The flag is compared as the text "True", matching the varchar value produced by the
            ' query.
            If read("mngIsGlobal") = "True" Then

                dr.ForeColor = Color.Blue ' Для администраторов цвет выделения будет СИНИЙ
                dr.Cells("mngAdm").Value = "Да"

            End If


            ' The division and warehouse cells stay blank when the joined division name is null.
            If Not IsDBNull(read("otdName")) Then
                dr.Cells("manDevision").Value = CStr(read("otdName"))
                dr.Cells("manWH").Value = CStr(read("whShotName"))
            End If

            dr.EndEdit()
        End While

        read.Close()
    End Sub

    ''' <summary>
    ''' Carries both ID strings to the background worker, so DoWork does not read the form's fields.
    ''' </summary>
    Private Class CalculationParams
        Public Period As String
        Public Users As String
    End Class
    ''' <summary>
    ''' Splits the period list and calls DoZPCalculation once per period with the same user list,
    ''' giving one result per period in the same order. Progress is reported only when there are
    ''' several periods, and it is reported before each calculation. With 4 periods the reports are
    ''' 25, 50, 75 and 100, so 100 appears before the last period is computed.
    ''' </summary>
    Private Sub wrkDo_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wrkDo.DoWork
        Dim cp As CalculationParams = CType(e.Argument, CalculationParams)
        Dim res As New List(Of ZPCalculator.CalculationResult)

        Dim arrPeriods() As String = cp.Period.Split(","c)
        Dim c As Integer = 0

        For Each varPeriod As String In arrPeriods
            If arrPeriods.Length > 1 Then
                wrkDo.ReportProgress(CInt((c + 1) / arrPeriods.Length * 100))
            End If

            res.Add(ZPCalculator.DoZPCalculation(CInt(varPeriod), cp.Users))

            c += 1
        Next

        e.Result = res
    End Sub

    ''' <summary>
    ''' Going forward, this collects the checked workers and starts the calculation with the current
    ''' period list, or blocks the page when nothing is checked. Going back, it clears `periods`, so
    ''' the period page must pass again and rebuild it.
    ''' </summary>
    Private Sub wipManagers_PageValidating(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipManagers.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            'Формируем список выбранных сотрудников
            users = ""
            For Each dr As Xceed.Grid.DataRow In grdManagers.DataRows
                If dr.Cells("manCheck").Value = True Then
                    users &= If(users = "", "", ",") & dr.Tag
                End If
            Next

            If Me.users = "" Then
                e.Valid = False
                e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
                e.ErrorText = "Укажите, хотябы, одного сотрудника, по которому вы хотите сделать расчет заработной платы"
            Else
                Dim cp As New CalculationParams
                With cp
                    .Period = Me.periods
                    .Users = Me.users
                End With

                Me.wrkDo.RunWorkerAsync(cp)
            End If
        Else
            periods = ""
        End If
    End Sub
    Private Sub frmZPWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadPeriods()
    End Sub

    ''' <summary>
    ''' Checks every row, including rows hidden by the txtManager filter.
    ''' </summary>
    Private Sub lnkSelectAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSelectAll.LinkClicked
        For Each dr As Xceed.Grid.DataRow In grdManagers.DataRows
            dr.Cells("manCheck").Value = True
        Next
    End Sub

    ''' <summary>
    ''' Going forward, this rebuilds `periods` from the checked rows and reloads the worker list for
    ''' those periods. Going back needs no work here.
    ''' </summary>
    Private Sub wipPeriod_PageValidating(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipPeriod.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            periods = ""

            For Each dr As Xceed.Grid.DataRow In grdPeriod.DataRows
                If dr.Cells("perCheck").Value = True Then 'Если пользователь выбрал период
                    periods &= If(periods = "", "", ",") & dr.Tag
                End If
            Next

            If periods = "" Then 'Нет ни одного выбранного периода 
                e.Valid = False
                e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
                e.ErrorText = "Укажите, хотябы, один финансовый период"
            Else 'Есть, хотябы, один выбранный период
                LoadManagers(periods)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as the period grid's check cell, applied to the managers grid.
    ''' </summary>
    Private Sub celldataRowTemplate2Column12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate2Column12.Click
        sender.Value = Not (sender.Value)
    End Sub

    ''' <summary>
    ''' The progress bar is made visible only by the first report, so a single-period run never
    ''' shows it.
    ''' </summary>
    Private Sub wrkDo_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles wrkDo.ProgressChanged
        prgMulty.Visible = True
        prgMulty.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' On failure, the message is appended to lblError and the wizard jumps to the error page.
    ''' Otherwise the results grid is filled and shown.
    ''' </summary>
    Private Sub wrkDo_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkDo.RunWorkerCompleted
        If Not e.Error Is Nothing Then
            Me.lblError.Text &= vbCrLf & e.Error.Message
            Me.wizPrimary.SelectedPage = Me.wipError
        Else
            Me.LoadResults(CType(e.Result, List(Of ZPCalculator.CalculationResult)))
            Me.wizPrimary.SelectedPage = Me.wipResults
        End If
    End Sub
    ''' <summary>
    ''' Selects which of a found result's two amounts a sum routine adds up.
    ''' </summary>
    Private Enum SumMode
        sumIn
        sumOut
    End Enum
    ''' <summary>
    ''' Set by LoadResults and read by GetManagerSum, GetDevisionSum, both expand handlers and
    ''' wizPrimary_FinishClick.
    ''' </summary>
    Private c_results As List(Of ZPCalculator.CalculationResult)
    ''' <summary>
    ''' Scans every period's entries for this manager and adds the chosen amount from each of their
    ''' found results. A manager calculated in two periods gets both periods added together: SumIn
    ''' values of 100 and 50 give 150.
    ''' </summary>
    Private Function GetManagerSum(ByVal m As Manager, ByVal mode As SumMode) As Double
        Dim res As Double = 0

        For Each cr As ZPCalculator.CalculationResult In c_results
            For Each ent As ZPCalculator.CalculationResult.Entry In cr.Results
                If ent.User = m.ID Then
                    For Each fr As ZPCalculator.CalculationResult.Entry.FoundResult In ent.Results
                        If mode = SumMode.sumIn Then res += fr.SumIn
                        If mode = SumMode.sumOut Then res += fr.SumOut
                    Next
                End If
            Next
        Next

        Return res
    End Function
    ''' <summary>
    ''' Keeps the results for later drill-down and saving. It then builds a list of the managers who
    ''' have entries, with each manager listed once, and adds one row per manager sorted by
    ''' FullName.
    ''' </summary>
    Private Sub LoadResults(ByVal res As List(Of ZPCalculator.CalculationResult))
        c_results = res

        'Создаем коллекцию менеджеров, получивших начисления
        Dim c As New Collection
        For Each cr As ZPCalculator.CalculationResult In res
            For Each ent As ZPCalculator.CalculationResult.Entry In cr.Results
                ' The key is converted to a string, so Collection treats it as a key and not as a
                ' numeric index. A manager found in several periods is fetched only once.
                If Not c.Contains(CStr(ent.User)) Then
                    c.Add(ManagersService.ManagerByID(ent.User), CStr(ent.User))
                End If
            Next
        Next

        'ТЕПЕРЬ переносим менеджеров в грид
        For Each m As Manager In From mi As Manager In c Order By mi.FullName
            Dim dr As Xceed.Grid.DataRow

            dr = grdResults.DataRows.AddNew
            ' The Manager object is stored in the Tag so both detail-grid handlers can find the
            ' owning worker.
            dr.Tag = m
            dr.Cells("itmManager").Value = m.FullName
            dr.Cells("itmIn").Value = Me.GetManagerSum(m, SumMode.sumIn)
            dr.Cells("itmOut").Value = Me.GetManagerSum(m, SumMode.sumOut)
            dr.EndEdit()
        Next
    End Sub

    ''' <summary>
    ''' Pairs a division with its warehouse, so the warehouse name shown in the detail rows is
    ''' loaded only once per division.
    ''' </summary>
    Private Class DevisionCache
        Public Devision As soldaro.shop.Devision
        Public Warehouse As soldaro.pos.Warehouse
    End Class

    ''' <summary>
    ''' Keyed by division ID as a string. It lasts as long as the form and is shared by all
    ''' managers' expansions.
    ''' </summary>
    Private c_devisioncache As New Collection
    ''' <summary>
    ''' Works like GetManagerSum but adds only the found results whose Devision matches the given
    ''' division.
    ''' </summary>
    Private Function GetDevisionSum(ByVal m As Manager, ByVal dev As soldaro.shop.Devision, ByVal mode As SumMode) As Double
        Dim res As Double = 0

        For Each cr As ZPCalculator.CalculationResult In c_results
            For Each ent As ZPCalculator.CalculationResult.Entry In cr.Results
                If ent.User = m.ID Then
                    For Each fr As ZPCalculator.CalculationResult.Entry.FoundResult In ent.Results
                        If fr.Devision = dev.ID Then
                            If mode = SumMode.sumIn Then res += fr.SumIn
                            If mode = SumMode.sumOut Then res += fr.SumOut
                        End If
                    Next
                End If
            Next
        Next

        Return res
    End Function
    ''' <summary>
    ''' Fills a manager's division detail grid on its first expansion. Collapsing, or expanding a
    ''' grid that already has rows, exits early, which prevents duplicate rows.
    ''' </summary>
    Private Sub ExpandDevisions(ByVal sender As Object, ByVal e As System.EventArgs) Handles detailGridTemplate1.CollapsedChanged
        Dim grd As Xceed.Grid.DetailGrid = CType(sender, Xceed.Grid.DetailGrid)
        If grd.Collapsed Then Exit Sub 'Не раскрывается
        If grd.DataRows.Count > 0 Then Exit Sub 'Уже было раскрывание каого-то сотрудника

        ' The parent row's Tag is the Manager stored by LoadResults.
        Dim m As Manager = CType(grd.ParentDataRow.Tag, Manager)

        'Формируем список отделов
        Dim c As New Collection

        For Each cr As ZPCalculator.CalculationResult In c_results
            For Each ent As ZPCalculator.CalculationResult.Entry In cr.Results
                If ent.User = m.ID Then
                    For Each fr As ZPCalculator.CalculationResult.Entry.FoundResult In ent.Results
                        ' The local collection lists each division once for this manager. The
                        ' cache check below avoids reloading a division that another manager
                        ' already needed.
                        If Not c.Contains(CStr(fr.Devision)) Then
                            'Проверяем наличие этого отдела в кэше
                            If Not c_devisioncache.Contains(CStr(fr.Devision)) Then
                                Dim ndc As New DevisionCache
                                With ndc 'ВАЖНО именно здесь кешируется точка продаж, что отбражается в расчетах. Кэшировать ее нужно для того, чтобы знать, какая эта точка и ее название
                                    .Devision = New soldaro.shop.Devision(fr.Devision)
                                    .Warehouse = New soldaro.pos.Warehouse(.Devision.Warehouse)
                                End With

                                Me.c_devisioncache.Add(ndc, CStr(ndc.Devision.ID))
                            End If

                            c.Add(c_devisioncache(CStr(fr.Devision)), CStr(fr.Devision))
                        End If
                    Next
                End If
            Next
        Next

        'Теперь перенос в грид
        For Each dci As DevisionCache In From dc As DevisionCache In c Order By dc.Warehouse.Name, dc.Devision.Name
            Dim dr As Xceed.Grid.DataRow

            dr = grd.DataRows.AddNew
            ' The DevisionCache is stored so ExpandFounds can tell which division the fund grid
            ' belongs to.
            dr.Tag = dci
            dr.Cells("itmPoint").Value = dci.Warehouse.Name 'Для чистоты результата вместо точек выводятся торговые точки
            dr.Cells("itmDev").Value = dci.Devision.Name
            dr.Cells("itmDevIn").Value = Me.GetDevisionSum(m, dci.Devision, SumMode.sumIn)
            dr.Cells("itmDevOut").Value = Me.GetDevisionSum(m, dci.Devision, SumMode.sumOut)
            dr.EndEdit()
        Next
    End Sub

    ''' <summary>
    ''' Fills the third level on its first expansion. The division comes from the parent row's Tag,
    ''' and the manager is found by walking up one more grid to its parent row.
    ''' </summary>
    Private Sub ExpandFounds(ByVal sender As Object, ByVal e As System.EventArgs) Handles detailGridTemplate2.CollapsedChanged
        Dim grd As Xceed.Grid.DetailGrid = CType(sender, Xceed.Grid.DetailGrid)
        If grd.Collapsed Then Exit Sub 'Не раскрывается
        If grd.DataRows.Count > 0 Then Exit Sub 'Уже было раскрывание

        Dim m As Manager = CType(CType(CType(grd.ParentDataRow, Xceed.Grid.Row).ParentGrid.ParentDataRow, Xceed.Grid.Row).Tag, Manager)
        Dim dci As DevisionCache = CType(CType(grd.ParentDataRow, Xceed.Grid.Row).Tag, DevisionCache)

        'Раскрываем найденные суммы
        For Each cr As ZPCalculator.CalculationResult In c_results
            For Each ent As ZPCalculator.CalculationResult.Entry In cr.Results
                If ent.User = m.ID Then
                    ' Each matching found result becomes its own row. Fund results from several
                    ' periods are listed separately and are not merged.
                    For Each fr As ZPCalculator.CalculationResult.Entry.FoundResult In ent.Results
                        If fr.Devision = dci.Devision.ID Then
                            Dim dr As Xceed.Grid.DataRow

                            dr = grd.DataRows.AddNew
                            dr.Cells("itmFound").Value = ZPFounds(CStr(fr.Found)).Name
                            ' A zero amount leaves its cell empty, so only the side that holds a
                            ' value is shown.
                            If fr.SumIn <> 0 Then dr.Cells("itmFoundIn").Value = fr.SumIn
                            If fr.SumOut <> 0 Then dr.Cells("itmFoundOut").Value = fr.SumOut

                            dr.EndEdit()
                        End If
                    Next
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Builds one batch of queries. The first query deletes the existing entries for the chosen
    ''' periods and workers. Then, for each calculated entry, the code loads the worker's fixed
    ''' header for that period, saves the header at once if it is new, and appends one insert per
    ''' found result that references the header's ID. ExecuteCollection then runs the whole batch.
    ''' </summary>
    Private Sub wizPrimary_FinishClick(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles wizPrimary.FinishClick
        'Удаляем все расчеты по периоду
        Dim q As New Specialized.StringCollection

        'Аннулируем предыдущие неоплаченные начисления
        q.Add("delete from  [dbo].[FinanceZPFixedEntry] where [zpfFix] in (select [zfxID] from [dbo].[FinanceZPFixed] where [zfxPeriod] in (" & Me.periods & ") and [zfxManager] in (" & Me.users & "))")

        ' The delete is the batch's first command and runs in its transaction, so a failed header
        ' save or batch leaves the unpaid accruals in place.
        If PublicData.Session.LastException Is Nothing Then
            For Each cr As ZPCalculator.CalculationResult In Me.c_results
                For Each ent As ZPCalculator.CalculationResult.Entry In cr.Results
                    'Одно начисление
                    Dim m As Manager = ManagersService.ManagerByID(ent.User)
                    ' The header is looked up by period and user. An existing header is reused as
                    ' it is; only a new one gets its fields and PaySymm set.
                    Dim zf As New soldaro.shop.FinanceZPFixed(cr.Period, ent.User)

                    If zf.IsNew Then
                        With zf
                            .Manager = m.ID
                            .Devision = m.Otdel
                            .Period = cr.Period
                            .Primary = True

                            .PaySymm = ent.GetSumm
                        End With

                        ' The header must be saved before its entries are queued, because each
                        ' entry needs zf.ID. If a save fails, the method stops before the batch
                        ' runs.
                        If Not zf.Save() Then
                            UI.Error("Ошибка")
                            Exit Sub
                        End If
                    End If

                    'Сохраняем найденные
                    For Each fr As ZPCalculator.CalculationResult.Entry.FoundResult In ent.Results
                        Dim res As soldaro.shop.FinanceZPFixedEntry

                        ' ID 0 creates a new entry record. PaySumm is income minus deductions, so
                        ' 1000 in and 130 out give 870.
                        res = New soldaro.shop.FinanceZPFixedEntry(0)

                        With res
                            .ZPS = fr.ZPS
                            .SumIn = fr.SumIn
                            .SumOut = fr.SumOut
                            .Fix = zf.ID
                            .PaySumm = .SumIn - .SumOut
                        End With

                        q.Add(res.SaveSQL)
                    Next
                Next
            Next

            ' On success the dialog result is OK. On failure it is Cancel and the session's last
            ' exception is shown.
            If PublicData.Session.ExecuteCollection(q) = True Then
                UI.Alert("Начисление выполнено успешно")
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                UI.Error(PublicData.Session.LastException)
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If

            ' The form closes in both outcomes.
            Me.Close()
        Else
            UI.Error("Не удалось аннулировать существующие начисления из-за ошибки: " & PublicData.Session.LastException.Message)
        End If
    End Sub

    ''' <summary>
    ''' Blocks closing the form while the progress page is showing.
    ''' </summary>
    Private Sub frmZPWizard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.wizPrimary.SelectedPage Is Me.wipProgress Then
            UI.Warning("Дождитесь завершения операции")
            e.Cancel = True
        End If
    End Sub


    ''' <summary>
    ''' Shows only rows whose name contains the typed text, ignoring case. InStr returns the 1-based
    ''' position of the match or 0, and it returns 1 for empty text, so clearing the box shows every
    ''' row again.
    ''' </summary>
    Private Sub txtManager_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtManager.TextChanged
        For Each dr As Xceed.Grid.DataRow In grdManagers.DataRows
            dr.Visible = InStr(CStr(dr.Cells("usrName").Value), txtManager.Text, CompareMethod.Text) > 0
        Next
    End Sub
End Class
