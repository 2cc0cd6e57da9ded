' Edits one card-settings record: its title, validity period, division or warehouse scope, the
' contract types linked to it, per-goods-type percentages under each linked contract type, and
' work and material values per naryad type. Edit stores the record in c_cs before any loading,
' because every query and save is keyed by its ID. The OK button validates the period, saves the
' record, then the contract links, then the goods values, and stops at the first failure. Grid
' cell Tags hold the IDs of stored rows, so a Nothing Tag means no row exists yet. Work and
' material values are written the moment a cell is left, not on OK.
Imports soldaro.services.SQL
Imports lordetra.ui

Public Class frmCardSetting

    ''' <summary>
    ''' The record being edited; set once by Edit and read by every loader, save routine and handler
    ''' afterwards.
    ''' </summary>
    Private c_cs As CardSettings

    ''' <summary>
    ''' Returns True only when btnOK set DialogResult.OK, which happens only after the record, links
    ''' and goods have all saved. Cancelling or closing the form returns False even though work and
    ''' material edits were already written.
    ''' </summary>
    Public Function Edit(ByVal cardSettings As CardSettings) As Boolean
        c_cs = cardSettings
        LoadInfo()
        LoadContracts()
        LoadNaryadTypes()
        Return ShowDialog(Program.PrimaryWindow) = DialogResult.OK
    End Function

    ''' <summary>
    ''' A division takes precedence over a warehouse: the label shows the division's own warehouse
    ''' and the division name, not c_cs.Warehouse. When both are zero, a fixed caption is shown
    ''' instead.
    ''' </summary>
    Private Sub RefreshDevision()
        If c_cs.Devision > 0 Then
            Dim dv As New Devision(c_cs.Devision, Nothing)
            Dim ps As New Warehouse(dv.Warehouse, Nothing)
            lnkDev.Text = ps.Name & " / " & dv.Name
        ElseIf c_cs.Warehouse > 0 Then
            Dim ps As New Warehouse(c_cs.Warehouse, Nothing)
            lnkDev.Text = ps.Name
        Else
            lnkDev.Text = "Общий"
        End If
    End Sub


    ''' <summary>
    ''' Copies the record's title and period into the controls; the scope label is refreshed through
    ''' RefreshDevision.
    ''' </summary>
    Private Sub LoadInfo()
        RefreshDevision()
        With c_cs
            txtTitle.Text = .Title
            calBegin.Value = .Begin
            calEnds.Value = .Ends
        End With
    End Sub

    Private Sub LoadContracts()
        ' Lists every contract type (dscScope = 1), left-joined to this record's links, so a
        ' non-null cascID marks a linked type. The record ID is concatenated into the SQL, so c_cs
        ' must be assigned first.
        Dim selectProc As String = "select dscKey, dscName, [cascID] from DynamicCollections
            left outer join [dbo].[CardSettingsContracts] on [cascType] = dscKey and [cascSettings] = " & c_cs.ID & "
            where dscScope = 1
            order by dscName"
        Session.ExecuteReader(selectProc, AddressOf OnContractsLoaded, 60)
    End Sub

    ''' <summary>
    ''' Validation runs in order: period, then overlap with other records, then the saves. Any
    ''' failure leaves the form open.
    ''' </summary>
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        If calBegin.Value > calEnds.Value Then
            UI.Error("Не верный период", Nothing)
            Exit Sub
        End If


        ' Two inclusive periods overlap when the stored begin is not after the new end and the
        ' stored end is not before the new begin. With days 1–31 stored and 15–40 entered, 1 <= 40
        ' and 31 >= 15 give a count of 1, so the period is rejected. Shared endpoints also
        ' conflict. Only records with the same division and warehouse are compared, and the edited
        ' record excludes itself by ID.
        Dim cnt As Integer = Session.ExecuteScalar(String.Format("select count(*) from [dbo].[CardSettings] where [casBegin] <= '{1}' and [casEnds] >= '{0}' and [casDevision] = {2} and [casWarehouse] = {4} and [casID] <> {3}", calBegin.Value.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture), calEnds.Value.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture), c_cs.Devision, c_cs.ID, c_cs.Warehouse), False, Nothing)
        If cnt > 0 Then
            UI.Error("Периоды не могут пересекаться", Nothing)
            Exit Sub
        End If


        With c_cs
            .Title = txtTitle.Text.Trim
            .Begin = calBegin.Value
            .Ends = calEnds.Value
            ' The links and goods rows reference c_cs.ID, so they are written only after the
            ' record itself has saved.
            If Not .Save(Nothing) Then
                UI.Error(Session.LastException, Nothing)
            Else
                ' Contracts are saved before goods: SaveContracts removes goods of unchecked
                ' contract types and refreshes the check Tags.
                If Not SaveContracts() Then Exit Sub
                If Not SaveGoods() Then Exit Sub
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Compares each row's check state with its Tag. A checked row without a Tag gets an insert. An
    ''' unchecked row with a Tag gets its link deleted, together with this record's goods for that
    ''' contract type. The other two combinations need no command. An empty batch returns True
    ''' without touching the database.
    ''' </summary>
    Private Function SaveContracts() As Boolean
        Dim ids As String
        ids = ""
        Dim types As String = ""
        Dim cmds As New Specialized.StringCollection
        For Each dtrw As Xceed.Grid.DataRow In grdConts.DataRows
            If dtrw.Cells("itmCheck").Value = True Then

                If dtrw.Cells("itmCheck").Tag Is Nothing Then
                    Dim sc As New classSQLCollection
                    With sc
                        .Add("[cascSettings]", c_cs.ID, False)
                        .Add("[cascType]", dtrw.Tag, False)
                    End With
                    cmds.Add("insert into [dbo].[CardSettingsContracts] " & sc.InsertData())
                End If
            Else

                If Not dtrw.Cells("itmCheck").Tag Is Nothing Then
                    ' Builds comma-separated lists for the IN clauses; Tags 5 and 9 give "5,9".
                    ids = ids & If(ids = "", "", ",") & dtrw.Cells("itmCheck").Tag
                    types = types & If(types = "", "", ",") & dtrw.Tag
                End If
            End If
        Next
        If ids <> "" Then
            cmds.Add("delete from [dbo].[CardSettingsContracts] where [cascID] in (" & ids & ")")
            cmds.Add("delete from [dbo].[CardSettingsGoods] where [casgSettings] = " & c_cs.ID & " and [casgContractType] in (" & types & ")")
        End If
        If cmds.Count = 0 Then
            Return True
        Else
            ' On failure the error is shown and Tags are left as they were, so a retry rebuilds
            ' the same commands.
            If Not Session.ExecuteCollection(cmds, False) Then
                UI.Error(Session.LastException, Nothing)
                Return False
            Else
                ' Tags are brought in line with the stored links, so a later save sees no change.
                For Each dtrw As Xceed.Grid.DataRow In grdConts.DataRows
                    If dtrw.Cells("itmCheck").Value = True Then
                        ' Newly inserted links get their cascID, looked up by record and contract
                        ' type, so they become updates or deletes on the next save.
                        If dtrw.Cells("itmCheck").Tag Is Nothing Then dtrw.Cells("itmCheck").Tag = Session.QueryValue("select [cascID] from [dbo].[CardSettingsContracts] where [cascSettings] = @p0 and [cascType] = @p1", c_cs.ID, dtrw.Tag)
                    Else
                        dtrw.Cells("itmCheck").Tag = Nothing
                    End If
                Next
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' A click on the check cell flips its value; persistence waits for OK.
    ''' </summary>
    Private Sub SwitchContr(sender As Object, e As System.EventArgs) Handles celldataRowTemplate1Column1.Click
        sender.Value = Not sender.Value
    End Sub

    ''' <summary>
    ''' For checked contract types, a percentage above zero is rounded to two places away from zero
    ''' (12.345 becomes 12.35). It updates the row named by the Tag, or inserts a new one when there
    ''' is no Tag. An empty or non-positive value with a Tag is deleted. For unchecked types, every
    ''' tagged row is deleted. Only rows in the first detail grid count, and that grid is filled
    ''' only when expanded, so unexpanded contracts contribute nothing.
    ''' </summary>
    Private Function SaveGoods()
        Dim exec As New Specialized.StringCollection
        Dim oids As String = ""
        For Each dtrw As Xceed.Grid.DataRow In grdConts.DataRows
            If dtrw.Cells("itmCheck").Value = True Then

                For Each dtrw2 As Xceed.Grid.DataRow In dtrw.DetailGrids(0).DataRows
                    If dtrw2.Cells("tvPerc").Value IsNot Nothing AndAlso dtrw2.Cells("tvPerc").Value > 0 Then

                        Dim sc As New classSQLCollection
                        sc.Add("[casgValue]", Math.Round(dtrw2.Cells("tvPerc").Value, 2, MidpointRounding.AwayFromZero), False)

                        If dtrw2.Cells("tvPerc").Tag IsNot Nothing Then
                            exec.Add("update [dbo].[CardSettingsGoods] " & sc.UpdateData() & " where [casgID] = " & dtrw2.Cells("tvPerc").Tag)
                        Else

                            With sc
                                .Add("[casgSettings]", c_cs.ID, False)
                                .Add("[casgGoodType]", dtrw2.Tag, False)
                                .Add("[casgContractType]", dtrw.Tag, False)
                            End With
                            exec.Add("insert into [dbo].[CardSettingsGoods] " & sc.InsertData())

                        End If
                    Else

                        If dtrw2.Cells("tvPerc").Tag IsNot Nothing Then oids = oids & If(oids = "", "", ",") & dtrw2.Cells("tvPerc").Tag
                    End If
                Next
            Else

                For Each dtrw2 As Xceed.Grid.DataRow In dtrw.DetailGrids(0).DataRows
                    If dtrw2.Cells("tvPerc").Tag IsNot Nothing Then oids = oids & If(oids = "", "", ",") & dtrw2.Cells("tvPerc").Tag
                Next
            End If
        Next
        If oids <> "" Then
            exec.Add("delete from [dbo].[CardSettingsGoods] where [casgID] in (" & oids & ")")
        End If


        If exec.Count = 0 Then
            Return True
        Else
            If Not Session.ExecuteCollection(exec, False) Then
                UI.Error(Session.LastException, Nothing)
                Return False
            Else
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Clears only the division; the warehouse stays, so the label falls back to the warehouse
    ''' name.
    ''' </summary>
    Private Sub btnResetDev_Click(sender As Object, e As System.EventArgs) Handles btnResetDev.Click
        c_cs.Devision = 0
        RefreshDevision()
    End Sub

    ''' <summary>
    ''' Only a left click opens the selector, limited to active divisions and warehouses. A division
    ''' sets both fields from itself. A warehouse clears the division. No selection leaves the
    ''' record unchanged.
    ''' </summary>
    Private Sub lnkDev_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lnkDev.MouseUp
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Dim fdev As New frmDevisionSelect()
        Dim obj = fdev.SelectAny("otdActive = 1", "whActive = 1")
        If obj IsNot Nothing Then
            If TypeOf obj Is Devision Then
                c_cs.Warehouse = obj.Warehouse
                c_cs.Devision = obj.ID
            ElseIf TypeOf obj Is Warehouse Then
                c_cs.Warehouse = obj.ID
                c_cs.Devision = 0
            End If
            RefreshDevision()
        End If
    End Sub

    ''' <summary>
    ''' Fills the goods grid under a contract row on its first expansion; the row-count guard stops
    ''' reloads, so unsaved edits survive collapsing. Every goods type (dscScope = 2) is joined to
    ''' this record's values for the parent row's contract type. The casgID goes into the percentage
    ''' cell's Tag, which SaveGoods uses to choose between update and insert.
    ''' </summary>
    Private Sub detailGridTemplate1_CollapsedChanged(sender As Object, e As System.EventArgs) Handles detailGridTemplate1.CollapsedChanged
        Dim grdc As Xceed.Grid.DetailGrid = sender
        If (Not grdc.Collapsed) And grdc.DataRows.Count = 0 Then
            Dim reader As soldaro.services.SessionReader = Session.ExecuteReader("select dscKey, dscName, [casgID], [casgValue] from DynamicCollections
left outer join [dbo].[CardSettingsGoods] gs on gs.[casgGoodType] = dscKey and [casgSettings] = " & c_cs.ID & " and gs.casgContractType = " & grdc.ParentDataRow.Tag & "
where dscScope = 2
order by dscName", False, Nothing)
            ' The reader here is synchronous, unlike the callback-based loads.
            grdc.BeginInit()
            grdc.DataRows.Clear()
            While reader.Read
                Dim dtr As Xceed.Grid.DataRow = grdc.DataRows.AddNew
                dtr.Tag = reader("dscKey")
                dtr.Cells("tvType").Value = CStr(reader("dscName"))
                If Not IsDBNull(reader("casgID")) Then
                    With dtr.Cells("tvPerc")
                        .Value = CDbl(reader("casgValue"))
                        .Tag = reader("casgID")
                    End With
                End If
            End While
            reader.Close()
            grdc.EndInit()
        End If
    End Sub

    ''' <summary>
    ''' Fills the top-level naryad-type grid through the OnNaryadTypesLoaded callback.
    ''' </summary>
    Private Sub LoadNaryadTypes()
        Session.ExecuteReader("select dscKey, dscName from DynamicCollections nt where nt.dscScope = 13 order by nt.dscName", AddressOf OnNaryadTypesLoaded, 60)
    End Sub

    ''' <summary>
    ''' On first expansion, lists all contract types under a naryad-type row. There is no Clear, so
    ''' the count guard is what prevents duplicate rows.
    ''' </summary>
    Private Sub detailGridTemplate2_CollapsedChanged(sender As Object, e1 As System.EventArgs) Handles detailGridTemplate2.CollapsedChanged
        Dim grdc As Xceed.Grid.DetailGrid = sender
        If (Not grdc.Collapsed) And grdc.DataRows.Count = 0 Then
            Session.ExecuteReader("select dscKey, dscName from DynamicCollections nt where nt.dscScope = 1 order by nt.dscName",
                                  Sub(e As soldaro.services.Session.ReaderArgs)
                                      If Not e.IsOk Then Exit Sub
                                      grdc.BeginInit()
                                      While e.Read
                                          Dim dtr As Xceed.Grid.DataRow = grdc.DataRows.AddNew
                                          dtr.Tag = e.Values("dscKey")
                                          dtr.Cells("itmCont").Value = CStr(e.Values("dscName"))
                                          dtr.EndEdit()
                                      End While
                                      grdc.EndInit()
                                  End Sub, 60)
        End If
    End Sub

    ''' <summary>
    ''' Clears and reloads on every expansion, so the grid reflects values already written by
    ''' EditWork. The procedure receives the record ID, the grandparent row's Tag, the owning row's
    ''' Tag and 18.
    ''' </summary>
    Private Sub detailGridTemplate3_CollapsedChanged(sender As Object, e1 As System.EventArgs) Handles detailGridTemplate3.CollapsedChanged
        Dim grdc As Xceed.Grid.DetailGrid = sender
        If Not grdc.Collapsed Then
            Dim nt As Integer = grdc.ParentDataRow.Tag
            Dim ct As Integer = grdc.ParentDataRow.ParentGrid.ParentDataRow.Tag
            Session.ExecuteReader(String.Format("exec dbo.card_GetNaryadSettingsValues {0}, {1}, {2}, {3}", c_cs.ID, ct, nt, 18),
                                  Sub(e As soldaro.services.Session.ReaderArgs)
                                      If Not e.IsOk Then Exit Sub
                                      grdc.BeginInit()
                                      grdc.DataRows.Clear()
                                      While e.Read
                                          Dim dtr As Xceed.Grid.DataRow = grdc.DataRows.AddNew
                                          dtr.Tag = e.Values("dscKey")
                                          dtr.Cells("itmWorkType").Value = CStr(e.Values("dscName"))
                                          If Not IsDBNull(e.Values("cnwValue")) Then
                                              dtr.Cells("itmWorkSum").Value = CDbl(e.Values("cnwValue"))
                                          End If
                                          dtr.EndEdit()
                                      End While
                                      grdc.EndInit()
                                  End Sub, 60)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors detailGridTemplate3_CollapsedChanged for material values, passing 19 and filling the
    ''' material columns.
    ''' </summary>
    Private Sub detailGridTemplate4_CollapsedChanged(sender As Object, e1 As System.EventArgs) Handles detailGridTemplate4.CollapsedChanged
        Dim grdc As Xceed.Grid.DetailGrid = sender
        If Not grdc.Collapsed Then
            Dim nt As Integer = grdc.ParentDataRow.Tag
            Dim ct As Integer = grdc.ParentDataRow.ParentGrid.ParentDataRow.Tag
            Session.ExecuteReader(String.Format("exec dbo.card_GetNaryadSettingsValues {0}, {1}, {2}, {3}", c_cs.ID, ct, nt, 19),
                                  Sub(e As soldaro.services.Session.ReaderArgs)
                                      If Not e.IsOk Then Exit Sub
                                      grdc.BeginInit()
                                      grdc.DataRows.Clear()
                                      While e.Read
                                          Dim dtr As Xceed.Grid.DataRow = grdc.DataRows.AddNew
                                          dtr.Tag = e.Values("dscKey")
                                          dtr.Cells("itmMatType").Value = CStr(e.Values("dscName"))
                                          If Not IsDBNull(e.Values("cnwValue")) Then
                                              dtr.Cells("itmMatSum").Value = CDbl(e.Values("cnwValue"))
                                          End If
                                          dtr.EndEdit()
                                      End While
                                      grdc.EndInit()
                                  End Sub, 60)
        End If
    End Sub

    ''' <summary>
    ''' Saves one work value as soon as the cell is left, identifying it by the record, the two
    ''' ancestor row Tags, the works scope and the work-type Tag. A zero or negative entry, such as
    ''' -5, empties the cell and sends Nothing. Errors are detected through Session.LastException
    ''' rather than a return value.
    ''' </summary>
    Private Sub EditWork(sender As Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate5Column11.EditLeft
        Dim scp As Integer = DeviceDatabaseClasses.worksTypes
        Dim tp As Integer = sender.ParentRow.Tag
        Dim ct As Integer = CType(sender.ParentRow.ParentGrid, Xceed.Grid.DetailGrid).ParentDataRow.Tag
        Dim nt As Integer = CType(sender.ParentRow.ParentGrid, Xceed.Grid.DetailGrid).ParentDataRow.ParentGrid.ParentDataRow.Tag
        Dim sc As New classSQLCollection
        With sc
            .Add("id", c_cs.ID, False)
            .Add("nt", nt, False)
            .Add("ct", ct, False)
            .Add("scope", scp, False)
            .Add("type", tp, False)
            If sender.Value <= 0 Then
                sender.Value = Nothing
                .Add("value", Nothing, False)
            Else
                .Add("value", sender.Value, False)
            End If
        End With
        Session.Execute("exec dbo.card_SetNaryadSetting " & sc.GetSPParameters(), False, Nothing)
        If Not Session.LastException Is Nothing Then UI.Error(Session.LastException, Nothing)
    End Sub

    ''' <summary>
    ''' Same as EditWork, but for materials under the materials scope.
    ''' </summary>
    Private Sub EditMater(sender As Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate6Column11.EditLeft
        Dim scp As Integer = DeviceDatabaseClasses.materialsBrowsers
        Dim tp As Integer = sender.ParentRow.Tag
        Dim ct As Integer = CType(sender.ParentRow.ParentGrid, Xceed.Grid.DetailGrid).ParentDataRow.Tag
        Dim nt As Integer = CType(sender.ParentRow.ParentGrid, Xceed.Grid.DetailGrid).ParentDataRow.ParentGrid.ParentDataRow.Tag
        Dim sc As New classSQLCollection
        With sc
            .Add("id", c_cs.ID, False)
            .Add("nt", nt, False)
            .Add("ct", ct, False)
            .Add("scope", scp, False)
            .Add("type", tp, False)
            If sender.Value <= 0 Then
                sender.Value = Nothing
                .Add("value", Nothing, False)
            Else
                .Add("value", sender.Value, False)
            End If
        End With
        Session.Execute("exec dbo.card_SetNaryadSetting " & sc.GetSPParameters(), False, Nothing)
        If Not Session.LastException Is Nothing Then UI.Error(Session.LastException, Nothing)
    End Sub
#Region "callbacks"

    ''' <summary>
    ''' Does nothing when the load failed. Each row's Tag holds the contract key; linked rows are
    ''' checked and carry cascID in the check cell's Tag, which SaveContracts compares against.
    ''' </summary>
    Private Sub OnContractsLoaded(ByVal e As soldaro.services.Session.ReaderArgs)
        If Not e.IsOk Then Exit Sub
        grdConts.BeginInit()
        While e.Read
            Dim dtr As Xceed.Grid.DataRow = grdConts.DataRows.AddNew
            dtr.Tag = e.Values("dscKey")
            dtr.Cells("itmTitle").Value = CStr(e.Values("dscName"))
            If Not IsDBNull(e.Values("cascID")) Then
                With dtr.Cells("itmCheck")
                    .Value = True
                    .Tag = e.Values("cascID")
                End With
            Else
                dtr.Cells("itmCheck").Value = False
            End If
            dtr.EndEdit()
        End While
        grdConts.EndInit()
    End Sub

    ''' <summary>
    ''' Each naryad-type row keeps its key in Tag, which the nested grids read through
    ''' ParentDataRow.
    ''' </summary>
    Private Sub OnNaryadTypesLoaded(ByVal e As soldaro.services.Session.ReaderArgs)
        If Not e.IsOk Then Exit Sub
        grdWorks.BeginInit()
        While e.Read
            Dim dtr As Xceed.Grid.DataRow = grdWorks.DataRows.AddNew
            dtr.Tag = e.Values("dscKey")
            dtr.Cells("itmType").Value = CStr(e.Values("dscName"))
            dtr.EndEdit()
        End While
        grdWorks.EndInit()
    End Sub
#End Region

End Class
