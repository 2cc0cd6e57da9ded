' Shows a grid of KKM operations and lets the user add, edit, delete, retype and report on them.
' The query's WHERE clause is built from the seven-slot c_filter array. Rights, the type combo,
' the radio filter, the grid's FilterRow, the visible type list and the firm list each own one
' slot. LoadItems refreshes the slots that SetFilter owns, joins all slots through
' services.GetFilter and hands the reader to FillOperations, which rebuilds every grid row. The
' Load handler must fill the slots and build the FilterRow before it clears c_loading; until then,
' change handlers only store their filter and do not query.
Imports soldaro.exceed
Imports soldaro.pos
Imports taa.ui

Public Class frmOperations
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sorts types by Name and adds every type to the change-type menu. Each type also goes into
    ''' the Add menu, shown only when the "kotvis"+ID right is "True". Only those permitted types
    ''' reach cmbType and slot 5, so with IDs 3 and 7 permitted, slot 5 becomes "kkmoType in (3,7)".
    ''' </summary>
    Private Sub LoadTypes()
        Dim tlist As String = ""

        For Each oti As KKMOperationType In (From t As KKMOperationType In KKMOperationType.Types Order By t.Name)
            mnuChangeType.DropDownItems.Add(oti.Name).Tag = oti

            With mnuAdd.DropDownItems.Add(oti.Name)
                .Tag = oti

                Dim vis As Boolean = (Rights.GetRight("kotvis" & oti.ID) = "True")
                .Visible = vis
                If vis Then
                    cmbType.Items.Add(oti)

                    tlist &= If(tlist = "", "", ",") & oti.ID
                End If
            End With
        Next

        ' With no permitted type the list would read "in ()", which is invalid SQL; "-1" keeps the
        ' clause valid and matches nothing.
        If tlist = "" Then tlist = "-1"

        c_filter(5) = "kkmoType in (" & tlist & ")"

        ' This fires cmbType_SelectedIndexChanged, which does nothing yet because c_loading is
        ' still True.
        cmbType.SelectedIndex = 0
    End Sub

    Private WithEvents c_frow As FilterRow
    ''' <summary>
    ''' Slots: 0 access scope, 1 FilterRow, 2 chosen type, 3 radio filter, 4 history depth, 5
    ''' permitted types, 6 firms. Empty slots start as "", so at first they add no condition.
    ''' </summary>
    Private c_filter() As String = {"", "", "", "", "", "", ""}
    ''' <summary>
    ''' Stays True until Load finishes, so events raised during setup do not start queries against
    ''' half-built filters.
    ''' </summary>
    Private c_loading As Boolean = True

    ''' <summary>
    ''' Slot 6 admits operations of the organisations returned by GetOrgs, plus any operation whose
    ''' author is the current SQL login (suser_sname()), even outside those firms.
    ''' </summary>
    Private Sub LoadFirms()
        Dim flist As String = ""
        Dim fcnt As Integer = 0

        For Each firm As shop.Organisation In shop.Organisation.GetOrgs(True, True)
            flist &= If(flist = "", "", ",") & firm.ID
            fcnt += 1
        Next

        ' "0" keeps "in ()" from being empty, so only the author branch can match.
        If flist = "" Then flist = "0"

        c_filter(6) = "([kkmcFirmID] in (" & flist & ") or kkmoAuthor = suser_sname())"

        ' The firm column matters only when there is more than one firm to tell apart.
        itmFirm.Visible = (fcnt > 1)
    End Sub

    ''' <summary>
    ''' The order matters: slots 5 and 6 are set first, the FilterRow may raise FilterUpdated while
    ''' it is built, and only then is c_loading cleared for the first query.
    ''' </summary>
    Private Sub frmOperations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadTypes()
        LoadFirms()

        c_frow = New FilterRow(grdItems)

        With c_frow
            .AddDirectInteger("itmID", "kkmoID")
            .AddDirectInteger("itmKKMCont", "kkmoKKMContract")
            .AddRangeDate("itmDate", "kkmoDate")
            ' Both ends of the creation range are preset to today, so the first load shows only
            ' operations created today.
            With .AddRangeDate("itmCreated", "kkmoCreated")
                .HaveMin = True
                .HaveMax = True

                .ValueMin = Today
                .ValueMax = Today
            End With
            .AddRangeDate("itmAccepted", "kkmoAccepted")
            .AddTextField("itmType", "dscName")
            .AddTextField("itmKKM", "kkmTitle")
            With .AddRangeDouble("itmSum", "kkmoSum")
                .Min = 0.0
                .Max = 10000000.0
            End With
            .AddTextField("itmDevision", "whName")
            .AddTextField("itmDev", "otdName")
            .AddTextField("itmDesc", "kkmoDescription")
            .AddTextField("itmAuthor", "mngName")
            .AddBoolean("itmFisc", "kkmoFiscalized")
            .AddRangeDate("itmSign", "kkmoSigned")

            .ChangeDate("itmCreated")

            .AddDirectInteger("itmCont", "kkmoContract")
            .AddTextField("itmClient", "clName")
            .AddTextField("itmFirm", "kkmcFirm")
            .AddTextField("itmDDS", "ddstTitle")
            .AddTextField("itmMan", "mName")
            .AddTextField("itmBuh", "accName")
            .AddBoolean("kkmoDiscard", "kkmoDiscard")
        End With

        ' The summary row for itmSum is attached only for users with the buh_kkmsum right.
        If Rights.GetRight("buh_kkmsum") = "True" Then
            services.ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmSum")
            rowSum.Visible = True
        End If

        btnHistory.Visible = (Rights.GetRight("buh_operhist") = "True")
        mnuChangeType.Visible = (Rights.GetRight("buh_operctp") = "True")

        ' FilterUpdated has already stored slot 1 during setup, so the first LoadItems uses the
        ' today range.
        c_loading = False

        LoadItems()
    End Sub

    Private Sub mnuAdd_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuAdd.DropDownItemClicked
        Dim oti As KKMOperationType = e.ClickedItem.Tag

        ' A non-Nothing result from Create is treated as a new operation, which triggers a reload.
        If oti.Create IsNot Nothing Then
            LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the slots that depend on rights and on the current controls. LoadItems runs it
    ''' first on every reload.
    ''' </summary>
    Private Sub SetFilter()
        Select Case Rights.GetRight("kkm_opers_access")
            Case "1" ' ТОЛЬКО ОТДЕЛ
                c_filter(0) = "otdID = " & shop.DevisionServices.CurrentDevision.ID
            Case "2" ' ТОЛЬКО СКЛАД
                c_filter(0) = "whID = " & shop.DevisionServices.CurrentDevision.Warehouse
            Case "3" ' БЕЗ ОГРАНИЧЕНИЙ
                c_filter(0) = ""
            ' A missing or unknown access right gives "1 = 2", which always fails, so no rows
            ' show.
            Case Else
                c_filter(0) = "1 = 2"
        End Select

        ' Index 0 leaves slot 2 empty, so only slot 5's permitted-type list applies.
        If cmbType.SelectedIndex = 0 Then
            c_filter(2) = ""
        Else
            c_filter(2) = "kkmoType = " & cmbType.SelectedItem.ID
        End If

        ' The radio item's Value is used directly as a SQL fragment.
        c_filter(3) = rbtFilter.Properties.Items(rbtFilter.SelectedIndex).Value

        ' Limits how far back kkmoCreated may go. For "week", today's date minus 7 days is written
        ' in the current culture's short date format. Any other value leaves slot 4 as it was,
        ' which is "" at first.
        Dim dep As String = Rights.GetRight("kkm_opers_depth")

        Select Case dep
            Case "week"
                c_filter(4) = "cast([kkmoCreated] as date) >= '" & Today.AddDays(-7).ToShortDateString & "'"
            Case "month"
                c_filter(4) = "cast([kkmoCreated] as date) >= '" & Today.AddMonths(-1).ToShortDateString & "'"
            Case "2month"
                c_filter(4) = "cast([kkmoCreated] as date) >= '" & Today.AddMonths(-2).ToShortDateString & "'"
            Case "full"
                c_filter(4) = ""
        End Select
    End Sub

    ''' <summary>
    ''' Rows come back newest ID first and go to FillOperations as a callback.
    ''' </summary>
    Private Sub LoadItems()
        SetFilter()

        Database.Session.ExecuteReader(String.Format("select * from buh_KKMOperations {0} order by kkmoID desc", services.GetFilter(c_filter)), AddressOf FillOperations, 60)
    End Sub

    ''' <summary>
    ''' Each row's Tag holds its kkmoID, set in FillOperations; sender is late-bound as a grid cell.
    ''' The grid reloads only when Edit returns True.
    ''' </summary>
    Private Sub OpenIt(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column17.DoubleClick
        If New KKMOperations(CInt(sender.ParentRow.Tag)).Edit Then
            LoadItems()
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    ''' <summary>
    ''' Joins the Tags (kkmoIDs) of selected rows into a comma list such as "12,15" for SQL IN
    ''' clauses. Selected rows that are not DataRows are skipped, and no selection gives "".
    ''' </summary>
    Private Function GetSelected() As String
        Dim res As String = ""

        For Each dr As Object In grdItems.SelectedRows
            If TypeOf dr Is Xceed.Grid.DataRow Then
                res &= If(res = "", "", ",") & dr.Tag
            End If
        Next

        Return res
    End Function

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim lst As String = GetSelected()

        If lst <> "" Then
            ' If even one selected operation is accepted, the whole batch is refused.
            Dim exist As Integer = Database.Session.ExecuteScalar("select count(*) from [dbo].[KKMOperations] where [kkmoAccepted] is not null and [kkmoID] in (" & lst & ")", False, Nothing)

            If exist > 0 Then
                ui.Error("Нельзя удалять проведенные операции", Nothing)
            Else
                If ui.Question("Вы действительно хотите удалить выбранные операции?", Nothing) Then
                    ' The repeated "kkmoAccepted is null" condition also keeps accepted rows
                    ' undeleted if their state changed after the count.
                    Database.Session.Execute("delete from [dbo].[KKMOperations] where [kkmoAccepted] is null and [kkmoID] in (" & lst & ")", False, Nothing)

                    If Database.Session.LastException Is Nothing Then
                        LoadItems()
                    Else
                        ui.Error(Database.Session.LastException, Nothing)
                    End If
                End If
            End If
        Else
            ui.Warning("Не выбраны операции для удаления", Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Slot 1 is stored even while loading, so setup-time filter values are not lost; only the
    ''' query is skipped.
    ''' </summary>
    Private Sub c_frow_FilterUpdated(ByVal sender As FilterRow) Handles c_frow.FilterUpdated
        c_filter(1) = sender.GetCurrentFilter

        If c_loading Then Exit Sub

        LoadItems()
    End Sub

    Private Sub btnSoprovod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSoprovod.Click
        Dim lst As String = GetSelected()

        If lst = "" Then
            ui.Error("Не выбраны операции", Nothing)
        Else
            Dim rf As New services.Reporting.ReportForm
            Dim rp As New Collection

            ' The report gets the same comma-separated kkmoID list through its "ids" parameter.
            rp.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("ids", lst))

            rf.MdiParent = Program.PrimaryWindow
            rf.LoadReport(".\reports\repKKMList.rpt", Database.Session, rp)

            rf.Show()
        End If
    End Sub

    ''' <summary>
    ''' These cells hold contract IDs. An empty cell opens nothing; otherwise the contract's movings
    ''' are shown in a new MDI child.
    ''' </summary>
    Private Sub celldataRowTemplate1Column111_DoubleClick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column111.DoubleClick, celldataRowTemplate1Column114.DoubleClick
        If sender.Value IsNot Nothing Then
            Dim ct As New shop.Contract(CInt(sender.Value), Nothing)

            Dim ctf As New shop.frmContractDetails()
            ctf.ShowMovings(ct)

            ctf.MdiParent = Program.PrimaryWindow
            ctf.Show()
        End If
    End Sub

    Private Sub cmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbType.SelectedIndexChanged
        If c_loading Then Exit Sub

        LoadItems()
    End Sub

    Private Sub rbtFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtFilter.SelectedIndexChanged
        If c_loading Then Exit Sub

        LoadItems()
    End Sub

    ''' <summary>
    ''' Places the menu just under the clicked row. Subtracting the mouse offset inside the cell
    ''' gives the cell's top-left corner, and adding the row height moves it down. With the cursor
    ''' at (500,300), offset (40,8) and height 20, the menu opens at (460,312).
    ''' </summary>
    Private Sub ShowContext(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column1.MouseUp, celldataRowTemplate1Column11.MouseUp, celldataRowTemplate1Column12.MouseUp, celldataRowTemplate1Column13.MouseUp, celldataRowTemplate1Column14.MouseUp, celldataRowTemplate1Column15.MouseUp, celldataRowTemplate1Column16.MouseUp, celldataRowTemplate1Column17.MouseUp, celldataRowTemplate1Column18.MouseUp, celldataRowTemplate1Column19.MouseUp, celldataRowTemplate1Column110.MouseUp, celldataRowTemplate1Column111.MouseUp, celldataRowTemplate1Column112.MouseUp, celldataRowTemplate1Column113.MouseUp, celldataRowTemplate1Column114.MouseUp, celldataRowTemplate1Column115.MouseUp, celldataRowTemplate1Column116.MouseUp, celldataRowTemplate1Column117.MouseUp, celldataRowTemplate1Column118.MouseUp, celldataRowTemplate1Column119.MouseUp, celldataRowTemplate1Column120.MouseUp, celldataRowTemplate1Column121.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim cpoint As Point = System.Windows.Forms.Cursor.Position

            cpoint.X -= e.X
            cpoint.Y -= e.Y - sender.ParentRow.Height

            With ctxContext
                ' btnHistory_Click reads the row back through this stored cell.
                .Tag = sender
                .Show(cpoint)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Uses the right-clicked row stored by ShowContext, not the grid selection.
    ''' </summary>
    Private Sub btnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistory.Click
        Dim oper As New KKMOperations(CInt(ctxContext.Tag.ParentRow.Tag))
        Dim hst As New frmKKMOperationHistory()

        hst.ShowHistory(oper)
    End Sub

    Private Sub mnuChangeType_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuChangeType.DropDownItemClicked
        Dim oti As KKMOperationType = e.ClickedItem.Tag
        Dim lst As String = GetSelected()

        If lst <> "" Then
            If ui.Question("Вы действительно хотите сменить тип выбранных операций (только для непроведенных)?", Nothing) Then
                ' Only unaccepted operations change type; accepted ones in the selection are
                ' skipped without a message. An empty selection does nothing.
                Database.Session.Execute(String.Format("update [dbo].[KKMOperations] set [kkmoType] = {0} where [kkmoAccepted] is null and [kkmoID] in ({1})", oti.ID, lst), False, Nothing)

                If Database.Session.LastException IsNot Nothing Then
                    ui.Error(Database.Session.LastException, Nothing)
                Else
                    LoadItems()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' One image instance is shared by every attachment cell.
    ''' </summary>
    Dim img_att As System.Drawing.Image = My.Resources.attach

    ''' <summary>
    ''' Clears the grid and adds one row per record, between BeginInit and EndInit. On a failed read
    ''' the grid keeps its old rows and the last session error is shown.
    ''' </summary>
    Private Sub FillOperations(ByVal e As soldaro.services.Session.ReaderArgs)
        If Not e.IsOk Then
            ui.Error(Database.Session.LastException, Nothing)
        Else
            grdItems.BeginInit()
            grdItems.DataRows.Clear()

            With e
                While .Read()
                    With grdItems.DataRows.AddNew
                        ' The kkmoID kept in Tag is what GetSelected, OpenIt and btnHistory_Click
                        ' read back.
                        .Tag = e.Reader("kkmoID")

                        .Cells("itmID").Value = CInt(e.Reader("kkmoID"))
                        .Cells("itmKKMCont").Value = CInt(e.Reader("kkmoKKMContract"))
                        .Cells("itmDate").Value = CDate(e.Reader("kkmoDate"))
                        .Cells("itmCreated").Value = CDate(e.Reader("kkmoCreated"))

                        ' Nullable columns are tested with IsDBNull before casting; a null leaves
                        ' the cell empty. Columns cast without a test must not be null.
                        If Not IsDBNull(e.Reader("kkmoAccepted")) Then
                            .Cells("itmAccepted").Value = CDate(e.Reader("kkmoAccepted"))
                        End If

                        .Cells("itmType").Value = CStr(e.Reader("dscName"))

                        If Not IsDBNull(e.Reader("kkmTitle")) Then
                            .Cells("itmKKM").Value = CStr(e.Reader("kkmTitle"))
                        End If

                        .Cells("itmSum").Value = CDbl(e.Reader("kkmoSum"))
                        .Cells("itmDevision").Value = CStr(e.Reader("whName"))
                        .Cells("itmDev").Value = CStr(e.Reader("otdName"))
                        .Cells("itmDesc").Value = CStr(e.Reader("kkmoDescription"))
                        .Cells("itmAuthor").Value = CStr(e.Reader("mngName"))
                        .Cells("kkmoDiscard").Value = CBool(e.Values("kkmoDiscard"))

                        With .Cells("itmFisc")
                            .Value = CBool(e.Reader("kkmoFiscalized"))
                        End With

                        ' Highlighting applies only to accepted operations. A needed but missing
                        ' signature tints the sign cell; needed but missing fiscalisation tints
                        ' the whole row.
                        If Not IsDBNull(e.Reader("kkmoAccepted")) Then
                            If CBool(e.Reader("kkmoNeedSign")) Then
                                If Not IsDBNull(e.Reader("kkmoSigned")) Then
                                    .Cells("itmSign").Value = CDate(e.Reader("kkmoSigned"))
                                    .Cells("itmBuh").Value = CStr(e.Values("accName"))
                                Else
                                    .Cells("itmSign").BackColor = System.Drawing.Color.Khaki
                                End If
                            End If

                            If CBool(e.Reader("kkmoNeedFiscal")) Then
                                If e.Reader("kkmoFiscalized") = False Then
                                    .BackColor = System.Drawing.Color.Khaki
                                End If
                            End If
                        End If

                        ' A contract value of 0 or less leaves the cell empty, so the contract
                        ' double-click finds no value.
                        If e.Reader("kkmoContract") > 0 Then
                            .Cells("itmCont").Value = CInt(e.Reader("kkmoContract"))
                        End If


                        If Not IsDBNull(e.Reader("clName")) Then
                            .Cells("itmClient").Value = CStr(e.Reader("clName"))
                        End If

                        If Not IsDBNull(e.Reader("kkmcFirm")) Then
                            .Cells("itmFirm").Value = CStr(e.Reader("kkmcFirm"))
                        End If

                        ' A manager name shows only when kkmoManager is positive.
                        If e.Reader("kkmoManager") > 0 Then
                            .Cells("itmMan").Value = CStr(e.Reader("mName"))
                        End If

                        If Not IsDBNull(e.Reader("ddstTitle")) Then
                            .Cells("itmDDS").Value = CStr(e.Reader("ddstTitle"))
                        End If

                        ' A positive kkmoAttach shows the attachment icon.
                        If e.Values("kkmoAttach") > 0 Then
                            .Cells("itmAtt").Value = img_att
                        End If

                        ' Commits the new row before the next record is read.
                        .EndEdit()
                    End With
                End While
            End With

            grdItems.EndInit()
        End If
    End Sub
End Class
