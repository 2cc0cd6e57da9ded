' Edits one work (repair) order entry in a modal dialog. Edit loads the entry's title, price and
' workplace, the warehouse list, the workers grid and the sibling order entries that can be linked
' as materials, then shows the form. Worker marks are saved to QuickWorksWorkers records as soon
' as a cell is clicked. The title, price, warehouse, workplace and material links are written back
' only when OK passes SetData. The worker query is built from the c_wfilter slots, and c_loading
' stops change events from reloading workers while Edit is still filling the controls.
Imports soldaro.services
Imports lordetra.ui

Public Class frmGoodRepairEditEntry
    Private c_oe As OrderEntry
    ''' <summary>
    ''' Stays True until Edit has filled every control, so the event handlers that check it do not
    ''' reload workers part-way through loading.
    ''' </summary>
    Private c_loading As Boolean = True

    ''' <summary>
    ''' Five worker filter slots passed to GetFilter: 0 is set by the only-selected checkbox, 1 by
    ''' the search text, 2 and 3 are fixed, and 4 is set by the warehouse selection.
    ''' </summary>
    Private c_wfilter() As String = {"", "", "mngID > 0", "(mngCanDoWorks = 1)", ""}

    ''' <summary>
    ''' The order of steps matters: LoadWarehouses selects a warehouse, which fires
    ''' cmbWarehouse_SelectedIndexChanged and fills filter slot 4 before LoadWorkers runs. Returns
    ''' True only when btnOK closes the form after SetData succeeds.
    ''' </summary>
    Public Function Edit(ByVal e As OrderEntry) As Boolean
        c_oe = e
        LoadInfo()
        LoadWarehouses()
        LoadWorkers()
        LoadMaterials()
        TextServices.AddTextServices(txtTitle)
        c_loading = False
        Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub SetWorkFilter()
        If chkOnlySelected.Checked Then
            c_wfilter(0) = "qwrkWorker is not null"
        Else
            c_wfilter(0) = ""
        End If
        If txtWorkSearch.Text = "" Then
            c_wfilter(1) = ""
        Else
            c_wfilter(1) = mdlSQL.GetSearchConditionByMultyField(txtWorkSearch.Text, "mngName,mngUID")
        End If
    End Sub

    Private Sub LoadWarehouses()
        ' The stored work_warehouse defaults to the current division's warehouse. The query adds
        ' it by ID, so a saved choice still appears even if it is not the warehouse of an active
        ' type-3 division. Invariant formatting keeps the decimal separator valid in the SQL.
        Dim workWarehouse As Double = CDbl(c_oe.GetEx("work_warehouse", DevisionServices.CurrentDevision.Warehouse))
        Program.Session.ExecuteReader("select * from [dbo].[Warehouse] where whID in (select otdWarehouse from [dbo].[Devision] where [otdType] = 3 and otdActive = 1) or whID = " & workWarehouse.ToString(System.Globalization.CultureInfo.InvariantCulture) & " order by whName",
            Sub(sqlRead)
                Do While sqlRead.Read
                    Dim wh As New Warehouse(sqlRead)
                    cmbWarehouse.Items.Add(wh)
                    If workWarehouse = wh.ID Then
                        cmbWarehouse.SelectedItem = wh
                    End If
                Loop
            End Sub, 60)
    End Sub

    Private Sub LoadWorkers()
        SetWorkFilter()
        ' The left join keeps every manager row. qwrkWorker is non-null only for workers already
        ' marked on this entry, and the filter in slot 0 depends on that.
        Dim sqlRead = Program.Session.ExecuteReader("select * from Managers left outer join [dbo].[QuickWorksWorkers] on [qwrkWorker] = [mngUID] and [qwrkOrderEntry] = " & c_oe.ID & GetFilter(c_wfilter))
        grdWorkers.DataRows.Clear()
        Do While sqlRead.Read
            With grdWorkers.DataRows.AddNew
                With .Cells("wrkTitle")
                    .Value = CStr(sqlRead("mngName"))
                    .Tag = sqlRead("mngUID")
                End With
                ' The qwrkID kept in Tag is what SelectWorker tests to decide between adding and
                ' removing a mark.
                If Not IsDBNull(sqlRead("qwrkWorker")) Then
                    With .Cells("wrkApply")
                        .Value = "Да"
                        .Tag = sqlRead("qwrkID")
                    End With
                End If
                .EndEdit()
            End With
        Loop
        sqlRead.Close()
        ' When only-selected finds nothing, the checkbox is cleared. During loading the handler
        ' ignores that change, so the explicit call reloads once; the checkbox is now False, so
        ' this branch is not entered again.
        If grdWorkers.DataRows.Count = 0 And chkOnlySelected.Checked Then
            chkOnlySelected.Checked = False
            If c_loading Then
                LoadWorkers()
            End If
        End If
    End Sub

    Private Sub LoadMaterials()
        Dim vs As New Collection
        ' The linked extra holds semicolon-separated entry IDs. The Collection is keyed by ID so
        ' Contains can test whether an entry is linked.
        For Each v In Split(c_oe.GetEx("linked", ""), ";")
            If v = "" Then Continue For
            vs.Add(v, v)
        Next
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        itmName.CellViewerManager = New EditorWrapper
        ' Rows are the other entries of the same parent order that are visible and print-visible,
        ' or that are already linked (SaveData hides those from print), and whose good type is in
        ' the list below.
        For Each el As OrderEntry In c_oe.Parent.Items
            If el Is c_oe Then Continue For
            If (el.Visible And el.PrintVisible) Or vs.Contains(el.ID) Then
                Dim good As Good = Program.GoodTypes(CStr(el.GoodData.Type))
                If {0, 11, 15, 19, 16, 18, 20, 22}.Contains(good.ID) Then
                    With grdItems.DataRows.AddNew
                        .Tag = el
                        .Cells("itmCount").Value = el.Count
                        .Cells("itmPrice").Value = el.PayPrice
                        ' Row sum is price times count, for example 150 × 2 = 300. GetSumm adds
                        ' these up for checked rows.
                        .Cells("itmSumm").Value = el.PayPrice * el.Count
                        .Cells("itmCheck").Value = vs.Contains(el.ID)
                        .Cells("itmName").Value = If(el.Name <> "", el.Name, el.GoodData.Name)
                    End With
                End If
            End If
        Next
        grdItems.EndInit()
        RefreshMaterialSum()
    End Sub

    Private Sub LoadInfo()
        txtTitle.Text = c_oe.Name
        numSumm.Value = c_oe.SalePrice
        cmbPlaces.SelectedItem = c_oe.GetEx("workplace", "")
        ' Entries with a fixedid keep their title and price locked, and SetData skips the title
        ' length check for them.
        If c_oe.GetEx("fixedid", "") <> "" Then
            txtTitle.ReadOnly = True
            numSumm.Enabled = False
        End If
    End Sub

    Private Sub chkOnlySelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOnlySelected.CheckedChanged
        If c_loading Then Return
        LoadWorkers()
    End Sub

    ''' <summary>
    ''' The mark is saved or removed at once, so closing the dialog without OK does not undo it.
    ''' </summary>
    Private Sub SelectWorker(sender As Object, e As System.EventArgs) Handles celldataRowTemplate1Column11.Click
        If sender.Tag Is Nothing Then
            With New QuickWorksWorkers
                .OrderEntry = c_oe.ID
                .Worker = sender.ParentRow.Cells("wrkTitle").Tag
                If .Save Then
                    sender.Value = "Да"
                    sender.Tag = .ID
                Else
                    UI.Warning("Не удалось поставить отметку о выборе")
                End If
            End With
        Else
            With New QuickWorksWorkers(sender.Tag)
                If .Remove Then
                    sender.Value = Nothing
                    sender.Tag = Nothing
                Else
                    UI.Error("Не удалось снять отметку о участии в работах")
                End If
            End With
        End If
    End Sub

    Private Sub txtWorkSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWorkSearch.TextChanged
        If c_loading Then Return
        LoadWorkers()
    End Sub

    Public Function SetData() As Object
        Dim err As Boolean = False
        errProv.Clear()
        ' The title needs at least 5 characters unless the entry has a fixedid.
        If txtTitle.TextLength < 5 And c_oe.GetEx("fixedid", "") = "" Then
            errProv.SetError(txtTitle, "Укажите наименование работы")
            err = True
        End If
        If numSumm.Value = 0 Then
            errProv.SetError(numSumm, "Не указана стоимость работы")
            err = True
        End If

        Dim workers As String = ""
        ' The workers list is read back from the database, so it reflects the marks SelectWorker
        ' already saved, joined as "Name1, Name2".
        With Program.Session.ExecuteReader("select mngName from [dbo].[QuickWorksWorkers] inner join Managers on mngUID = [qwrkWorker] where [qwrkOrderEntry] = " & c_oe.ID)
            Do While .Read
                workers &= If(workers = "", "", ", ") & .Item("mngName")
            Loop
            .Close()
        End With

        If cmbPlaces.SelectedIndex = -1 Then
            errProv.SetError(cmbPlaces, "Укажите место выполнения работ")
            err = True
        End If

        ' All checks run before returning, so every error is shown at the same time.
        If err Then Return False

        ' Before the fields are written, checked materials are hidden from print and unchecked
        ' ones are made printable again.
        SaveData()
        With c_oe
            .Name = txtTitle.Text
            .SalePrice = numSumm.Value
            .SetEx("linked", GetSelected)
            .SetEx("workers", workers)
            .SetEx("work_warehouse", cmbWarehouse.SelectedItem.ID)
            Dim mtms As Double = GetSumm()
            .SetEx("materials", mtms)
            .SetEx("workplace", CStr(cmbPlaces.SelectedItem))
            ' Work price plus linked materials, for example 1000 + 300 gives 1300.
            .DiscountedPrice = .SalePrice + mtms
        End With

        Return True
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If SetData() Then
            c_oe.Parent.ChangeItem(c_oe)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub

    Private Function GetSumm() As Double
        Dim res As Double = 0
        For Each r As Xceed.Grid.DataRow In grdItems.DataRows
            ' Only rows whose check cell is True count, and GetSelected uses the same rule.
            If r.Cells("itmCheck").Value = True Then
                res += r.Cells("itmSumm").Value
            End If
        Next
        Return res
    End Function

    Private Function GetSelected() As String
        Dim res As String = ""
        For Each r As Xceed.Grid.DataRow In grdItems.DataRows
            If r.Cells("itmCheck").Value = True Then
                res &= If(res = "", "", ";") & r.Tag.ID
            End If
        Next
        Return res
    End Function

    Private Sub SaveData()
        For Each r As Xceed.Grid.DataRow In grdItems.DataRows
            Dim oe As OrderEntry = r.Tag
            If r.Cells("itmCheck").Value = True Then
                If oe.PrintVisible Then
                    oe.PrintVisible = False
                    oe.Save()
                End If
            Else
                If oe.PrintVisible = False Then
                    oe.PrintVisible = True
                    oe.Save()
                End If
            End If
        Next
    End Sub

    Private Sub RefreshMaterialSum()
        lblMaterials.Text = ""
        Dim summ As Double = GetSumm()
        If summ > 0 Then
            lblMaterials.Text = "+ материалы: " & FormatCurrency(summ, 2)
        Else
            lblMaterials.Text = ""
        End If
    End Sub

    Private Sub CheckItem_Click(sender As Object, e As System.EventArgs) Handles celldataRowTemplate1Column14.Click
        ' Toggles the material check and refreshes the materials total label.
        sender.Value = Not sender.Value
        RefreshMaterialSum()
    End Sub

    Private Sub cmbWarehouse_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbWarehouse.SelectedIndexChanged
        Dim id As Integer = cmbWarehouse.SelectedItem.ID

        ' Limits workers to managers of divisions whose warehouse is the selected one. After
        ' loading, a reload applies the new limit straight away.
        c_wfilter(4) = "mngID in (select mngID from Managers inner join Devision on otdID = mngOtdel where otdWarehouse = " & id & ")"
        If Not c_loading Then LoadWorkers()
    End Sub
End Class
