' Edits one order entry as a group that stands in for other entries of the same order. EditEntry
' stores the entry in c_ore, fills the grid with sibling entries, fills the unit list, shows the
' total, then opens the form modally and reports whether it was saved. The user ticks the entries
' to group, and the sum of their pay amounts is recomputed after each change. On save, ticked
' entries are hidden from print and unticked ones are shown again. The group's IDs are stored
' under "linked", its prices become per-unit averages of the ticked entries, and the parent order
' is then told of the change.
Option Strict Off
Option Explicit On
Imports soldaro.services
Imports soldaro.tasks
Imports soldaro.store
Imports soldaro.exceed
Imports soldaro.pos
Imports soldaro.images.client

Public Class GoodReplaceEdit
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The entry being edited; EditEntry sets it before any other method reads it.
    ''' </summary>
    Private c_ore As OrderEntry

    Public Function EditEntry(ByVal oe As OrderEntry) As Boolean
        c_ore = oe
        ' LoadItems must fill the grid before RefreshSumm, which sums the grid's rows.
        LoadItems()
        BuildEds()
        RefreshSumm()

        ' A tax rate of 0 maps to the first item and 10 to the second; any other rate shows the
        ' third item, which btnSave writes back as 20.
        Select Case c_ore.Nalog
            Case 0
                cmbNDS.SelectedIndex = 0
            Case 10
                cmbNDS.SelectedIndex = 1
            Case Else

                cmbNDS.SelectedIndex = 2

        End Select

        ' Relies on the combo items being in the same order as the EntryTypes values.
        cmbEntryType.SelectedIndex = c_ore.EntryType
        txtArt.Text = c_ore.Art
        ' A count below 1 leaves the control at its own value.
        If c_ore.Count >= 1 Then
            numCount.Value = CType(c_ore.Count, Decimal)
        End If

        Return (ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK)
    End Function

    Private Sub RefreshSumm()
        numSumm.Value = GetSumm()
    End Sub

    Private Sub BuildEds()
        ' Each unit row is added as an item, and the one whose ID equals the entry's Ed becomes
        ' the selection.
        Program.Session.ExecuteReader("select * from [dbo].[Edinica]", Sub(ByVal sqlRead As services.Session.ReaderArgs)
                                                                           While sqlRead.Read()
                                                                               Dim ed As New Edinica(sqlRead)
                                                                               cmbEd.Items.Add(ed)
                                                                               If ed.ID = c_ore.Ed Then
                                                                                   cmbEd.SelectedItem = ed
                                                                               End If
                                                                           End While
                                                                       End Sub, 60)

    End Sub

    Private Sub LoadItems()
        txtName.Text = c_ore.Name

        Dim control As Collection = New Collection()
        ' The "linked" extra holds IDs joined by ";", as GetSelected writes them, and empty parts
        ' are skipped. Collection keys must be unique, and GetSelected writes each row only once.
        Dim arr() As String = Split(c_ore.GetEx("linked", ""), ";")
        For Each it As String In arr
            If it <> "" Then
                control.Add(it, it)
            End If

        Next

        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        For Each oe As soldaro.shop.OrderEntry In c_ore.Parent.Items
            ' And binds tighter than Or, so an entry is listed if it is both visible and
            ' printable, or if it is already linked to this group even though this form hid it
            ' from print.
            If oe IsNot c_ore AndAlso (oe.Visible And oe.PrintVisible Or control.Contains(oe.ID)) Then
                Dim g As soldaro.shop.Good = GoodTypes(CStr(oe.GoodData.Type))
                ' Entries whose good type has ID 2 are never offered.
                If g.ID = 2 Then
                    Continue For
                End If

                Dim dr As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
                dr.Tag = oe
                ' Falls back to the good's own article, and below to its name, when the entry's
                ' own value is empty.
                dr.Cells("itmArt").Value = If(oe.Art <> "", oe.Art, oe.GoodData.Art)
                dr.Cells("itmCount").Value = oe.Count
                dr.Cells("itmPrice").Value = oe.PayPrice

                dr.Cells("itmSumm").Value = oe.PayPrice * oe.Count
                dr.Cells("itmCheck").Value = control.Contains(oe.ID)
                dr.Cells("itmName").CellViewerManager = New EditorWrapper()
                dr.Cells("itmName").Value = If(oe.Name <> "", oe.Name, oe.GoodData.Name)
            End If
        Next oe
        grdItems.EndInit()
    End Sub

    Private Function GetSumm() As Double
        Dim summ As Double = 0
        For Each dr As Xceed.Grid.DataRow In grdItems.DataRows
            ' Adds itmSumm of ticked rows, which LoadItems set to PayPrice times Count.
            If dr.Cells("itmCheck").Value = True Then
                summ += dr.Cells("itmSumm").Value
            End If

        Next dr
        Return summ
    End Function

    Private Function GetSelected() As String
        Dim control As String = ""
        For Each dr As Xceed.Grid.DataRow In grdItems.DataRows
            If dr.Cells("itmCheck").Value = True Then
                ' Ticked rows with IDs 5 and 9 give "5;9", which LoadItems splits back.
                control &= If(control = "", "", ";") & dr.Tag.ID
            End If

        Next dr
        Return control
    End Function

    Private Sub SaveSumm()
        Dim summ As Double = 0
        Dim summ2 As Double = 0
        Dim summ3 As Double = 0
        For Each dr As Xceed.Grid.DataRow In grdItems.DataRows
            Dim oe As OrderEntry = CType(dr.Tag, OrderEntry)
            If dr.Cells("itmCheck").Value = True Then
                summ += oe.Price * oe.Count
                summ2 += oe.SalePrice * oe.Count
                summ3 += oe.PayPrice * oe.Count
            End If

        Next dr
        With c_ore
            ' Divides by c_ore.Count, which btnSave sets before calling this. For example, ticked
            ' rows priced 100 x2 and 50 x1 give 250, and with Count 3 the Price becomes 83.33.
            .DiscountedPrice = Math.Round(summ3 / .Count, 2, MidpointRounding.AwayFromZero)
            .Price = Math.Round(summ / .Count, 2, MidpointRounding.AwayFromZero)
            .SalePrice = Math.Round(summ2 / .Count, 2, MidpointRounding.AwayFromZero)
        End With
    End Sub

    Private Sub SaveData()
        ' order - в нем изменяется только признак видимости позиций
        For Each dr As Xceed.Grid.DataRow In grdItems.DataRows
            Dim oe As OrderEntry = CType(dr.Tag, OrderEntry)
            ' Saves only entries whose flag actually changes. Unticking a formerly linked entry
            ' makes it printable again.
            If dr.Cells("itmCheck").Value = True Then
                If oe.PrintVisible Then
                    oe.PrintVisible = False
                    oe.Save(Nothing)
                End If
            Else

                If oe.PrintVisible = False Then
                    oe.PrintVisible = True
                    oe.Save(Nothing)
                End If
            End If
        Next dr
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Moving focus away and pumping messages lets pending edits be committed before any values
        ' are read.
        txtName.Focus()
        Application.DoEvents()

        ' All checks run before SaveData, so a rejected save changes no entry.
        If Trim(txtName.Text) = "" Then
            lordetra.ui.UI.Warning("Имя группы товаров не может быть пустым", Nothing)
            Return
        End If
        ' Rejects the save when the ticked rows sum to zero or less, which includes ticking none.
        If numSumm.Value <= 0 Then
            lordetra.ui.UI.Warning("Для группировки необходимо выбрать хотябы одну позицию", Nothing)
            Return
        End If
        For Each dr As Xceed.Grid.DataRow In grdItems.DataRows
            Dim oe As OrderEntry = dr.Tag
            If dr.Cells("itmCheck").Value = True And oe.IsMarked Then
                lordetra.ui.UI.Warning("Нельзя использовать маркированный товар для группировки", Nothing)
                Return
            End If
        Next

        ' Index 0 is a good and needs a unit; a work entry, index 1, stores unit 0.
        If cmbEntryType.SelectedIndex = 0 AndAlso cmbEd.SelectedItem Is Nothing Then
            lordetra.ui.UI.Warning("Необходимо выбрать единицу измерения", Nothing)
            Return
        End If

        SaveData()
        With c_ore

            Select Case cmbNDS.SelectedIndex
                Case 0
                    .Nalog = 0.0R
                Case 1
                    .Nalog = 10

                Case Else

                    .Nalog = 20

            End Select
            Select Case cmbEntryType.SelectedIndex
                Case 0
                    .Ed = cmbEd.SelectedItem.ID
                    .EntryType = OrderEntry.EntryTypes.etGood
                Case 1

                    .Ed = 0
                    .EntryType = OrderEntry.EntryTypes.etWork
            End Select

            .Art = txtArt.Text
            .Name = txtName.Text
            ' Count is set before SaveSumm because SaveSumm divides the totals by it.
            .SetEx("linked", GetSelected())
            .Count = numCount.Value
            SaveSumm()
            ' The parent is notified last, after all fields and prices are set.
            c_ore.Parent.ChangeItem(c_ore)
            Me.DialogResult = Windows.Forms.DialogResult.OK

            Me.Close()
        End With
    End Sub

    Private Sub CheckItem(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column14.Click
        ' Toggles the clicked check cell through late binding, then recomputes the sum.
        sender.Value = Not sender.Value
        RefreshSumm()
    End Sub

    Private Sub cmbEntryType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEntryType.SelectedIndexChanged
        ' Disables unit choice for a work entry, matching the Ed of 0 that save stores.
        If cmbEntryType.SelectedIndex = 1 Then
            cmbEd.Enabled = False
        Else
            cmbEd.Enabled = True
        End If
    End Sub

    Private Sub ToName(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick
        ' Double-clicking the handled cell copies its value into the group name; ToArt does the
        ' same for the article.
        txtName.Text = sender.Value
    End Sub

    Private Sub ToArt(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column15.DoubleClick
        txtArt.Text = sender.Value
    End Sub

    Private Sub BtnCheckAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCheckAll.Click
        ' Inverts each row's tick rather than ticking all rows, so rows that were ticked become
        ' unticked.
        For Each dr As Xceed.Grid.DataRow In grdItems.DataRows
            dr.Cells("itmCheck").Value = Not dr.Cells("itmCheck").Value
        Next

        RefreshSumm()
    End Sub

End Class
