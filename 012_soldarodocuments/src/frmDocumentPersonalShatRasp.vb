' Shows a monthly staffing-schedule document as a grid with one row per worker and one column per
' day, and lets the user mark extra days off by clicking day cells. The document's extended XML
' data holds the year, month, a comma-separated worker ID list and the chosen days off. Open sets
' things up in a fixed order: rows are loaded before FillMonth builds the day columns, and days
' off are read before DrawHDays paints them. Chosen days off live in c_hdays and are written back
' to the "holydays" XML node and saved after each click. Once the document is started for signing,
' clicks are ignored and the period selectors and sign button are disabled.
Imports System.Xml
Imports DevExpress.XtraBars
Imports lordetra.ui
Imports soldaro.services
Public Class frmDocumentPersonalShatRasp
    ''' <summary>
    ''' Suppresses the combo change handler while Open fills the combos; it is cleared only at the
    ''' end of Open.
    ''' </summary>
    Private c_loading As Boolean = True
#Region " Documents Common "
    Private WithEvents c_doc As ext.Documents
    ''' <summary>
    ''' Filled from worktime_GetLockedDays for the month on screen and rebuilt by LoadLockedDates on
    ''' each FillMonth.
    ''' </summary>
    Private c_locked As New List(Of LockedDate)
    ''' <summary>
    ''' For scope 1 the id is matched against a worker ID, and for scope 0 against a division ID, as
    ''' DrawHDays looks them up. The title is shown as the cell's error text and stitle as the
    ''' cell's value.
    ''' </summary>
    Private Class LockedDate
        Public id As Integer = 0
        Public scope As Integer = 0
        Public day As Integer
        Public title As String = ""
        Public stitle As String = ""
    End Class
    ''' <summary>
    ''' One clicked day off, keyed only by worker ID and day of the month; the month and year come
    ''' from the document.
    ''' </summary>
    Private Class HDay
        Public manager As Integer
        Public day As Integer
    End Class
    Friend Sub Open(ByVal doc As ext.Documents)
        c_doc = doc
        ' Without any sign chain, the chain tab is hidden instead of being bound.
        c_doc.FillChain()
        If c_doc.Chains.Count > 0 Then
            SignFlowControl1.SetDocument(c_doc)
        Else
            tapChain.PageVisible = False
        End If
        MdiParent = pos.program.PrimaryWindow
        Show()
        LoadCalend()
        LoadHDays()
        LoadManagers()
        ' When the document has no stored period, the current month and year are used.
        FillMonth(c_doc.GetEx("month", Today.Month), c_doc.GetEx("year", Today.Year))
        ' Must follow LoadHDays, because the period selectors are enabled only while no days off
        ' exist.
        RefreshLock()
        c_loading = False
    End Sub
    Private Sub LoadCalend()
        ' The years offered run from the document's own year through next year, so a document from
        ' two years ago lists four years.
        For y As Integer = c_doc.Date.Year To Today.Year + 1
            cmbYear.Items.Add(y)
            If c_doc.GetEx("year", "") = CStr(y) Then cmbYear.SelectedItem = y
        Next
        For i As Integer = 1 To 12
            cmbMonth.Items.Add(MonthName(i))
            If c_doc.GetEx("month", "") = CStr(i) Then cmbMonth.SelectedIndex = i - 1
        Next
        ' When no stored value matched, the current year and month are selected.
        If cmbYear.SelectedIndex = -1 Then cmbYear.SelectedItem = Today.Year
        If cmbMonth.SelectedIndex = -1 Then cmbMonth.SelectedIndex = Today.Month - 1
    End Sub
    ''' <summary>
    ''' Runs only when the document has no worker list yet. It picks worker-flagged staff of the
    ''' document's firm in divisions where the access function returns 1, ordered by warehouse and
    ''' then name. IDs are stored under "managers", names under "mngnames", and distinct warehouse
    ''' names under "warehouses".
    ''' </summary>
    Private Sub CreateManagers()
        Dim rdr As SessionReader = program.Session.ExecuteReader("select mngID, whName, mngName, otdName from Managers" & vbNewLine &
                                                                        "                                                                        inner join Devision on otdID = mngOtdel" & vbNewLine &
                                                                        "                                                                        inner join Warehouse on whID = otdWarehouse" & vbNewLine &
                                                                        "                                                                        where [mngIsWorker] = 1 and [mngFirm] = " & c_doc.Firm & " and mngOtdel in (select otdID from Devision where [dbo].[mgroup_haveaccesscurrent](otdID, 2, getdate()) = 1) order by whName,mngName", False, Nothing)
        Dim r As String = ""
        Dim r1 As New List(Of String)
        Dim r2 As String = ""
        Dim ms As String = ""
        Dim dvs As String = ""
        ' Becomes True as soon as any row's division differs from the first row's division.
        Dim moreday As Boolean = False
        While rdr.Read
            r = r & If(r = "", "", ",") & rdr("mngID")
            ms = ms & If(ms = "", "", ", ") & rdr("mngName")
            ' r1 remembers the warehouses already added, so r2 lists each warehouse once, in the
            ' order first seen.
            If Not r1.Contains(rdr("whName")) Then
                r1.Add(rdr("whName"))
                r2 = r2 & If(r2 = "", "", ", ") & rdr("whName")
            End If
            If dvs = "" Then
                dvs = rdr("otdName")
            Else
                If dvs <> rdr("otdName") Then moreday = True
            End If
        End While
        rdr.Close()
        ' When every worker shares one division, its name is appended after a slash, for example
        ' "Store A / Sales"; with mixed divisions only the warehouses remain.
        If Not moreday Then r2 = r2 & " / " & dvs
        With c_doc
            .SetEx("managers", r)
            .SetEx("warehouses", r2)
            .SetEx("mngnames", ms)
            ' Called with False so that the title and the lists are stored by the single Save
            ' below.
            RefreshTitle(False)
            If Not .Save(Nothing) Then UI.Error("Ошибка при создании списка сотрудников: " & program.Session.LastException.Message, Nothing)
        End With
    End Sub
    Private Sub RefreshTitle(ByVal withsave As Boolean)
        With c_doc
            .Comment = "Штатное расписание по " & c_doc.GetEx("warehouses", "") & " на " & MonthName(c_doc.GetEx("month", Today.Month)) & " " & c_doc.GetEx("year", "")
            If withsave Then If Not .Save(Nothing) Then UI.Error(program.Session.LastException, Nothing)
        End With
    End Sub
    Private Sub LoadManagers()
        ' The list is built only on first opening; later openings reuse the stored IDs.
        If c_doc.GetEx("managers", "") = "" Then CreateManagers()
        For Each s As String In c_doc.GetEx("managers", "").Split(New String() {","}, StringSplitOptions.RemoveEmptyEntries)
            If s <> "" Then
                Dim m As pos.Manager = pos.ManagersService.ManagerByID(s)
                ' The row Tag holds the Manager object, whose ID and Otdel are read by DrawHDays,
                ' RecalcDays and ClickHook.
                With grdItems.DataRows.AddNew()
                    .Tag = m
                    .Cells("colID").Value = m.ID
                    .Cells("colName").Value = m.Name
                    .Cells("itmDolgn").Value = m.GetEx("dolgn", "")
                    .Cells("colDevision").Value = shop.DevisionModule.Devisions(m.Otdel).Name
                    .EndEdit()
                End With
            End If
        Next
    End Sub
    Private Sub LoadLockedDates()
        ' With no workers, c_locked is left as it was.
        If c_doc.GetEx("managers", "") = "" Then Exit Sub
        Dim rdr As SessionReader = program.Session.ExecuteReader(String.Format("exec dbo.worktime_GetLockedDays {0}, {1}, 1", Val(c_doc.GetEx("year", "")), Val(c_doc.GetEx("month", "")), c_doc.GetEx("managers", "")), False, Nothing)
        c_locked.Clear()
        While rdr.Read
            c_locked.Add(New LockedDate With {.id = rdr("wrtPost"), .day = rdr("day"), .scope = rdr("wrtScope"), .title = rdr("wttTitle"), .stitle = rdr("wttShort")})
        End While
        rdr.Close()
    End Sub
    Private Function IsLocked(ByVal m As Integer, ByVal d As Integer, ByVal scope As Integer) As Boolean
        ' True when any entry matches the id, the day and the scope together.
        For Each m2 As LockedDate In c_locked.Where(Function(di) di.id = m And di.day = d And di.scope = scope)
            Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Returns the first match, or Nothing; the callers check IsLocked first.
    ''' </summary>
    Private Function GetLocked(ByVal m As Integer, ByVal d As Integer, ByVal scope As Integer) As LockedDate
        For Each m2 As LockedDate In c_locked.Where(Function(di) di.id = m And di.day = d And di.scope = scope)
            Return m2
        Next
        Return Nothing
    End Function
    Private Sub FillMonth(ByVal m As Integer, ByVal y As Integer)
        LoadLockedDates()
        grdItems.BeginInit()
        ' The first five columns are fixed, and everything after them is the previous month's day
        ' columns and total.
        While grdItems.Columns.Count > 5
            grdItems.Columns.RemoveAt(5)
        End While
        For i As Integer = 1 To Date.DaysInMonth(y, m)
            ' The string is built in day.month.year order and parsed by CDate.
            Dim cd As Date = CDate("01." & m & "." & y).AddDays(i - 1)
            ' The field name is "d" plus the short date, and the Tag holds the date; the code
            ' finds day columns by the "d" prefix and reads Tag.Day.
            Dim col As New Xceed.Grid.Column("d" & cd.ToShortDateString, GetType(String)) With {.Tag = cd}
            With col
                .Width = ColWidth
                .MinWidth = ColWidth
                .MaxWidth = ColWidth
                .Title = i
                If cd = Today Then .BackColor = Color.Khaki
            End With
            grdItems.Columns.Add(col)
            With CType(grdItems.FixedHeaderRows(1), Xceed.Grid.ValueRow)
                ' Using the system's first day of the week, values 6 and 7 are the last two days
                ' of the week, which get shaded.
                Dim wd As Integer = Weekday(cd, Microsoft.VisualBasic.FirstDayOfWeek.System)
                With grdItems.DataRowTemplate.Cells("d" & cd.ToShortDateString)
                    If wd >= 6 And wd <= 7 Then .BackColor = Color.WhiteSmoke
                    .HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
                    ' The handler goes on the row template's cell, so day cells in data rows route
                    ' their clicks to ClickHook.
                    AddHandler .Click, AddressOf ClickHook
                End With
                .Cells("d" & cd.ToShortDateString).Value = WeekdayName(wd, True, Microsoft.VisualBasic.FirstDayOfWeek.System)
            End With
        Next
        ' Shows each row's count of days off, added last so it stays to the right of the day
        ' columns.
        Dim c As New Xceed.Grid.Column("totalday", GetType(Integer))
        With c
            .Width = 60
            .MinWidth = 60
            .MaxWidth = 60
            .Title = "Выходных"
            .ReadOnly = True
        End With
        grdItems.Columns.Add(c)
        DrawHDays()
        grdItems.EndInit()
    End Sub
    Private c_hdays As New List(Of HDay)
    Private Sub LoadHDays()
        ' Expects a "data" element in Ex and creates an empty "holydays" child when it is missing.
        ' Attribute strings become integers by implicit conversion.
        Dim h As XmlElement = c_doc.Ex.Item("data").Item("holydays")
        If h Is Nothing Then
            c_doc.Ex.Item("data").AppendChild(c_doc.Ex.CreateElement("holydays"))
            h = c_doc.Ex.Item("data").Item("holydays")
        Else
            For Each x As XmlElement In h.ChildNodes
                Dim v As New HDay With {.manager = x.GetAttribute("manager"), .day = x.GetAttribute("day")}
                c_hdays.Add(v)
            Next
        End If
    End Sub
    Private Function HasHDay(ByVal man As Integer, ByVal day As Integer) As Boolean
        For Each hd As HDay In c_hdays.Where(Function(ii) ii.manager = man And ii.day = day)
            Return True
        Next
        Return False
    End Function
    Private Sub DumHDays()
        ' The whole node is rebuilt from c_hdays and then saved, so the XML always mirrors the
        ' list.
        c_doc.Ex.Item("data").Item("holydays").InnerXml = ""
        For Each h As HDay In c_hdays
            Dim d As XmlElement = c_doc.Ex.CreateElement("item")
            d.SetAttribute("manager", h.manager)
            d.SetAttribute("day", h.day)
            c_doc.Ex.Item("data").Item("holydays").AppendChild(d)
        Next
        If Not c_doc.Save(Nothing) Then UI.Error(program.Session.LastException, Nothing)
    End Sub
    Private c_high As New Font("Tahoma", 8, FontStyle.Bold)
    Private Const ColWidth As Integer = 30
    ''' <summary>
    ''' For each cell the order is: a clicked day off, then a worker lock (scope 1), then a division
    ''' lock (scope 0), and otherwise the cell is cleared. Clicked days and division locks are
    ''' counted in totalday, while worker locks are shown but not counted.
    ''' </summary>
    Private Sub DrawHDays()
        For Each row As Xceed.Grid.DataRow In grdItems.DataRows
            Dim day As Integer = 0
            For Each col As Xceed.Grid.Column In grdItems.Columns
                If col.FieldName.StartsWith("d") Then
                    Dim c As Xceed.Grid.Cell = row.Cells.Item(col.FieldName)
                    If HasHDay(row.Tag.ID, col.Tag.Day) Then
                        c.ForeColor = Color.OrangeRed
                        c.Value = "В"
                        c.Font = c_high
                        day += 1
                    ElseIf IsLocked(row.Tag.ID, col.Tag.Day, 1) Then
                        Dim l As LockedDate = GetLocked(row.Tag.ID, col.Tag.Day, 1)
                        c.Value = l.stitle
                        c.ErrorDescription = l.title
                        c.Font = c_high
                        c.ResetForeColor()
                    ElseIf IsLocked(row.Tag.Otdel, col.Tag.Day, 0) Then
                        Dim l As LockedDate = GetLocked(row.Tag.Otdel, col.Tag.Day, 0)
                        c.Value = l.stitle
                        c.ErrorDescription = l.title
                        c.Font = c_high
                        c.ResetForeColor()
                        day += 1
                    Else
                        row.Cells(col.FieldName).Value = Nothing
                    End If
                    c = Nothing
                End If
            Next
            If day > 0 Then
                row.Cells("totalday").Value = day
            Else
                row.Cells("totalday").Value = Nothing
            End If
        Next
    End Sub
    ''' <summary>
    ''' Counts only clicked days off in the given row; locked cells are neither redrawn nor counted
    ''' here.
    ''' </summary>
    Private Sub RecalcDays(ByVal r As Xceed.Grid.DataRow)
        Dim day As Integer = 0
        For Each col As Xceed.Grid.Column In grdItems.Columns
            If col.FieldName.StartsWith("d") Then
                If HasHDay(r.Tag.ID, col.Tag.Day) Then
                    r.Cells(col.FieldName).Value = "В"
                    day += 1
                End If
            End If
        Next
        If day > 0 Then
            r.Cells("totalday").Value = day
        Else
            r.Cells("totalday").Value = Nothing
        End If
    End Sub
    ''' <summary>
    ''' An empty cell becomes a day off. A filled cell with no matching HDay holds a lock, so it is
    ''' refused with a message. Otherwise the day off is removed.
    ''' </summary>
    Private Sub ClickHook(ByVal sender As Object, ByVal e As System.EventArgs)
        If c_doc.IsStarted Then Exit Sub
        Dim man As Integer = sender.ParentRow.Tag.ID
        Dim day As Integer = sender.ParentColumn.Tag.Day
        If sender.Value Is Nothing Then
            sender.Value = "В"
            sender.Font = c_high
            CType(sender, Xceed.Grid.Cell).ForeColor = Color.OrangeRed
            c_hdays.Add(New HDay With {.manager = sender.ParentRow.Tag.ID, .day = sender.ParentColumn.Tag.Day})
        Else
            If sender.Value IsNot Nothing And Not HasHDay(man, day) Then
                UI.Error("На выбранную дату в подразделении выходной, дополнительное согласование не требуется", Nothing)
            Else
                sender.Value = Nothing
                sender.ResetForeColor()
                ' Walks backwards so RemoveAt does not skip entries; every matching duplicate is
                ' removed.
                For i As Integer = c_hdays.Count - 1 To 0 Step -1
                    If c_hdays(i).manager = sender.ParentRow.Tag.ID And c_hdays(i).day = sender.ParentColumn.Tag.Day Then
                        c_hdays.RemoveAt(i)
                    End If
                Next
            End If
        End If
        RecalcDays(sender.ParentRow)
        ' After the first day off, the period selectors lock, since HDay stores day numbers
        ' without a month.
        RefreshLock()
        ' Each click is saved to the document at once.
        DumHDays()
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
#End Region
    ''' <summary>
    ''' Handles both combos: it stores the new period, renames and saves the document, and then
    ''' rebuilds the grid for that month.
    ''' </summary>
    Private Sub cmbYear_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMonth.SelectedIndexChanged, cmbYear.SelectedIndexChanged
        If c_loading Then Exit Sub
        With c_doc
            .SetEx("year", cmbYear.SelectedItem)
            .SetEx("month", cmbMonth.SelectedIndex + 1)
            RefreshTitle(False)
            If Not .Save(Nothing) Then UI.Error(program.Session.LastException, Nothing)
        End With
        FillMonth(c_doc.GetEx("month", ""), c_doc.GetEx("year", ""))
    End Sub
    Private Sub RefreshLock()
        btnSigned.Enabled = Not c_doc.IsStarted
        cmbYear.Enabled = False
        cmbMonth.Enabled = False
        ' In the single-line If, both Enabled assignments run only when the document is not
        ' started and no days off exist.
        If Not c_doc.IsStarted Then If c_hdays.Count = 0 Then cmbYear.Enabled = True : cmbMonth.Enabled = True
    End Sub
    Private Sub btnSigned_Click(sender As Object, e As EventArgs) Handles btnSigned.Click
        c_doc.StartDocument(True)
    End Sub

    ''' <summary>
    ''' Keeps the buttons and selectors in step when signing starts or the document is accepted.
    ''' </summary>
    Private Sub c_doc_DocumentStarted(sender As ext.Documents) Handles c_doc.DocumentStarted
        RefreshLock()
    End Sub
    Private Sub c_doc_DocumentAccepted(ea As ext.Documents.DocumentAcceptArgs) Handles c_doc.DocumentAccepted
        RefreshLock()
    End Sub

End Class
