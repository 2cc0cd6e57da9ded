' Edits a schedule-change document in which the user ticks divisions, grouped under their
' warehouses in a tree, and adds dated day-off or short-day entries. Everything is stored in the
' document's extended data and saved after each change. Edit loads the signing chain, fills the
' form through LoadInfo, applies locking and shows the form modally. Division IDs are kept as
' comma-separated strings under "devs" and "selected". Day entries are "item" elements under
' data/items, mirrored in c_we as DevWE wrappers. c_loading stays True until the Load event, so
' the check and text handlers skip saving while LoadInfo fills the controls.
Imports System.Xml
Imports taa.ui

Public Class frmDocumentTypeDevChangeGraph
    Inherits Form
    Private WithEvents c_doc As ext.Documents
    Private c_loading As Boolean = True
    Private c_selected As New List(Of String)
    Private c_we As New List(Of DevWE)
    ''' <summary>
    ''' Indexed by DevWE.Type: 0 is a day off, 1 is a short day, matching the values written by
    ''' btnAddWE and btnAddKD.
    ''' </summary>
    Private c_types() As String = {"Выходной", "Короткий день"}
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when the dialog closes with OK. Dispose sits in Finally so the form is
    ''' released even if ShowDialog throws.
    ''' </summary>
    Friend Function Edit(doc As ext.Documents) As Boolean
        Me.c_doc = doc
        Me.c_doc.FillChain()
        If Me.c_doc.Chains.Count > 0 Then
            SignFlowControl1.SetDocument(Me.c_doc)
        Else
            Me.tapChain.PageVisible = False
        End If
        LoadInfo()
        RefreshLockState()
        Try
            Return Me.ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
        Finally
            Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Everything is locked first and unlocked only while the document is not started, so repeated
    ''' calls after start or accept leave it locked.
    ''' </summary>
    Private Sub RefreshLockState()
        btnSigned.Visible = False
        toolItems.Enabled = False
        txtReason.ReadOnly = True
        If Not Me.c_doc.IsStarted Then
            btnSigned.Visible = True
            toolItems.Enabled = True
            txtReason.ReadOnly = False

        End If
    End Sub
    ''' <summary>
    ''' Builds the default division list from active divisions in active warehouses for which the
    ''' database function mgroup_haveaccesscurrent returns 1, and stores it under "devs". On failure
    ''' "devs" is left unchanged.
    ''' </summary>
    Private Sub CreateDevisions()
        Program.Session.ExecuteReader("select * from Devision
            inner join Warehouse on whID = otdWarehouse
            where otdActive = 1 and whActive = 1 and [dbo].[mgroup_haveaccesscurrent](otdID, 2, getdate()) = 1
            order by whName, otdName", Sub(e)
                                           If e.IsOk Then
                                               Dim s As String = ""
                                               While e.Read
                                                   ' Joins IDs with commas, e.g. rows 3 and 7 give
                                                   ' "3,7".
                                                   s &= If(s = "", "", ",") & e.Values("otdID")
                                               End While
                                               Me.c_doc.SetEx("devs", s)
                                           Else
                                               UI.Error(Program.Session.LastException)
                                           End If
                                       End Sub, 60)
    End Sub
    Private Sub LoadDevision()
        If Me.c_doc.GetEx("devs") = "" Then
            CreateDevisions()
        End If
        ' Checked again because CreateDevisions may have found no rows or failed, leaving "devs"
        ' empty.
        If Me.c_doc.GetEx("devs") = "" Then
            Return
        End If
        Dim ids As New List(Of String)
        ' Pieces that do not parse as integers are dropped, so " 5,x,9" yields 5 and 9, and only
        ' integers reach the IN list.
        For Each p As String In Me.c_doc.GetEx("devs").Split(","c)
            Dim id As Integer
            If Integer.TryParse(p.Trim, id) Then ids.Add(id.ToString)
        Next
        If ids.Count = 0 Then Return
        Dim r As services.SessionReader = Program.Session.ExecuteReader(String.Format("select * from Devision
            inner join Warehouse on whID = otdWarehouse
            where otdActive = 1 and whActive = 1 and otdID in ({0})
            order by whName, otdName", String.Join(",", ids)), False, Nothing)
        c_selected.Clear()
        ' An empty "selected" value gives a list holding one empty string, which matches no
        ' division ID.
        c_selected.AddRange(Me.c_doc.GetEx("selected").Split(","))
        ' Rows arrive ordered by warehouse name, so a new warehouse node starts whenever whID
        ' changes. Rows (w1,a),(w1,b),(w2,c) give two warehouse nodes holding a,b and c.
        Dim cw As Integer = -1
        Dim cwn As TreeNode = Nothing
        treeDevs.BeginUpdate()
        Do While r.Read
            If cw <> r("whID") Then
                cw = r("whID")
                Dim w As pos.Warehouse = New pos.Warehouse(r)
                cwn = New TreeNode(w.Name)
                cwn.Tag = w
                treeDevs.Nodes.Add(cwn)
            End If
            Dim an As New TreeNode(CStr(r("otdName")))
            an.Tag = New shop.Devision(r)
            an.Checked = c_selected.Contains(r("otdID"))
            cwn.Nodes.Add(an)
        Loop
        r.Close()
        treeDevs.ExpandAll()
        treeDevs.EndUpdate()
    End Sub
    Private Sub LoadInfo()
        txtReason.Text = Me.c_doc.GetEx("reason")
        LoadDevision()
        LoadWe()
        LoadWeekends()
    End Sub

    ''' <summary>
    ''' Recomputes the task description from the document definition and saves only when it differs
    ''' from the stored comment, avoiding a save on every call.
    ''' </summary>
    Private Sub RefreshTitle()
        Dim n As String = Me.c_doc.GetDefintion().GetTaskDescription(Me.c_doc)
        If Me.c_doc.Comment <> n Then
            With Me.c_doc
                .Comment = n
                If Not .Save Then UI.Error(Program.Session.LastException)
            End With

        End If
    End Sub

    ''' <summary>
    ''' From here on, user edits to checks and the reason are saved.
    ''' </summary>
    Private Sub frmDocumentPersonalRest_Load(sender As Object, e As EventArgs) Handles Me.Load
        c_loading = False
    End Sub

    ''' <summary>
    ''' Before starting, requires at least one selected division, at most one entry per date, and no
    ''' entry dated before the document date.
    ''' </summary>
    Private Sub btnSigned_Click(sender As Object, e As EventArgs) Handles btnSigned.Click
        If Me.c_doc.GetEx("selected") = "" Then
            UI.Error("Не выбраны подразделения для которых меняется график")
            Return
        End If
        Dim lastDate As Date = Date.MinValue
        ' Sorting puts equal dates next to each other, so comparing each entry with the previous
        ' one finds every duplicate, e.g. 10th, 10th, 12th fails at the second 10th.
        For Each a In Me.c_we.OrderBy(Function(wei) wei.Date)
            ' Nothing for a Date equals Date.MinValue, so the first entry skips the comparison.
            If lastDate <> Nothing Then
                If a.Date.ToShortDateString = lastDate.ToShortDateString Then
                    UI.Error("На дату " & lastDate.ToShortDateString & " добавлено несколько записей. Удалите лишние.")
                    Return
                End If
            End If
            lastDate = a.Date
            If (a.Date < Me.c_doc.Date) Then
                UI.Error("Нельзя согласовать изменение текущей или задней датой")
                Return
            End If
        Next
        Me.c_doc.StartDocument(True)
    End Sub
    Private Sub c_doc_DocumentStarted(sender As ext.Documents) Handles c_doc.DocumentStarted
        RefreshLockState()
    End Sub

    Private Sub c_doc_DocumentStartError(e As documents.ext.Documents.DocumentArgs) Handles c_doc.DocumentStartError
        pos.frmCompleteErrors.ShowErrors(e.exceptions)
    End Sub

    Private Sub c_doc_DocumentAccepted(e As documents.ext.Documents.DocumentAcceptArgs) Handles c_doc.DocumentAccepted
        RefreshLockState()
    End Sub

    ''' <summary>
    ''' While loading, checks are allowed so LoadDevision can set them. Afterwards, warehouse nodes
    ''' and any node of a started document cannot be checked.
    ''' </summary>
    Private Sub treeDevs_BeforeCheck(sender As Object, e As TreeViewCancelEventArgs) Handles treeDevs.BeforeCheck
        If c_loading Then Return
        If Me.c_doc.IsStarted Then
            e.Cancel = True
        Else
            If Not (TypeOf e.Node.Tag Is shop.Devision) Then e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Toggles membership in c_selected rather than reading e.Node.Checked, then rewrites
    ''' "selected" and "selwh" and saves.
    ''' </summary>
    Private Sub treeDevs_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles treeDevs.AfterCheck
        If c_loading Then Return
        ' The Tag is always a Devision here because BeforeCheck cancels checks on any other node.
        Dim d As shop.Devision = e.Node.Tag
        If c_selected.Contains(d.ID) Then
            c_selected.Remove(d.ID)
        Else
            c_selected.Add(d.ID)
        End If
        Dim sid As String = ""
        For Each a As String In c_selected
            sid &= If(sid = "", "", ",") & a
        Next
        Dim sds As String = ""
        ' A warehouse name is appended once per checked division under it, so two checked
        ' divisions in one warehouse list its name twice.
        For Each a As TreeNode In treeDevs.Nodes
            For Each aa As TreeNode In a.Nodes
                If aa.Checked Then
                    sds &= If(sds = "", "", ", ") & a.Text
                End If
            Next
        Next
        With Me.c_doc
            .SetEx("selwh", sds)
            .SetEx("selected", sid)
            If .Save Then
                RefreshTitle()
            Else
                UI.Error(Program.Session.LastException)
            End If
        End With
    End Sub

    Private Sub LoadWe()
        ' Creates the items container if absent so later AppendChild and RemoveChild calls on it
        ' work.
        If Me.c_doc.Ex.Item("data").Item("items") Is Nothing Then
            Me.c_doc.Ex.Item("data").AppendChild(Me.c_doc.Ex.CreateElement("items"))
        End If
        For Each a As XmlElement In Me.c_doc.Ex.Item("data").Item("items").ChildNodes
            ' Each DevWE wraps the live element, so property changes write straight into the
            ' document XML.
            c_we.Add(New DevWE(a))
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from c_we and stores each DevWE in the row Tag for btnDelete.
    ''' </summary>
    Private Sub LoadWeekends()
        Me.grdItems.BeginInit()
        Me.grdItems.DataRows.Clear()
        For Each wei As DevWE In Me.c_we
            With Me.grdItems.DataRows.AddNew()
                .Tag = wei
                .Cells.Item("itmDate").Value = wei.Date
                ' Type is used as an index into c_types, so only 0 and 1 display.
                .Cells.Item("itmType").Value = Me.c_types(wei.Type)
                .EndEdit()
            End With
        Next
        Me.grdItems.EndInit()
    End Sub

    ''' <summary>
    ''' Wrapper over one "item" element. Date is written as a culture short date string and read
    ''' back with CDate, so reading depends on the same culture format.
    ''' </summary>
    Public Class DevWE
        Public c_el As XmlElement
        Public Property [Date] As Date
            Get
                Return CDate(Me.El.GetAttribute("date"))
            End Get
            Set(value As Date)
                Me.El.SetAttribute("date", value.ToShortDateString)
            End Set
        End Property
        Public Property Type As Integer
            Get
                Return CInt(Me.El.GetAttribute("type"))
            End Get
            Set(value As Integer)
                Me.El.SetAttribute("type", CStr(value))
            End Set
        End Property
        Public ReadOnly Property El As XmlElement
            Get
                Return Me.c_el
            End Get
        End Property

        Public Sub New(e As XmlElement)
            Me.c_el = e
        End Sub
    End Class
    Private Sub btnAddWE_Click(sender As Object, e As EventArgs) Handles btnAddWE.Click
        ' Date selection starts the day after the document date, matching the check in
        ' btnSigned_Click. New entries get type 0 (day off).
        Dim sd As List(Of Date) = (New frmSelectDate).SelectDates(Me.c_doc.Date.AddDays(1))
        If sd IsNot Nothing Then
            For Each a In sd
                Dim r As XmlElement = Me.c_doc.Ex.CreateElement("item")
                Me.c_doc.Ex.Item("data").Item("items").AppendChild(r)
                With r
                    .SetAttribute("date", a.ToShortDateString)
                    .SetAttribute("type", CStr(0))
                End With
                Dim w As New DevWE(r)
                c_we.Add(w)

            Next
        End If
        ' The document is saved and the grid reloaded even when no dates were chosen.
        If Me.c_doc.Save Then
            LoadWeekends()
        Else
            UI.Error(Program.Session.LastException)
        End If
    End Sub

    Private Sub btnAddKD_Click(sender As Object, e As EventArgs) Handles btnAddKD.Click
        ' Same as btnAddWE_Click but writes type 1 (short day).
        Dim sd As List(Of Date) = (New frmSelectDate).SelectDates(Me.c_doc.Date.AddDays(1))
        If sd IsNot Nothing Then
            For Each a In sd
                Dim r As XmlElement = Me.c_doc.Ex.CreateElement("item")
                Me.c_doc.Ex.Item("data").Item("items").AppendChild(r)
                With r
                    .SetAttribute("date", a.ToShortDateString)
                    .SetAttribute("type", CStr(1))
                End With
                Dim w As New DevWE(r)
                c_we.Add(w)

            Next
        End If
        If Me.c_doc.Save Then
            LoadWeekends()
        Else
            UI.Error(Program.Session.LastException)
        End If
    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If Me.grdItems.SelectedRows.Count = 0 Then
            UI.Error("Не выбраны записи")
            Return
        End If
        ' Each selected data row's DevWE is removed from both the XML and c_we so the two stay in
        ' step before the grid is rebuilt.
        For Each a In Me.grdItems.SelectedRows
            If TypeOf a Is Xceed.Grid.DataRow Then
                Dim r As DevWE = a.Tag
                Me.c_doc.Ex.Item("data").Item("items").RemoveChild(r.El)
                c_we.Remove(r)
            End If
        Next
        If Me.c_doc.Save Then
            LoadWeekends()
        Else
            UI.Error(Program.Session.LastException)
        End If
    End Sub

    ''' <summary>
    ''' Saves the trimmed reason on every text change and refreshes the title, which may depend on
    ''' it.
    ''' </summary>
    Private Sub txtReason_TextChanged(sender As Object, e As EventArgs) Handles txtReason.TextChanged
        If c_loading Then Return
        With Me.c_doc
            .SetEx("reason", txtReason.Text.Trim)
            If .Save Then
                RefreshTitle()
            Else
                UI.Error(Program.Session.LastException)
            End If
        End With
    End Sub
End Class
