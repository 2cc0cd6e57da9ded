' Shows the car configuration price list read from auto_PriceList in a grid, one row per
' configuration, and lets the user edit sale and minimum prices, settings, model data, colour
' prices and the linked modification. Each row's Tag holds an AutoComplects object built from its
' reader row, and the cell handlers edit and save through it. The query's filter comes from
' c_filter, whose three slots are filled by the grid filter row, the active-only checkbox and the
' marks the user has rights to. LoadPrice rebuilds every row, so handlers that change several
' rows' data call it again.
Imports soldaro.pos
Imports soldaro.services
Imports lordetra.ui

Public Class frmAutoPrice

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Stays True until the first LoadPrice in Load finishes, so the checkbox handler does not
    ''' reload while the form is still being set up.
    ''' </summary>
    Private c_loading As Boolean = True

    ''' <summary>
    ''' Rebuilds the whole grid from the view, using the current contents of all three c_filter
    ''' slots.
    ''' </summary>
    Private Sub LoadPrice()
        If chkOnlyActive.Checked Then
            ' With only active rows shown, every Active cell would read True, so the column is
            ' hidden.
            c_filter(1) = "aclActive = 1"
            itmActive.Visible = False
        Else
            itmActive.Visible = True
            c_filter(1) = ""
        End If

        Dim reader = Program.Session.ExecuteReader("select * from auto_PriceList " & GetFilter(c_filter) & " order by amkTitle, amdTitle, amdNumber, aclTitle", False, Nothing)
        ' A failed query leaves the existing rows untouched.
        If reader Is Nothing Then Return
        grdItems.DataRows.Clear()
        Do While reader.Read()
            Dim row = grdItems.DataRows.AddNew()
            ' Edit handlers read this object back through ParentRow.Tag.
            row.Tag = New AutoComplects(reader)

            row.Cells("itmMark").Value = CStr(reader("amkTitle"))

            With row.Cells("itmModel")
                .Value = CStr(reader("amdTitle") & " " & reader("amdNumber"))
                ' The model ID kept here is what EditModel and EditColorPrices later work from.
                .Tag = reader("amdID")
            End With

            row.Cells("itmComplect").Value = CStr(reader("aclTitle"))
            row.Cells("itmFull").Value = CStr(reader("aclFullTitle"))
            row.Cells("itmCurrent").Value = CDbl(reader("aclSalePrice"))

            ' The count cell stays empty for null or zero.
            If Not IsDBNull(reader("autoCount")) AndAlso reader("autoCount") > 0 Then
                row.Cells("itmCount").Value = CInt(reader("autoCount"))
            End If

            If Not IsDBNull(reader("acpCount")) Then
                row.Cells("itmPrices").Value = CStr("Да, " & reader("acpCount"))
            End If

            If Not IsDBNull(reader("ccmTitle")) Then
                row.Cells("itmLinked").Value = CStr(reader("ccmTitle"))
            Else
                ' An active configuration with no linked modification is highlighted so the
                ' missing link stands out.
                If CBool(reader("aclActive")) Then
                    row.Cells("itmLinked").BackColor = Color.Khaki
                End If
            End If

            row.Cells("itmDesc").Value = CStr(reader("aclDescription"))
            row.Cells("itmActive").Value = CBool(reader("aclActive"))

            If Not reader("aclActive") Then
                row.ForeColor = Color.Gray
            End If

            With row.Cells("itmSettings")
                ' Share of settings filled in, as a percent: 3 of 4 gives 75, which is below 100
                ' and turns an active row's cell khaki.
                .Value = CDbl(reader("asvCount") / reader("asvTotal") * 100.0)
                If .Value < 100 And reader("aclActive") Then
                    .BackColor = Color.Khaki
                End If
            End With

            ' Zero or lower means no minimum and leaves the cell blank, matching EditMinPrice.
            If reader("aclMinPrice") > 0 Then
                row.Cells("itmMin").Value = CDbl(reader("aclMinPrice"))
            End If

            row.EndEdit()
        Loop

        reader.Close()
    End Sub

    Private WithEvents c_filterrow As exceed.FilterRow
    ''' <summary>
    ''' Slot 0 holds the grid filter row's condition, slot 1 the active-only condition and slot 2
    ''' the allowed-marks condition.
    ''' </summary>
    Private ReadOnly c_filter() As String = {"", "", ""}

    Private Sub frmAutoPrice_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Price cells are writable only when the right's value is exactly the string "True".
        itmCurrent.ReadOnly = Rights.GetRight("auto_price_change") <> "True"
        itmMin.ReadOnly = Rights.GetRight("auto_price_change") <> "True"

        c_filterrow = New soldaro.exceed.FilterRow(grdItems)
        With c_filterrow
            .BatchBegin()
            .AddTextField("itmMark", "amkTitle")
            .AddTextField("itmModel", "amdTitle + ' ' + amdNumber")
            .AddTextField("itmComplect", "aclTitle")
            .AddTextField("itmDesc", "aclDescription")
            .AddTextField("itmLinked", "isnull(ccmTitle, '')")

            .AddBoolean("itmActive", "aclActive")
            ' The count filter ranges from 0 to 100 and starts with a lower bound of 1 switched
            ' on.
            With .AddRangeDouble("itmCount", "isnull(autoCount, 0)")
                .Min = 0
                .Max = 100
                .HaveMin = True
                .ValueMin = 1
            End With
            .ChangeDouble("itmCount")
            .BatchEnd(False)
        End With

        ' Read after BatchEnd so the first LoadPrice already uses the filter row's starting
        ' condition.
        c_filter(0) = c_filterrow.GetCurrentFilter()

        Dim reader As services.SessionReader = Program.Session.ExecuteReader("select [amkID], [amkTitle] from [dbo].[AutoMarks] where [amkActive] = 1 order by [amkTitle]", False, Nothing)
        Dim marks As String = ""
        Do While reader.Read()
            ' Builds a comma list of permitted mark IDs, so rights for marks 3 and 7 give "3,7"
            ' and the condition "amkID in (3,7)".
            If Rights.GetRight("auto_params_" & reader("amkID")) = "True" Then marks &= If(marks = "", "", ",") & reader("amkID")
        Loop
        reader.Close()

        If marks = "" Then
            ' With no permitted mark, a condition that is never true makes the list come back
            ' empty.
            c_filter(2) = "1 = 2"
        Else
            c_filter(2) = "amkID in (" & marks & ")"
        End If

        LoadPrice()
        c_loading = False
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadPrice()
    End Sub

    Private Sub EditPrice(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column13.EditLeft
        ' A cleared or negative price is stored as 0.
        If sender.value Is Nothing Or sender.Value < 0 Then sender.Value = 0

        With CType(sender.ParentRow.Tag, AutoComplects)
            .SalePrice = CDbl(sender.value)
            ' On failure the cell keeps the typed value, and the user is warned to try again.
            If Not .Save(Nothing) Then
                UI.Warning("Не удалось сохранить изменения. Повторите попытку.", Nothing)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Handles two columns. On success the clicked cell shows the edited configuration's title.
    ''' </summary>
    Private Sub EditSettings(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column112.DoubleClick
        Dim data = CType(sender.ParentRow.Tag, AutoComplects)
        If data.Edit() Then
            sender.Value = data.Title
        End If
    End Sub

    Private Sub c_filterrow_FilterUpdated(ByVal sender As soldaro.exceed.FilterRow) Handles c_filterrow.FilterUpdated
        c_filter(0) = c_filterrow.GetCurrentFilter()
        LoadPrice()
    End Sub

    Private Sub EditColorPrices(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column17.DoubleClick
        Dim model As New AutoModels(CInt(sender.ParentRow.Cells("itmModel").Tag), Nothing)
        Dim dialog As New frmAutoColorPrices()
        ' The list is reloaded after the dialog whether or not anything changed, so the prices
        ' count cell stays current.
        dialog.EditPrices(model)
        LoadPrice()
    End Sub

    Private Sub EditModel(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column11.DoubleClick
        ' Every row of the same model is updated, because the grid has one row per configuration
        ' and a model can appear in several rows.
        If sender.Tag > 0 Then
            Dim modelId As Integer = CInt(sender.Tag)
            Dim model = New AutoModels(modelId, Nothing)
            If model.Edit() Then
                For Each row As Xceed.Grid.DataRow In grdItems.DataRows
                    If row.Cells("itmModel").Tag = modelId Then
                        row.Cells("itmModel").Value = model.Title & " " & model.Number
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub btnCompare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompare.Click
        Dim preference As String = ""
        For Each item As Object In grdItems.SelectedRows
            If TypeOf item Is Xceed.Grid.DataRow Then
                ' Collects the configuration IDs of the selected data rows as a comma list for the
                ' compare dialog.
                preference &= If(preference = "", "", ",") & item.Tag.ID
            End If
        Next
        Dim compareDialog As New frmAutoComplectCompare()
        compareDialog.Compare(preference)
    End Sub

    Private Sub chkOnlyActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOnlyActive.CheckedChanged
        If c_loading Then Return
        LoadPrice()
    End Sub

    Private Sub EditMinPrice(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column111.EditLeft
        If sender.value Is Nothing Or sender.Value < 0 Then sender.Value = 0

        With CType(sender.ParentRow.Tag, AutoComplects)
            .MinPrice = CDbl(sender.value)
            If Not .Save(Nothing) Then
                UI.Warning("Не удалось сохранить изменения. Повторите попытку.", Nothing)
            Else
                ' After a successful save, zero is shown as an empty cell, the same way LoadPrice
                ' shows no minimum.
                If sender.Value = 0 Then sender.Value = Nothing
            End If
        End With
    End Sub

    Private Sub ChangeLink(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column15.DoubleClick
        Dim model As New pos.frmModelSelect()
        ' Nothing means the selection was cancelled.
        Dim car As Object = model.SelectModification()
        If car Is Nothing Then Return

        Dim commands As New System.Collections.Specialized.StringCollection()

        With commands
            .Add(String.Format("update [dbo].[AutoComplects] set [aclCarModification] = {0} where [aclID] = {1}", car.id, sender.ParentRow.Tag.ID))
        End With

        ' A full reload refreshes the linked title and its khaki highlight. On failure the
        ' session's last exception is shown.
        If Program.Session.ExecuteCollection(commands, False) Then
            LoadPrice()
        Else
            UI.[Error](Program.Session.LastException, Nothing)
        End If
    End Sub

End Class
