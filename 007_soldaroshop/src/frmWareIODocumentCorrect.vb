' Edits a stock-correction ware document: one WareDocument is bound to a grid in which positive
' counts show as incoming and negative counts as outgoing. The user can add goods from the
' browser, type quantities, import a tab-separated file, delete rows, and complete or reopen the
' document. OpenDocument must run first, because every handler reads the document field it sets.
' The document's events (item added, refilled, locked, unlocked, pre-save, created) drive the grid
' and lock-state refreshes. The loading flag keeps date changes from saving while the form is
' being filled.
Imports DevExpress.XtraEditors
Imports System.IO
Imports soldaro.pos
Imports System.ComponentModel
Imports Xceed.Grid
Imports soldaro.tasks.ext
Imports lordetra.ui


Public Class frmWareIODocumentCorrect


    ''' <summary>
    ''' Declared WithEvents so the Handles methods below receive this document's events;
    ''' btnAccept_Click reassigns it, which moves those handlers to the freshly read instance.
    ''' </summary>
    Private WithEvents c_wiodoc As WareDocument

    Public ReadOnly Property WareDocument As WareDocument
        Get
            Return c_wiodoc
        End Get
    End Property

    ''' <summary>
    ''' Stays True until OpenDocument finishes, so assigning the date during load does not trigger
    ''' the save in calDate_ValueChanged.
    ''' </summary>
    Private c_loading As Boolean = True

    ''' <summary>
    ''' When True, goods inserted from the browser take the good's sale price; file import ignores
    ''' this flag.
    ''' </summary>
    Property UseSalePrice As Boolean = False

    ''' <summary>
    ''' Derives all editability from IsCompleted. A completed document hides accept and import,
    ''' shows unaccept (enabled only if the right returns the string "True"), makes the date,
    ''' comment and quantity columns read-only, and collapses the goods browser panel.
    ''' </summary>
    Private Sub RefreshLockState()
        btnAccept.Visible = Not c_wiodoc.IsCompleted
        btnUnAccept.Visible = Not btnAccept.Visible
        btnUnAccept.Enabled = Rights.GetRight("wh_peresortuncomplete") = "True"
        btnImport.Visible = btnAccept.Visible
        calDate.Enabled = Not c_wiodoc.IsCompleted
        txtComment.ReadOnly = c_wiodoc.IsCompleted
        itmInput.ReadOnly = c_wiodoc.IsCompleted
        itmOut.ReadOnly = c_wiodoc.IsCompleted
        splitPrimary.Panel2Collapsed = Not btnAccept.Visible
    End Sub

    Private Sub RefreshContract()

    End Sub

    ''' <summary>
    ''' Order matters here: the devision override is set before Show so the browser uses it, the
    ''' date is assigned after Show while loading is still True, and FillItems loads entries before
    ''' ReloadDocument draws them.
    ''' </summary>
    Public Sub OpenDocument(ByVal d As WareDocument)
        c_wiodoc = d
        ' A devision of 0 or less means none is chosen, so the browser falls back to the current
        ' devision.
        If c_wiodoc.Devision > 0 Then
            browseGoods.OverrrideDevision = DevisionModule.Devisions(c_wiodoc.Devision)
        Else
            browseGoods.OverrrideDevision = DevisionServices.CurrentDevision
        End If
        If Not d.IsNew Then
            Text &= " №" & d.ID
        End If
        Me.MdiParent = Program.PrimaryWindow
        txtComment.Text = c_wiodoc.Comment
        Show()
        calDate.Value = c_wiodoc.Date
        RefreshContract()
        RefreshDevision()
        c_wiodoc.FillItems()
        ReloadDocument()
        RefreshLockState()
        c_loading = False
    End Sub

    ''' <summary>
    ''' Rebuilds a row from the entry in its Tag, and the sign of Count picks the side. Count 5 at
    ''' Price 10 gives input 5 and incoming sum 50. Count -3 at Price 10 gives output 3 and outgoing
    ''' sum 30. Count 0 leaves both sides blank.
    ''' </summary>
    Private Sub DrawRow(ByVal r As Xceed.Grid.DataRow)
        Dim de As WareDocumentsEntry = r.Tag
        With r
            .Cells("itmCode").Value = de.Code
            .Cells("itmArt").Value = de.GoodData.Art
            .Cells("itmName").Value = de.GoodData.Name
            If DevisionModule.Devisions.ContainsKey(de.Devision) Then
                Dim d As Devision = DevisionModule.Devisions(de.Devision)
                .Cells("itmDev").Value = d.Name
            Else
                .Cells("itmDev").Value = "<НЕ НАЙДЕН>"
            End If
            ' All four cells are cleared first so that a count changing sign leaves no stale value
            ' on the other side.
            .Cells("itmInput").Value = Nothing
            .Cells("itmOut").Value = Nothing
            .Cells("itmSummIn").Value = Nothing
            .Cells("itmSummOut").Value = Nothing
            If de.Count > 0 Then
                .Cells("itmSummIn").Value = de.Price * de.Count
                .Cells("itmInput").Value = de.Count
            ElseIf de.Count < 0 Then
                .Cells("itmSummOut").Value = de.Price * -de.Count
                .Cells("itmOut").Value = -de.Count
            End If
            .EndEdit()
        End With
    End Sub

    ''' <summary>
    ''' Also runs on DocumentRefilled and rebuilds every row; a new document is skipped.
    ''' BeginInit/EndInit batch the rebuild.
    ''' </summary>
    Private Sub ReloadDocument() Handles c_wiodoc.DocumentRefilled
        If c_wiodoc.IsNew Then Exit Sub
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        For Each itm As WareDocumentsEntry In c_wiodoc.Items
            Dim r As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            r.Tag = itm
            DrawRow(r)
        Next
        grdItems.EndInit()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub RefreshDevision()

    End Sub

    ''' <summary>
    ''' Applies the chosen devision to every entry and to the document itself, then saves.
    ''' </summary>
    Private Sub lnkDevision_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        With New frmDevisionSelect
            Dim d As Devision = .SelectDevision(Nothing)
            If d IsNot Nothing Then
                With c_wiodoc
                    For Each de As WareDocumentsEntry In c_wiodoc.Items
                        de.Devision = d.ID
                        c_wiodoc.OnChangeItem(de)
                    Next
                    .Devision = d.ID
                    RefreshDevision()
                    .Save(Nothing)
                End With
            End If
        End With
    End Sub

    ''' <summary>
    ''' If the same good with the same devision is already listed, nothing changes; the count and
    ''' price arguments are not applied. Otherwise a zero-count entry is created, and a devision of
    ''' 0 means the current devision.
    ''' </summary>
    Private Sub browseGoods_InsertGood(goodid As Integer, count As Integer, devision As Integer, forcenew As Boolean, price As Double, eInfo As ExtInsertGoodInformation) Handles browseGoods.InsertGood
        Dim found As WareDocumentsEntry = Nothing
        If devision = 0 Then devision = DevisionServices.CurrentDevision.ID
        For Each di As WareDocumentsEntry In c_wiodoc.Items
            If di.Code = goodid And devision = di.Devision Then
                found = di
                Exit For
            End If
        Next
        If found Is Nothing Then
            found = c_wiodoc.CreateItem(goodid)
            Dim gd As New GoodData(goodid)

            With found
                .Devision = devision
                .Count = 0
                If UseSalePrice Then .Price = .GoodData.SalePrice
            End With
            ' No row is drawn here; rows for added items are drawn by the ItemAdded handler.
            If c_wiodoc.CanAdd(found) Then c_wiodoc.AddItem(found)
        End If
    End Sub

    Private Sub c_wiodoc_Created(sender As Object) Handles c_wiodoc.Created
        Text = "Корректировка остатков №" & c_wiodoc.ID
    End Sub

    Private Sub c_wiodoc_DocumentLocked(doc As WareDocument) Handles c_wiodoc.DocumentLocked
        RefreshLockState()
    End Sub

    Private Sub c_wiodoc_DocumentPreSave(doc As WareDocument) Handles c_wiodoc.DocumentPreSave
        c_wiodoc.Comment = txtComment.Text
    End Sub

    Private Sub c_wiodoc_DocumentUnlocked(doc As WareDocument) Handles c_wiodoc.DocumentUnlocked
        RefreshLockState()
    End Sub

    Private Sub c_wiodoc_ItemAdded(de As WareDocumentsEntry) Handles c_wiodoc.ItemAdded
        Dim r As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
        r.Tag = de
        DrawRow(r)
    End Sub

    ''' <summary>
    ''' Each date change after loading saves immediately. A failed save only warns, and the new date
    ''' stays on the document.
    ''' </summary>
    Private Sub calDate_ValueChanged(sender As Object, e As EventArgs) Handles calDate.ValueChanged
        If c_loading Then Exit Sub
        With c_wiodoc
            .Date = calDate.Value
            If Not .Save(Nothing) Then UI.Warning("Не удалось сохранить новые значения", Nothing)
        End With
    End Sub

    ''' <summary>
    ''' Saves first, then re-reads the document by ID so the checks run against stored state. The
    ''' checks run in order: already completed, no devision, no items, any zero-count item. The
    ''' first failure stops with a message.
    ''' </summary>
    Private Sub btnAccept_Click(sender As Object, e As EventArgs) Handles btnAccept.Click
        If c_wiodoc.IsNew Then Exit Sub
        If Not c_wiodoc.Save(Nothing) Then Exit Sub
        'на всякий случай перечитываем накладную - мало ли что могло измениться
        c_wiodoc = New WareDocument(c_wiodoc.ID, Nothing)
        If c_wiodoc.IsCompleted Then
            UI.[Error]("Документ уже проведен другим пользователем", Nothing)
            Exit Sub
        End If
        If c_wiodoc.Devision = 0 Then
            UI.Warning("Не выбрано подразделение", Nothing)
            Exit Sub
        End If
        c_wiodoc.FillItems()
        If c_wiodoc.Items.Count = 0 Then
            UI.[Error]("Документ пустой, проводить такой документ нет смысла.", Nothing)
            Exit Sub
        End If
        ' A zero-count entry neither receives nor writes off stock, so completion is refused until
        ' it is removed or given a quantity.
        For Each itm As WareDocumentsEntry In c_wiodoc.Items
            If itm.Count = 0 Then
                UI.Warning("Товар " & CStr(itm.Code) & " / " & itm.Name & " не списывается и не приходуется. Удалите эту запись из документа или укажите количество для списания или прихода.", Nothing)
                Exit Sub
            End If
        Next

        c_wiodoc.CompleteDocument()
    End Sub

    ''' <summary>
    ''' An empty input cell means 0; otherwise the typed value becomes a positive count. The row is
    ''' redrawn only when OnChangeItem returns True.
    ''' </summary>
    Private Sub EditInput(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column13.EditLeft
        Dim de As WareDocumentsEntry = sender.ParentRow.Tag
        If sender.Value = Nothing Then
            de.Count = 0
        Else
            de.Count = sender.Value
        End If
        If c_wiodoc.OnChangeItem(de) Then DrawRow(sender.ParentRow)
    End Sub

    ''' <summary>
    ''' The output column stores the negated value: entering 4 writes Count -4, which DrawRow shows
    ''' back as output 4.
    ''' </summary>
    Private Sub EditOutput(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column14.EditLeft
        Dim de As WareDocumentsEntry = sender.ParentRow.Tag
        If sender.Value = Nothing Then
            de.Count = 0
        Else
            de.Count = -sender.Value
        End If
        If c_wiodoc.OnChangeItem(de) Then DrawRow(sender.ParentRow)
    End Sub

    Private Sub btnUnAccept_Click(sender As Object, e As EventArgs) Handles btnUnAccept.Click
        c_wiodoc.UnCompleteDocument()
    End Sub

    Private Sub txtComment_Leave(sender As Object, e As EventArgs) Handles txtComment.Leave
        c_wiodoc.Save(Nothing)
    End Sub

    Private Sub dlgOpen_FileOk(sender As Object, e As CancelEventArgs) Handles dlgOpen.FileOk
    End Sub

    ''' <summary>
    ''' Each line holds tab-separated code, count and optional price, and is read in the system
    ''' default encoding. Lines with fewer than two fields, or with a non-numeric code or count, are
    ''' skipped. The count keeps its sign, so negative values become write-offs. Entries take the
    ''' document's devision, and the grid is reloaded at the end.
    ''' </summary>
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        If dlgOpen.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        If c_wiodoc.Items.Count > 0 Then
            ' Declining keeps the existing entries and appends to them; unlike browser insertion,
            ' duplicates are not merged here.
            If UI.Question("Документ не пуст. Очистить перед загрузкой файла?", Nothing) Then
                c_wiodoc.Clear()
            End If
        End If
        Dim recs() As String = IO.File.ReadAllLines(dlgOpen.FileName, System.Text.Encoding.Default)
        prgImport.Maximum = recs.Count
        prgImport.Value = 0
        prgImport.Visible = True
        For Each r As String In recs
            prgImport.Value += 1
            Dim a() As String = Split(r, ControlChars.Tab)
            If a.Length < 2 Then
                Continue For
            End If
            If IsNumeric(a(0)) And IsNumeric(a(1)) Then
                Dim de As WareDocumentsEntry = c_wiodoc.CreateItem(a(0))
                Dim gd As New GoodData(CInt(a(0)))
                With de
                    .Devision = c_wiodoc.Devision
                    .Count = CDbl(a(1))
                    If a.Length >= 3 Then
                        If IsNumeric(a(2)) Then
                            .Price = CDbl(a(2))
                        End If
                    End If
                End With
                If c_wiodoc.CanAdd(de) Then c_wiodoc.AddItem(de)
            End If
        Next
        prgImport.Visible = False
        ReloadDocument()
    End Sub

    ''' <summary>
    ''' Copies the comment into the document on every keystroke. Leaving the box saves it, and the
    ''' pre-save handler copies it again.
    ''' </summary>
    Private Sub txtComment_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComment.TextChanged
        c_wiodoc.Comment = sender.Text
    End Sub

    ''' <summary>
    ''' Unsaved changes are saved on close without checking the result, so closing is never
    ''' cancelled.
    ''' </summary>
    Private Sub frmWareIODocumentCorrect_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If c_wiodoc.Changed Then c_wiodoc.Save(Nothing)
    End Sub


    ''' <summary>
    ''' Delete in any listed cell removes the entry; the grid row goes only when both CanDelete and
    ''' RemoveItem return True.
    ''' </summary>
    Private Sub DeleteKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles celldataRowTemplate1Column1.KeyUp, celldataRowTemplate1Column11.KeyUp, celldataRowTemplate1Column12.KeyUp, celldataRowTemplate1Column15.KeyUp, celldataRowTemplate1Column17.KeyUp, celldataRowTemplate1Column13.KeyUp, celldataRowTemplate1Column14.KeyUp
        If e.KeyCode = Keys.Delete Then
            Dim de As WareDocumentsEntry = sender.ParentRow.Tag
            If c_wiodoc.CanDelete(de) Then
                If c_wiodoc.RemoveItem(de) Then sender.ParentRow.Remove()
            End If
        End If
    End Sub

    Private Sub chkSpisatNa_CheckedChanged(sender As Object, e As EventArgs)
        If c_loading Then Exit Sub
    End Sub

    ''' <summary>
    ''' Stores the chosen contract ID on the document without saving it; a later save persists it.
    ''' </summary>
    Private Sub lnkUbitok_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        With New frmSelectContract
            Dim con As Contract = .SelectContract
            If con IsNot Nothing Then
                c_wiodoc.Contract = con.ID
                RefreshContract()
            End If
        End With
    End Sub


End Class
