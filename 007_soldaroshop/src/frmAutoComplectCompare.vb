''' <summary>
''' Shows a side-by-side grid comparing the settings of several vehicle complectations. Compare
''' takes a comma-separated id list and keeps only the parts that parse as integers. BuildComplects
''' then adds one column per complectation, and LoadItems fills one row per setting parameter. Both
''' queries embed the shared c_ids list, so columns must exist before LoadItems looks up cells by
''' "C" plus id. Double-clicking a cell runs EditValue, which creates or edits the stored value, and
''' the differences toggle reloads the rows.
''' </summary>
Public Class frmAutoComplectCompare

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private c_ids As String = ""
    ''' <summary>
    ''' Stays True until Compare has built and shown the grid, so toggling btnDifferents cannot
    ''' reload rows before the columns exist.
    ''' </summary>
    Private c_loading As Boolean = True

    Private ReadOnly c_complects As New List(Of Xceed.Grid.Column)
    Private Sub BuildComplects()
        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("select aclID, [aclTitle], [aclSalePrice], amdTitle, amdNumber, amkTitle from [dbo].[AutoComplects]
inner join AutoModels on amdID = aclModel
inner join AutoMarks on amkID = amdMark
where aclID in (" & c_ids & ") order by [aclSalePrice]", False, Nothing)

        Dim title_list As New System.Collections.Specialized.StringCollection

        ' Columns are added in ascending sale price order, and each column's field name "C"+aclID
        ' is the key LoadItems uses to place values.
        While reader.Read
            Dim col As New Xceed.Grid.Column("C" & reader("aclID"), GetType(String))
            With col
                .Tag = reader("aclID")
                .Title = reader("amkTitle") & " " & reader("amdTitle") & " " & reader("aclTitle")

                title_list.Add(reader("amkTitle") & " " & reader("amdTitle") & " ")
            End With
            grdItems.Columns.Add(col)
            AddHandler dataRowTemplate1.Cells(col.FieldName).DoubleClick, AddressOf EditValue

            c_complects.Add(col)
        End While
        reader.Close()

        ' Finds the longest prefix that all "mark model " strings share, growing it one character
        ' at a time. With "Kia Rio " and "Kia Ceed ", the loop stops at index 5 because "Kia R"
        ' differs from "Kia C".
        Dim index As Integer = 1
        Dim start_title As String
        While True
            Dim coincidence As Integer = 0
            If index <= title_list.Item(0).Length Then
                start_title = Mid(title_list.Item(0), 1, index)
            Else
                Exit While
            End If

            For Each title As String In title_list
                If Mid(title, 1, index) <> start_title Then
                    coincidence = -1
                    Exit For
                End If
            Next
            If coincidence = -1 Then
                Exit While
            End If
            index += 1
        End While
        ' Cuts the shared prefix back to its last space so only whole words are removed. In the
        ' example, "Kia " gives index 5, so "Kia Rio Base" becomes "Rio Base". If all models
        ' match, "Kia Rio " is stripped entirely.
        index = InStrRev(Mid(title_list.Item(0), 1, index - 1), " ") + 1
        For Each col As Xceed.Grid.Column In c_complects
            col.Title = Mid(col.Title, index)
        Next
    End Sub
    ''' <summary>
    ''' The sender is the double-clicked cell. Its row Tag holds the parameter id, its column Tag
    ''' the complectation id, and its own Tag the value id, or Nothing when no value is stored yet.
    ''' </summary>
    Private Sub EditValue(sender As Object, e As EventArgs)

        Dim sp As New AutoSettingsParams(sender.ParentRow.Tag, Nothing)

        If sender.Tag Is Nothing Then
            Dim sv As New AutoSettingsValues(0, Nothing)
            sv.Param = sp.ID
            sv.Complectation = sender.ParentColumn.Tag
            If sv.Edit(sp) Then
                ' Storing the new id makes later double-clicks edit this record instead of
                ' creating another, and resetting the colour clears the khaki "no value" mark.
                sender.Tag = sv.ID
                sender.ResetBackColor()
                sender.Value = sv.ValueString
            End If
        Else
            Dim id As Integer = sender.Tag
            Dim sv As New AutoSettingsValues(id, Nothing)
            If sv.Edit(sp) Then
                sender.Value = sv.ValueString
            End If
        End If

    End Sub

    Private Sub LoadItems()
        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("select asgID, asgTitle, aspID, aspTitle, asvID, asvComplectation, asvValueString from [dbo].[AutoSettingsGroup]
inner join [dbo].[AutoSettingsParams] on asgID = aspGroup
left outer join [dbo].[AutoSettingsValues] on asvParam = aspID and asvComplectation in (" & c_ids & ")
order by asgScope, asgPosition, asgTitle, aspPosition, aspTitle", False, Nothing)

        grdItems.BeginInit()

        grdItems.DataRows.Clear()

        Dim row As Xceed.Grid.DataRow = Nothing
        Dim iparam As Integer = -1

        ' The query sorts by parameter, so all rows for one parameter arrive together and a new
        ' grid row starts only when aspID changes. The left join yields one null-value row for
        ' parameters with no stored values, which stay fully khaki.
        While reader.Read
            If reader("aspID") <> iparam Then
                iparam = reader("aspID")
                row = grdItems.DataRows.AddNew
                With row
                    .Tag = iparam

                    .Cells("itmGroup").Value = CStr(reader("asgTitle"))
                    .Cells("itmParam").Value = CStr(reader("aspTitle"))

                    For Each col As Xceed.Grid.Column In c_complects
                        .Cells(col.FieldName).BackColor = Color.Khaki
                    Next
                End With
            End If

            If Not IsDBNull(reader("asvValueString")) Then
                With row.Cells("C" & CStr(reader("asvComplectation")))
                    .ResetBackColor()
                    .Value = CStr(reader("asvValueString"))
                    .Tag = reader("asvID")
                End With
            End If
        End While
        If row IsNot Nothing Then
            row.EndEdit()
        End If

        reader.Close()

        ' Removes rows whose cells all equal the first column's value, leaving only parameters
        ' that differ. Rows are collected first and removed afterwards so the DataRows collection
        ' is not changed while it is being enumerated.
        If btnDifferents.Checked Then
            Dim rows As New List(Of Xceed.Grid.DataRow)
            For Each row In grdItems.DataRows
                Dim prev_val As String = row.Cells(c_complects.Item(0).FieldName).Value
                Dim differents As Boolean = True
                For Each col As Xceed.Grid.Column In c_complects
                    If row.Cells(col.FieldName).Value <> prev_val Then
                        differents = False
                        Exit For
                    End If
                Next
                If differents Then
                    rows.Add(row)
                End If
            Next
            For Each row In rows
                row.Remove()
            Next
        End If

        grdItems.EndInit()
    End Sub
    ''' <summary>
    ''' An empty string, or a list where no part parses as an integer, returns without building or
    ''' showing the form.
    ''' </summary>
    Public Sub Compare(ids As String)
        If ids = "" Then
            Return
        End If
        Dim id_list As New List(Of String)
        For Each part As String In ids.Split(","c)
            Dim id As Integer
            If Integer.TryParse(Trim(part), id) Then
                id_list.Add(id.ToString())
            End If
        Next
        If id_list.Count = 0 Then
            Return
        End If
        c_ids = String.Join(",", id_list)
        BuildComplects()
        LoadItems()
        Me.MdiParent = soldaro.pos.Program.PrimaryWindow
        Me.Show()
        c_loading = False
    End Sub

    Private Sub btnDifferents_CheckedChanged(sender As Object, e As EventArgs) Handles btnDifferents.CheckedChanged
        If c_loading Then
            Return
        End If
        LoadItems()
    End Sub
End Class
