''' <summary>A parameter of the car complectation settings (AutoSettingsParams, in groups AutoSettingsGroup by scope).</summary>
Public Class AutoSettingsParams
    Public Property ID As Integer
    Public Property Group As Integer
    Public Property Title As String = ""
    Public Property Position As Integer
    Public Property Must As Boolean
    ''' <summary>
    ''' Starts as an empty data element, so GetEx returns defaults even when no row is found.
    ''' </summary>
    Private c_ex As New Xml.XmlDocument
    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        c_ex.LoadXml("<data />")
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [AutoSettingsParams] where aspID = " & id, False, connection)
        If r Is Nothing Then Return
        ' A missing row leaves the defaults in place; aspEx replaces the empty settings document.
        If r.Read Then Me.ID = r("aspID") : Group = r("aspGroup") : Title = r("aspTitle") : Position = r("aspPosition") : Must = CBool(r("aspMust")) : c_ex.LoadXml(CStr(r("aspEx")))
        r.Close()
    End Sub

    ''' <summary>A setting of the parameter (e.g. "values": its allowed values, one a line), or def.</summary>
    Public Function GetEx(name As String, def As String) As String
        ' Returns def when no child element with that name exists; otherwise its inner text is
        ' returned.
        Return If(c_ex("data")(name) Is Nothing, def, c_ex("data")(name).InnerText)
    End Function

    Public Function Save(connection As SqlClient.SqlConnection) As Boolean
        ' Writes only title, position and Must; success means exactly one row was changed.
        Return Program.Session.QueryExecute("UPDATE [AutoSettingsParams] SET aspTitle = @p0, aspPosition = @p1, aspMust = @p2 WHERE aspID = @p3", Title, Position, Must, ID) = 1
    End Function
End Class

''' <summary>The value of one parameter for one complectation (AutoSettingsValues).</summary>
Public Class AutoSettingsValues
    Public Property ID As Integer
    Public Property Param As Integer
    Public Property Complectation As Integer
    Public Property ValueString As String = ""
    Public Property ValueNumber As Double

    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        ' Id 0 is a value not yet stored: no query runs, and Save will insert it.
        If id = 0 Then Return
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [AutoSettingsValues] where asvID = " & id, False, connection)
        If r Is Nothing Then Return
        ' A null string value becomes an empty string.
        If r.Read Then Me.ID = r("asvID") : Param = r("asvParam") : Complectation = r("asvComplectation") : ValueString = DatabaseServices.IsNull(r("asvValueString"), "") : ValueNumber = r("asvValueNumber")
        r.Close()
    End Sub

    Public Function Save(connection As SqlClient.SqlConnection) As Boolean
        ' Delegates to the parameterless Save.
        Return Save()
    End Function

    Public Function Save() As Boolean
        Dim v As New soldaro.services.SQL.classSQLCollection
        v.Add("asvParam", Param) : v.Add("asvComplectation", Complectation) : v.Add("asvValueString", ValueString) : v.Add("asvValueNumber", ValueNumber)
        If ID = 0 Then
            ' The insert and "select @@identity" go in one batch so the new row's id comes back in
            ' the same call; after that, ID is non-zero and later saves update.
            Dim nid = Program.Session.ExecuteScalar("INSERT INTO [AutoSettingsValues] " & v.InsertData() & vbNewLine & "select @@identity", False, Nothing)
            If Program.Session.LastException IsNot Nothing OrElse nid Is Nothing OrElse IsDBNull(nid) Then Return False
            ID = CInt(nid)
            Return True
        End If
        ' An update is counted as a success whenever the session recorded no exception, whatever
        ' the row count.
        Program.Session.Execute("UPDATE [AutoSettingsValues] " & v.UpdateData() & " WHERE asvID = " & ID, False, Nothing)
        Return Program.Session.LastException Is Nothing
    End Function

    ''' <summary>Asks the value of the parameter and stores it; False when cancelled or not stored.</summary>
    Public Function Edit(p As AutoSettingsParams) As Boolean
        Dim s = InputBox(p.Title, "Значение параметра", ValueString)
        ' InputBox gives an empty string on Cancel, so an empty answer and an unchanged answer
        ' both return False without saving.
        If s = "" OrElse s = ValueString Then Return False
        ValueString = s
        If Save() Then Return True
        UI.Error(Program.Session.LastException)
        Return False
    End Function
End Class

''' <summary>The parameters of one scope (0 technical data, 1 equipment) of a complectation, edited by double click.</summary>
Public Class ctrlAutoSettings
    Inherits UserControl
    ''' <summary>
    ''' ValueChanged reports a single edited value; ValuesChanged reports a full reload by
    ''' EditSettings.
    ''' </summary>
    Public Event ValueChanged(v As AutoSettingsValues)
    Public Event ValuesChanged()
    Private ReadOnly grdItems As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    ''' <summary>
    ''' Keyed by parameter id; GetValue reads from it.
    ''' </summary>
    Private ReadOnly c_values As New Dictionary(Of Integer, AutoSettingsValues)
    Private c_compl As AutoComplects

    Public Sub New()
        grdItems.Columns.Add("itmGroup", "Группа") : grdItems.Columns.Add("itmParam", "Параметр") : grdItems.Columns.Add("itmValue", "Значение")
        Controls.Add(grdItems)
        AddHandler grdItems.CellDoubleClick, AddressOf EditValue
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for one complectation and scope; parameters without a stored value still
    ''' appear through the left join.
    ''' </summary>
    Public Sub EditSettings(compl As AutoComplects, scope As Integer)
        c_compl = compl
        c_values.Clear()
        grdItems.Rows.Clear()
        Dim r As SessionReader = Program.Session.ExecuteReader("select asgTitle, aspID, aspTitle, asvID from [AutoSettingsGroup] inner join [AutoSettingsParams] on asgID = aspGroup " &
            "left join [AutoSettingsValues] on asvParam = aspID and asvComplectation = " & compl.ID & " where asgScope = " & scope & " order by asgPosition, asgTitle, aspPosition, aspTitle", False, Nothing)
        If r Is Nothing Then Return
        ' Rows are buffered and the reader closed before the loop, because each AutoSettingsValues
        ' built below runs its own query through the same session.
        Dim rows As New List(Of Object())
        While r.Read
            rows.Add({r("asgTitle"), r("aspID"), r("aspTitle"), DatabaseServices.IsNull(r("asvID"), 0)})
        End While
        r.Close()
        For Each x In rows
            ' A missing value comes through as asvID 0 and yields an empty, unsaved value that
            ' already carries its parameter and complectation. For example, a parameter with no
            ' stored value shows an empty cell, and its first edit inserts a row.
            Dim v As New AutoSettingsValues(CInt(x(3)), Nothing) With {.Param = CInt(x(1)), .Complectation = compl.ID}
            ' If one parameter appears in several rows, the last one read stays in c_values, while
            ' each row still gets its own grid line.
            c_values(v.Param) = v
            grdItems.Rows(grdItems.Rows.Add(x(0), x(2), v.ValueString)).Tag = v
        Next
        RaiseEvent ValuesChanged()
    End Sub

    Public Function GetValue(param As Integer) As String
        ' Unknown parameters give an empty string rather than an error.
        Return If(c_values.ContainsKey(param), c_values(param).ValueString, "")
    End Function

    Private Sub EditValue(sender As Object, e As DataGridViewCellEventArgs)
        ' A negative row index is the header row, which carries no value.
        If e.RowIndex < 0 Then Return
        Dim v As AutoSettingsValues = grdItems.Rows(e.RowIndex).Tag
        ' The parameter is reloaded only for its title in the input prompt; the cell and event are
        ' updated only when the value was saved.
        If v.Edit(New AutoSettingsParams(v.Param, Nothing)) Then
            grdItems.Rows(e.RowIndex).Cells("itmValue").Value = v.ValueString
            RaiseEvent ValueChanged(v)
        End If
    End Sub
End Class

''' <summary>Cars of the showroom in stock (received, not sold); a sale's picker (HideTestDrive) also leaves out test-drive, sale-barred (Запрет продажи) and reserved cars; a double click selects one (AutoSelected).</summary>
Public Class ctrlBrowserAutomobile
    Inherits UserControl
    Public Event AutoSelected(sender As Object, auto As Autos)
    Private ReadOnly grdItems As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    ''' <summary>
    ''' Read only by ReloadItems, so HideTestDrive must be called before it to take effect.
    ''' </summary>
    Private c_hideTestDrive As Boolean

    Public Sub New()
        grdItems.Columns.Add("itmID", "№") : grdItems.Columns.Add("itmVIN", "VIN") : grdItems.Columns.Add("itmYear", "Год")
        grdItems.Columns.Add("itmCode", "Код") : grdItems.Columns.Add("itmPrice", "Цена") : grdItems.Columns.Add("itmTest", "Тест-драйв")
        Controls.Add(grdItems)
        ' The row tag holds the car's id, and a fresh Autos is loaded from it on each
        ' double-click.
        AddHandler grdItems.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then RaiseEvent AutoSelected(Me, New Autos(CInt(grdItems.Rows(e.RowIndex).Tag), Nothing))
    End Sub

    Public Sub HideTestDrive(hide As Boolean)
        c_hideTestDrive = hide
    End Sub

    Public Sub ReloadItems()
        grdItems.Rows.Clear()
        ' In stock means accepted and not sold; with c_hideTestDrive set, cars marked for test
        ' drive, locked or reserved are also left out. Newest ids come first.
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [Autos] where autoAcceptLink is not null and autoSaleLink is null" & If(c_hideTestDrive, " and autoTestDrive = 0 and autoLock = 0 and autoReserve is null", "") & " order by autoID desc", False, Nothing)
        If r Is Nothing Then Return
        While r.Read
            grdItems.Rows(grdItems.Rows.Add(r("autoID"), r("autoVIN"), r("autoYear"), r("autoCode"), r("autoPrice"), If(CBool(r("autoTestDrive")), "Да", ""))).Tag = r("autoID")
        End While
        r.Close()
    End Sub
End Class
