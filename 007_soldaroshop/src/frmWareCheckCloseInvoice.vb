' Lets the user review the items whose counted quantity differs from the check's source document,
' choose a closing action for each item, and then close the check. DoClose loads the check, its
' source document and the optional contract into fields, fills the header labels and the grid, and
' shows the form modally. Each grid row keeps its WareCheckCloser.ApplyData in the row Tag, and
' the cell handlers change the chosen action, its config and the comment on that object. On OK,
' btnOK_Click checks the database state again, runs each distinct action once over its rows,
' records the action IDs on the check entries and stamps the check as closed.
Imports soldaro.services,
       soldaro.services.SQL,
       soldaro.store,
       soldaro.tasks.ext,
       soldaro.pos,
       soldaro.exceed,
       Xceed.Grid.Editors,
       lordetra.ui,
       Xceed.Grid,
       Xceed.Grid.Panels,
       Xceed.Grid.Printing,
       System.Drawing,
       Janus.Windows.GridEX,
       System.Windows.Forms,
       System.Drawing.Printing

Public Class frmWareCheckCloseInvoice

    Private c_check As WareCheck
    Private c_source As WareDocument
    Private c_cont As Contract
    Private c_cache As WareCheckReduceCache
    ''' <summary>
    ''' Guards btnOK_Click against running twice while Application.DoEvents pumps messages; the
    ''' Finally block clears it only when the close did not succeed.
    ''' </summary>
    Private c_runned As Boolean = False

    ''' <summary>
    ''' Returns True only when the dialog ends with OK, which btnOK_Click sets only after the
    ''' WareCheck row update succeeds. Throws before the form is shown when the source document ID
    ''' is 0.
    ''' </summary>
    Public Function DoClose(wc As WareCheck, cl As WareCheckCloserInvoice) As Boolean
        c_check = wc
        c_source = New WareDocument(c_check.Source)
        c_cache = New WareCheckReduceCache(c_check)
        If c_cache.Items.Count > 0 Then
        End If

        If c_source.ID = 0 Then
            Throw New Exception("Исходный документ для этого пакета не доступен")
        End If

        ' Reset so that a contract from an earlier call on the same form instance is not reused;
        ' c_source and c_cont later feed GetActions and DefaultConfig.
        c_cont = Nothing
        If c_source.Contract > 0 Then
            c_cont = New Contract(c_source.Contract)
        End If

        LoadInfo()
        Return (Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK)
    End Function

    ''' <summary>
    ''' Every registered action gets BeforeClose on the check before GetResults is called. Each
    ''' ApplyData then becomes one grid row that holds the object in its Tag.
    ''' </summary>
    Private Sub LoadItems()
        For Each act As CloserInvoiceAction In CloserInvoiceAction.Actions
            act.BeforeClose(c_check)
        Next
        Dim ls As List(Of WareCheckCloser.ApplyData) = WareCheckCloser.GetResults(c_check)
        For Each d As WareCheckCloser.ApplyData In ls
            Dim r As DataRow = grdItems.DataRows.AddNew()
            r.Tag = d

            r.Cells("itmCode").Value = d.Code
            r.Cells("itmArt").Value = d.Art
            r.Cells("itmName").Value = d.Name
            r.Cells("itmOrName").Value = d.OriginalName
            r.Cells("itmCount").Value = d.Count
            ' A zero counted quantity leaves the Checked cell blank instead of showing 0.
            If d.CheckCount > 0.0R Then
                r.Cells("itmChecked").Value = d.CheckCount
            End If
            ' Over and Drop never both get a value: with Count 10 and CheckCount 12.5, Over is
            ' 2.5; with Count 10 and CheckCount 7.25, Drop is 2.75; equal counts leave both blank.
            If d.Count < d.CheckCount Then
                r.Cells("itmOver").Value = Math.Round(d.CheckCount - d.Count, 2, MidpointRounding.AwayFromZero)
            ElseIf d.Count > d.CheckCount Then
                r.Cells("itmDrop").Value = Math.Round(d.Count - d.CheckCount, 2, MidpointRounding.AwayFromZero)
            End If
            If d.MaterialReturn <> 0.0R Then
                r.Cells("itmToReturn").Value = d.MaterialReturn
            End If

            r.Cells("itmComment").Value = d.Comment

            With r.Cells("itmAction")
                ' The first returned action is the default, and its default config is stored on
                ' the ApplyData. The list itself stays in the cell Tag for ShowContext. A row with
                ' no actions only gets a khaki cell here; SelectedAction is not set, so
                ' btnOK_Click refuses to close while such a row exists.
                Dim al As List(Of CloserInvoiceAction) = CloserInvoiceAction.GetActions(c_source, c_cont, d)
                If al.Count > 0 Then

                    .Tag = al
                    Dim dact As CloserInvoiceAction = al(0)
                    d.SelectedAction = dact
                    d.ActionConfig = dact.DefaultConfig(c_source, c_cont, d)
                    .Value = dact.GetTitle(d)
                Else
                    .Value = "Действия не определены"
                    .BackColor = Drawing.Color.Khaki
                End If
            End With

            r.EndEdit()

        Next
    End Sub

    ''' <summary>
    ''' Builds the header text from a fresh WareDocument, not from c_source. Label4 keeps its
    ''' previous text when there is no contract. The grid is filled last.
    ''' </summary>
    Private Sub LoadInfo()
        Dim d As New WareDocument(c_check.Source)
        Label2.Text = d.GetDefinition().Name + " №" + CStr(d.ID) + " от " + d.Date.ToShortDateString()
        If d.Contract > 0 Then
            Dim c As New Contract(d.Contract)
            Dim cl As New Client(c.Client)
            Label4.Text = c.GetDefinition().Name + " №" + CStr(c.ID) + " от " + c.Date.ToShortDateString() +
                          " (" + c.Title + ")" + vbCrLf + cl.Name
        End If
        LoadItems()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If c_runned Then Return
        btnOK.Enabled = False
        c_runned = True
        Try

        ' Lets the disabled button repaint before the database work starts.
        Application.DoEvents()

        Dim wd As New WareDocument(c_check.Source)
        ' Reloads the check so that a close made elsewhere since the form opened is caught before
        ' anything is written.
        c_check.Reload()
        If c_check.Closed <> Nothing Then
            Throw New Exception("Пакет проверки уже помечен как закрытый, повторная операция не возможна")
        End If

        If wd.ID = 0 Then
            Throw New Exception("Исходный документ для данного пакета проверки был удален, закрытие пакета не возможно")
        End If

        Dim c As Contract = Nothing
        If wd.Contract > 0 Then
            c = New Contract(wd.Contract)
        End If

        ' Validation runs before any delete, so a row without an action stops the close with
        ' nothing changed. Exit Sub still runs the Finally block, which re-enables the button.
        For Each row As DataRow In Me.grdItems.DataRows
            Dim d As WareCheckCloser.ApplyData = row.Tag
            If d.SelectedAction Is Nothing Then
                UI.Error("Имеются позиции с неопределенным действием. Закрыть такой пакет нельзя.")
                Exit Sub
            End If
        Next

        ' Transit entries of this check are removed before BuildMovings runs.
        Session.Execute("delete from [dbo].[WareTransitEntry] where [wtePacket] = " + CStr(c_check.ID))
        If BuildMovings() = False Then
            Throw New Exception("Не удалось сформировать распределение прихода по подразделениям")
        End If

        Dim as_acts As New Collection
        ' All invoice comments of the check are cleared first, then only the non-empty OverComment
        ' values are written back, with single quotes doubled.
        Session.Execute("update [dbo].[WareCheckEntry] set wceInvoiceComment = null where [wceDocument] = " +
                        CStr(c_check.ID))
        If Session.LastException IsNot Nothing Then Throw Session.LastException

        For Each row As DataRow In Me.grdItems.DataRows
            Dim d As WareCheckCloser.ApplyData = row.Tag
            If d.OverComment <> "" Then
                Session.Execute("update [dbo].[WareCheckEntry] set wceInvoiceComment = '" + Replace(d.OverComment, "'", "''") +
                                "' where [wceID] = " + CStr(d.CheckEntryID))
            End If
            If d.SelectedAction Is Nothing Then
                UI.Error("Имеются позиции с неопределенным действием. Закрыть такой пакет нельзя.")
                Exit Sub
            End If
            ' The Collection is keyed by action ID and removes duplicates: three rows with action
            ' A and one with B give two entries, in the order they were first met.
            If Not as_acts.Contains(d.SelectedAction.ID) Then as_acts.Add(d.SelectedAction, d.SelectedAction.ID)
        Next

        ' For each distinct action, the loop gathers its rows and a comma list of entry IDs such
        ' as "15,18,22". The action columns are cleared before DoAction and set to the action ID
        ' only after it succeeds. A failure throws out of the handler, and Finally re-enables the
        ' button.
        For Each i As CloserInvoiceAction In as_acts
            Dim ls_apl As New List(Of WareCheckCloser.ApplyData)
            Dim actds As String = ""
            For Each row As DataRow In Me.grdItems.DataRows
                Dim d As WareCheckCloser.ApplyData = row.Tag
                If d.SelectedAction.ID = i.ID Then
                    ls_apl.Add(d)
                    actds += If(actds = "", "", ",") + CStr(d.CheckEntryID)
                End If
            Next
            If ls_apl.Count > 0 Then
                Session.Execute("update [dbo].[WareCheckEntry] set [wceAction] = null, [wceActionComment] = null where [wceID] in (" + actds + ")")
                If Session.LastException IsNot Nothing Then Throw Session.LastException

                If Not i.DoAction(wd, c, c_check, ls_apl) Then
                    Throw New Exception("Не удалось сформировать проводки по варианту [" + i.Name + "]")
                End If
                Session.Execute("update [dbo].[WareCheckEntry] set [wceAction] = '" + Replace(i.ID, "'", "''") + "' where [wceID] in (" + actds + ")")
                If Session.LastException IsNot Nothing Then Throw Session.LastException
            End If

        Next

        ' The closer is the SQL login. On a first close, both Closed and FirstClose get the server
        ' time; otherwise Closed takes the stored FirstClose value. Differents gets the grid row
        ' count.
        Dim cks As New classSQLCollection
        With cks
            .Add("[wchCloser]", "suser_sname()", True)
            If c_check.FirstClose = Nothing Then
                .Add("[wchClosed]", "getdate()", True)
                .Add("[wchFirstClose]", "getdate()", True)
            Else
                .Add("[wchClosed]", c_check.FirstClose)
            End If
            If Me.grdItems.DataRows.Count > 0 Then
                .Add("[wchDifferents]", Me.grdItems.DataRows.Count)
            Else
                .Add("[wchDifferents]", 0)
            End If
        End With

        Session.Execute("update [dbo].[WareCheck] " + cks.UpdateData + " where [wchID] = " + CStr(c_check.ID))
        ' Only this path sets DialogResult to OK, which keeps the Finally block from re-arming the
        ' button.
        If Session.LastException Is Nothing Then
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Else
            UI.Error("Не удалось пометить пакет как принятый:   " + Session.LastException.Message)
        End If
        Finally
            If DialogResult <> Windows.Forms.DialogResult.OK Then
                btnOK.Enabled = True
                c_runned = False
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Finds documents of type 1 whose XML data/checkdistrib value equals the check ID. Each
    ''' completed one is uncompleted and re-read to confirm, then cleared and deleted. The first
    ''' failure throws, and documents already deleted in earlier passes stay deleted.
    ''' </summary>
    Public Shared Function RemoveMovings(check As Integer) As Boolean
        Dim r As SessionReader = Session.ExecuteReader("select wdcID from WareDocuments where wdcType= 1 and wdEx.value('(data/checkdistrib)[1]', 'int') = " +
                                CStr(check))
        ' The IDs are buffered and the reader is closed before other Session calls run against the
        ' documents.
        Dim s As New Collection
        Do While r.Read
            s.Add(CInt(r("wdcID")))
        Loop
        r.Close()

        For Each id As Integer In s

            Dim dToDelete As New WareDocument(id)

            If dToDelete.IsCompleted Then
                dToDelete.UnCompleteDocument()
                dToDelete.Reload()
                If dToDelete.IsCompleted Then
                    Throw New Exception("Не удалось снять с проведения перемещение по распределенному приходу №" + CStr(id))
                End If
            End If

            If Not dToDelete.Clear() Then
                Throw New Exception("Не удалось очистить перещение №" + CStr(id))
            End If

            Session.Execute("delete from [dbo].[WareDocuments] where wdcID = " + CStr(id))
            If Session.LastException IsNot Nothing Then
                Throw New Exception("Не удалось удалить перемещение №" + CStr(id), Session.LastException)
            End If

        Next

        Return True
    End Function

    Private Class MoveData
        Public Code As Integer
        Public SourceWH As Integer
        Public Source As Integer
        Public Destination As Integer
        Public Price As Double = 0.0R
        Public Count As Double = 0.0R
    End Class

    Private Function BuildMovings() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' A double-click opens the selected action's own config dialog. The cell title is refreshed
    ''' only when Config returns True.
    ''' </summary>
    Private Sub ConfigAction(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column17.DoubleClick
        Dim ad As WareCheckCloser.ApplyData = sender.ParentRow.Tag
        If ad.SelectedAction IsNot Nothing Then
            If ad.SelectedAction.Config(ad) Then
                sender.Value = ad.SelectedAction.GetTitle(ad)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A right-click rebuilds the menu from the action list that LoadItems stored in the cell Tag.
    ''' The first entry, the default action, is shown in bold.
    ''' </summary>
    Private Sub ShowContext(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column17.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ctxActions.Items.Clear()
            Dim ls As List(Of CloserInvoiceAction) = sender.Tag
            If ls Is Nothing Then Return
            For Each act As CloserInvoiceAction In ls
                Dim a As System.Windows.Forms.ToolStripItem = Me.ctxActions.Items().Add(act.Name)
                a.Tag = act
                If Me.ctxActions.Items.Count = 1 Then
                    a.Font = New Drawing.Font(Me.Font, FontStyle.Bold)
                End If
            Next
            ' Subtracts the mouse offset and adds the row height: a cursor Y of 300 with e.Y 8 and
            ' a row height of 20 gives 312.
            Dim p As Point = Windows.Forms.Cursor.Position
            p.X -= e.X
            p.Y -= (e.Y - sender.ParentRow.Height)
            With Me.ctxActions
                ' Stores the clicked cell so that ctxActions_ItemClicked can reach its row and
                ' update its text.
                .Tag = sender
                .Show(p)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Choosing an action replaces the default config with a new one, which drops any config set
    ''' earlier through ConfigAction.
    ''' </summary>
    Private Sub ctxActions_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ctxActions.ItemClicked
        Dim act As CloserInvoiceAction = e.ClickedItem.Tag
        Dim ad As WareCheckCloser.ApplyData = Me.ctxActions.Tag.ParentRow.Tag
        ad.SelectedAction = act
        ad.ActionConfig = act.DefaultConfig(Me.c_source, Me.c_cont, ad)
        Me.ctxActions.Tag.Value = act.GetTitle(ad)
    End Sub

    ''' <summary>
    ''' Only committed edits are kept. The text becomes OverComment, which btnOK_Click writes to the
    ''' entry, and a non-empty comment turns the cell blue.
    ''' </summary>
    Private Sub EditComment(sender As Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column16.EditLeft
        If Not e.Commited Then Return
        Dim d As WareCheckCloser.ApplyData = sender.ParentRow.Tag
        d.OverComment = sender.Value
        If d.OverComment <> "" Then
            CType(sender, Cell).ForeColor = Color.RoyalBlue
        Else
            CType(sender, Cell).ResetForeColor()
        End If
    End Sub

End Class
