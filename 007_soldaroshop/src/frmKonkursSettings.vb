' Lets the user edit KonkursClass records: every row of Konkurses is loaded into lbKonkurses, and
' clicking one fills tabPrimary with its fields, lists and bonus names. Division, category,
' contract type, marker and manufacturer choices are kept on the record as comma-separated ID
' strings. The Load routines split these strings to pre-check rows, and the GetSelected functions
' join the checked rows back into strings. All editing goes through CurrentKonkurs: SelectKonkurs
' sets it, DeselectKonkurs clears it, and SaveCurrentKonkurs checks the choices, writes the
' controls back into it and calls its Save.
Imports soldaro.services
Imports lordetra.ui

Public Class frmKonkursSettings

    ''' <summary>
    ''' Holds the same object that sits in lbKonkurses.Items, so the fields written on save also
    ''' change the list item itself. It is Nothing while no record is selected, and saving then does
    ''' nothing.
    ''' </summary>
    Dim CurrentKonkurs As KonkursClass = Nothing

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmKonkursSettings_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' LoadInfo ends with DeselectKonkurs, so the tab stays disabled until a record is clicked.
        LoadInfo()
    End Sub

    ' устанавливаем дерево подразделений, передаем им массив выбранных ID
    Private Sub BuildDevisionTree(dev_ids As String)
        
        ' The tree is emptied first so that selecting another record replaces the nodes instead of
        ' adding to them.
        ClearDevisionTree()
        
        ' The IDs are split on commas without trimming. For example, "12,40" gives {"12","40"},
        ' while "12, 40" gives " 40", which matches no ID.
        Dim selectedDevisions() As String = Split(dev_ids, ",")

        ' Only active divisions are listed. The entries are passed to GetFilter, and its result is
        ' placed between the joins and the ORDER BY.
        Dim filters() As String = { _
            "otdActive = 1", _
            "" _
        }

        ' The ORDER BY keeps the rows of each town, and of each warehouse within it, next to each
        ' other. The loop below depends on that grouping, because it starts a new parent node only
        ' when townID or whID changes from the previous row.
        Program.Session.ExecuteReader( _
            "select * from [dbo].[Warehouse] " & _
            " inner join [dbo].[Devision] on otdWarehouse = whID " & _
            " inner join Towns on townID = whTown " & GetFilter(filters) & " order by townOrder, townID, [whShotName], whID, otdName", _
            Sub(reader)
                Dim currTownNode As TreeNode = Nothing
                ' These starting values make the first row open a new town node and a new
                ' warehouse node, unless its IDs are -1 and 0.
                Dim currTown As Integer = -1
                Dim currStoreNode As TreeNode = Nothing
                Dim currStore As Integer = 0

                treeObjects.BeginUpdate()
                While reader.Read()
                    ' Example: the rows (town 1, wh 5, A), (1, 5, B), (1, 7, C), (2, 9, D) build
                    ' town 1 holding wh 5 with A and B and wh 7 with C, then town 2 holding wh 9
                    ' with D.
                    If reader("townID") <> currTown Then
                        currTown = reader("townID")
                        Dim ob As New Towns(reader.Reader)
                        Dim tn As New TreeNode(ob.Title)
                        tn.Tag = ob
                        currTownNode = tn
                        treeObjects.Nodes.Add(currTownNode)
                    End If

                    If reader("whID") <> currStore Then
                        currStore = reader("whID")
                        Dim ob As New Warehouse(reader)
                        Dim tn As New TreeNode(reader("whName"))
                        tn.Tag = ob
                        currStoreNode = tn
                        currTownNode.Nodes.Add(currStoreNode)
                    End If

                    ' Each row adds exactly one division node, as a third-level node under the
                    ' current warehouse.
                    Dim dev As New Devision(reader)
                    Dim tn1 As New TreeNode(dev.Name)
                    tn1.Tag = dev
                    currStoreNode.Nodes.Add(tn1)
                    If (selectedDevisions.Contains(dev.ID)) Then
                        tn1.Checked = True
                        ' EnsureVisible expands the parent nodes, so the pre-checked divisions can
                        ' be seen without opening the tree.
                        tn1.EnsureVisible()
                    End If
                End While
                ' This pairs with BeginUpdate above, so the whole tree is repainted once instead
                ' of once for each added node.
                treeObjects.EndUpdate()
            End Sub, 60)
    End Sub

    Private Sub ClearDevisionTree()
        treeObjects.BeginUpdate()
        treeObjects.Nodes.Clear()
        treeObjects.EndUpdate()
    End Sub

    Private Sub LoadMarkers(mark_ids As String)
        ClearMarkers()
        Dim selectedMarkers() As String = Split(mark_ids, ",")
        ' The radio is checked only when the record has markers stored. Its CheckedChanged handler
        ' then enables grdItems.
        rbtSelect.Checked = (mark_ids <> "")
        Dim reader As SessionReader = (Program.Session.ExecuteReader("select [markID], [markTitle] from [dbo].[GoodMarkers] where [markActive] = 1 order by [markTitle]", False, Nothing))
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        While reader.Read()
            Dim dt As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
            ' The Tag keeps markID, and GetSelectedMarkers joins the Tags of the checked rows back
            ' into the stored string.
            dt.Tag = reader("markID")
            dt.Cells("itmName").Value = CStr(reader("markTitle"))
            ' The ID is converted with CStr because the split selection holds strings.
            dt.Cells("itmCheck").Value = selectedMarkers.Contains(CStr(reader("markID")))
            dt.EndEdit()
        End While
        grdItems.EndInit()
        ' The reader is closed by hand after the loop, just as in the other loaders that use a
        ' SessionReader.
        reader.Close()
    End Sub

    Private Sub ClearMarkers()
        rbtSelect.Checked = False
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        grdItems.EndInit()
    End Sub

    Private Sub LoadContTypes(conttypes As String)
        ClearContTypes()
        Dim selectedContTypes() As String = Split(conttypes, ",")
        rbtContSpecified.Checked = (conttypes <> "")
        ' Only collections with dscScope = 1 are offered as contract types.
        Dim reader As SessionReader = (Program.Session.ExecuteReader("select dscKey, dscName from DynamicCollections where dscScope = 1 order by dscName", False, Nothing))
        grdCont.BeginInit()
        grdCont.DataRows.Clear()
        While reader.Read()
            Dim dt As Xceed.Grid.DataRow = grdCont.DataRows.AddNew()
            dt.Tag = reader("dscKey")
            dt.Cells("contCheck").Value = selectedContTypes.Contains(CStr(reader("dscKey")))
            dt.Cells("contTitle").Value = CStr(reader("dscName"))
            dt.EndEdit()
        End While
        grdCont.EndInit()
        reader.Close()
    End Sub

    Private Sub ClearContTypes()
        rbtContSpecified.Checked = False
        grdCont.BeginInit()
        grdCont.DataRows.Clear()
        grdCont.EndInit()
    End Sub


    Private Sub LoadCats(cats As String)
        ' The whole string is passed to treeCat.SelectCats without splitting, so treeCat parses
        ' the IDs itself.
        treeCat.Init()
        Dim selectedCatTypes As String = cats
        rbtCatSpecified.Checked = (cats <> "")
        ' Enabled is set here directly, because rbtCatSpecified_CheckedChanged runs only when the
        ' Checked value actually changes.
        treeCat.Enabled = rbtCatSpecified.Checked
        treeCat.SelectCats(selectedCatTypes)
    End Sub

    Private Sub ClearCats()
        rbtCatSpecified.Checked = False
        treeCat.Enabled = False
        treeCat.SelectCats("")
    End Sub

    Private Sub LoadInfo()
        Dim reader As SessionReader = Program.Session.ExecuteReader("select * from Konkurses order by konName", False, Nothing)
        ' The list is cleared so that calling this again reloads every record instead of adding
        ' duplicates.
        lbKonkurses.Items.Clear()
        While reader.Read()
            lbKonkurses.Items.Add(New KonkursClass(reader))
        End While
        reader.Close()
        DeselectKonkurs()
    End Sub

    Private Sub lbKonkurses_Click(sender As Object, e As EventArgs) Handles lbKonkurses.Click
        If lbKonkurses.SelectedItem IsNot Nothing Then
            SelectKonkurs(CType(lbKonkurses.SelectedItem, KonkursClass))
        Else
            DeselectKonkurs()
        End If
    End Sub

    Private Sub DeselectKonkurs()
        ' Disabling the tab stops any editing, and clearing CurrentKonkurs makes btnSave do
        ' nothing.
        tabPrimary.Enabled = False

        CurrentKonkurs = Nothing
    End Sub

    Private Sub SelectKonkurs(selectedItem As KonkursClass)

        Dim a As KonkursClass = selectedItem
        CurrentKonkurs = a
        tabPrimary.Enabled = True

        tswActive.IsOn = a.Active
        chkSums.IsOn = a.ShowSums
        
        ' Type 1 checks rbTypeBySum and type 2 checks rbTypeByEndDate. Any other value leaves both
        ' unchecked.
        rbTypeBySum.Checked = (a.Type = 1)
        rbTypeByEndDate.Checked = (a.Type = 2)

        ' Locked is three-state: -1 checks rbLockedAny, 0 checks rbLockedNot and 1 checks
        ' rbLockedOnly.
        rbLockedAny.Checked = (a.Locked = -1)
        rbLockedNot.Checked = (a.Locked = 0)
        rbLockedOnly.Checked = (a.Locked = 1)

        tbName.Text = a.Name
        dtpBegin.Value = a.Begin
        dtpEndDate.Value = a.EndDate

        tbBonusPercent.Text = a.BonusPercent
        tbEndSum.Text = a.EndSum

        ' This is set directly because rbTypeBySum_CheckedChanged does not run when the radio
        ' keeps its earlier value.
        tbBonusPercent.Enabled = rbTypeBySum.Checked
        tbEndSum.Enabled = rbTypeBySum.Checked

        'описание
        tbDescription.Text = a.Description.Replace("<br />", vbCrLf)

        ' добавляем бонусы
        LoadBonuses(a.Bonuses)

        'дерево подразделений
        BuildDevisionTree(a.Devisions)
        ' дерево категорий
        LoadCats(a.Categories)
        ' Виды договоров
        LoadContTypes(a.ContTypes)
        'Товары с маркерами
        LoadMarkers(a.Markers)
        ' Производители
        LoadManufaturers(a.Manufacturers)

    End Sub

    ''' <summary>
    ''' Reads each child of the "data" element and shows the InnerText of its "name" child.
    ''' SaveCurrentKonkurs writes these children back as item/name pairs. The rows get no Tag; only
    ''' the name text is kept.
    ''' </summary>
    Private Sub LoadBonuses(bonuses As System.Xml.XmlDocument)
        grdBonuses.BeginInit()
        grdBonuses.DataRows.Clear()
        For Each item In bonuses("data")
            Dim dt As Xceed.Grid.DataRow = grdBonuses.DataRows.AddNew()
            dt.Cells("colName").Value = item("name").InnerText
            dt.EndEdit()
        Next
        grdBonuses.EndInit()
    End Sub
    Private Sub LoadManufaturers(manufacturers As String)
        Dim selectedManufacturers() As String = Split(manufacturers, ",")
        ' Same scheme as the markers: a non-empty stored string checks rbManSecified, and its
        ' handler enables grdManufacturers.
        rbManSecified.Checked = (manufacturers <> "")
        Dim reader As SessionReader = (Program.Session.ExecuteReader("SELECT [manID]  ,[manName]  FROM [de].[dbo].[Manufacturer] order by manName", False, Nothing))
        grdManufacturers.BeginInit()
        grdManufacturers.DataRows.Clear()
        While reader.Read()
            Dim dt As Xceed.Grid.DataRow = grdManufacturers.DataRows.AddNew()
            dt.Tag = reader("manID")
            dt.Cells("colCheck").Value = selectedManufacturers.Contains(CStr(reader("manID")))
            dt.Cells("colName").Value = CStr(reader("manName"))
            dt.EndEdit()
        End While
        grdManufacturers.EndInit()
        reader.Close()
    End Sub

    ''' <summary>
    ''' Looks only at third-level nodes (town, then warehouse, then division) and joins the ID of
    ''' each checked division. The result follows the tree order: checking 12 and then 40 gives
    ''' "12,40", and checking none gives "".
    ''' </summary>
    Private Function GetSelectedDevisions() As String
        Dim result As String = ""
        For Each TownNode As TreeNode In treeObjects.Nodes
            For Each StoreNode As TreeNode In TownNode.Nodes
                For Each DevNode As TreeNode In StoreNode.Nodes
                    If DevNode.Checked Then
                        ' The comma goes in only after the first ID, so the string never starts
                        ' with a separator.
                        result = result & (If(result = "", "", ",") & DevNode.Tag.ID)
                    End If
                Next
            Next
        Next
        Return result
    End Function

    ''' <summary>
    ''' Joins the markID Tags of the checked rows in grid order. Unchecked or empty grids give "".
    ''' </summary>
    Private Function GetSelectedMarkers() As String
        Dim result As String = ""
        For Each dt As Xceed.Grid.DataRow In grdItems.DataRows
            If dt.Cells("itmCheck").Value = True Then
                result = result & (If(result = "", "", ",") & dt.Tag)
            End If
        Next
        Return result
    End Function

    Private Function GetSelectedContTypes() As String
        Dim result As String = ""
        For Each dt As Xceed.Grid.DataRow In grdCont.DataRows
            If dt.Cells("contCheck").Value = True Then
                result = result & (If(result = "", "", ",") & dt.Tag)
            End If
        Next
        Return result
    End Function

    Private Function GetSelectedManufacturers() As String
        Dim result As String = ""
        For Each dt As Xceed.Grid.DataRow In grdManufacturers.DataRows
            If dt.Cells("colCheck").Value = True Then
                result = result & (If(result = "", "", ",") & dt.Tag)
            End If
        Next
        Return result
    End Function
    ''' <summary>
    ''' All checks run before any field is written, so a failed check leaves CurrentKonkurs exactly
    ''' as it was. Division choices are not checked, and an empty string is saved for them.
    ''' </summary>
    Private Sub SaveCurrentKonkurs()
        If CurrentKonkurs IsNot Nothing Then
            Dim selectedDevisions As String = GetSelectedDevisions()
            Dim selectedMarkers As String = ""
            ' A list is read only when its "specified" radio is checked. Otherwise an empty string
            ' is saved, whatever rows are checked in the grid.
            If (rbtSelect.Checked) Then
                selectedMarkers = GetSelectedMarkers()
                If (selectedMarkers = "") Then
                    UI.Warning("Не выбрано ни одного маркера", Nothing)
                    Exit Sub
                End If
            End If
            Dim selectedContTypes As String = ""
            If (rbtContSpecified.Checked) Then
                selectedContTypes = GetSelectedContTypes()
                If (selectedContTypes = "") Then
                    UI.Warning("Не выбрано ни одного вида договора", Nothing)
                    Exit Sub
                End If
            End If
            Dim selectedCats As String = ""
            If (rbtCatSpecified.Checked) Then
                selectedCats = treeCat.GetChecked()
                If (selectedCats = "") Then
                    UI.Warning("Не выбрано ни одной категории", Nothing)
                    Exit Sub
                End If
            End If
            Dim selectedMans As String = ""
            If (rbManSecified.Checked) Then
                selectedMans = GetSelectedManufacturers()
                If (selectedMans = "") Then
                    UI.Warning("Не выбрано ни одного производителя", Nothing)
                    Exit Sub
                End If
            End If

            With CurrentKonkurs
                .Active = tswActive.IsOn
                ' Any state other than rbTypeBySum is saved as type 2. Locked falls back to 1 when
                ' neither Any nor Not is checked.
                .Type = If(rbTypeBySum.Checked, 1, 2)
                .Locked = If(rbLockedAny.Checked, -1, If(rbLockedNot.Checked, 0, 1))
                .Name = tbName.Text.Trim()
                .Begin = dtpBegin.Value
                .EndDate = dtpEndDate.Value
                .BonusPercent = tbBonusPercent.Text
                .EndSum = tbEndSum.Text
                ' Line breaks are turned back into the "<br />" form that SelectKonkurs replaced
                ' when it loaded the description.
                .Description = tbDescription.Text.Replace(vbCrLf, "<br />")
                .Devisions = selectedDevisions
                .Markers = selectedMarkers
                .ContTypes = selectedContTypes
                .Categories = selectedCats
                .Manufacturers = selectedMans
                ' The XML list is emptied and rebuilt from the grid, so removed rows disappear and
                ' the rows are saved in grid order.
                .Bonuses("data").RemoveAll()
                For Each dt As Xceed.Grid.DataRow In grdBonuses.DataRows
                    Dim item As System.Xml.XmlNode = .Bonuses.CreateNode("element", "item", "")
                    Dim sub_item As System.Xml.XmlNode = .Bonuses.CreateNode("element", "name", "")
                    sub_item.InnerText = dt.Cells("colName").Value
                    item.AppendChild(sub_item)
                    .Bonuses("data").AppendChild(item)
                Next
                .ShowSums = chkSums.IsOn
                ' If Save fails, the new values stay on the object in memory and in the list, and
                ' the session's last exception is shown.
                If (Not .Save(Nothing)) Then
                    UI.Error("Не удалось сохранить изменения : " & Program.Session.LastException.ToString, Nothing)
                End If
            End With
        End If
    End Sub

    Private Sub rbtSelect_CheckedChanged(sender As Object, e As EventArgs) Handles rbtSelect.CheckedChanged
        grdItems.Enabled = rbtSelect.Checked
    End Sub

    Private Sub rbtContSpecified_CheckedChanged(sender As Object, e As EventArgs) Handles rbtContSpecified.CheckedChanged
        grdCont.Enabled = rbtContSpecified.Checked
    End Sub

    Private Sub rbtCatSpecified_CheckedChanged(sender As Object, e As EventArgs) Handles rbtCatSpecified.CheckedChanged
        treeCat.Enabled = rbtCatSpecified.Checked
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SaveCurrentKonkurs()
    End Sub

    Private Sub btnBonusAdd_Click(sender As Object, e As EventArgs) Handles btnBonusAdd.Click
        Dim dt As Xceed.Grid.DataRow = grdBonuses.DataRows.AddNew()
        dt.Cells("colName").Value = "Наименование приза"
        dt.EndEdit()
    End Sub

    Private Sub btnBonusRemove_Click(sender As Object, e As EventArgs) Handles btnBonusRemove.Click
        ' The selected rows are first copied into a separate list, so that removing rows does not
        ' change the collection being looped over.
        If grdBonuses.SelectedRows IsNot Nothing Then
            Dim rowsToDelete As New List(Of Xceed.Grid.DataRow)
            For Each dt As Xceed.Grid.DataRow In grdBonuses.SelectedRows
                rowsToDelete.Add(dt)
            Next
            For Each dt As Xceed.Grid.DataRow In rowsToDelete
                grdBonuses.DataRows.Remove(dt)
            Next
        End If
    End Sub

    Private Sub celldataRowTemplate2Column1_Click(sender As Object, e As EventArgs) Handles celldataRowTemplate2Column1.Click
        ' Clicking this cell flips its Boolean value, which acts as the row's check mark. The two
        ' handlers below do the same.
        sender.Value = Not sender.Value
    End Sub

    Private Sub DataCell1_Click(sender As Object, e As EventArgs) Handles DataCell1.Click
        sender.Value = Not sender.Value
    End Sub

    Private Sub celldataRowTemplate1Column1_Click(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.Click
        sender.Value = Not sender.Value
    End Sub

    ''' <summary>
    ''' Runs on user toggles and keeps the sum fields usable only for type 1, the same rule
    ''' SelectKonkurs applies when it loads a record.
    ''' </summary>
    Private Sub rbTypeBySum_CheckedChanged(sender As Object, e As EventArgs) Handles rbTypeBySum.CheckedChanged
        tbBonusPercent.Enabled = rbTypeBySum.Checked
        tbEndSum.Enabled = rbTypeBySum.Checked
    End Sub

    Private Sub rbManSecified_CheckedChanged(sender As Object, e As EventArgs) Handles rbManSecified.CheckedChanged
        grdManufacturers.Enabled = rbManSecified.Checked
    End Sub
End Class
