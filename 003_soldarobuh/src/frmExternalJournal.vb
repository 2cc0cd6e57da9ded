' Shows a journal of external documents read from shop_ExternalDocumentJournal in an Xceed grid,
' or lets a caller pick one document through SelectDocument. Every reload goes through LoadItems,
' which builds its where clause from the eight-slot c_filter array. Several sources write into
' that array: the visible-types rule, the search box, SetContract, the filter row and outside
' callers through SetFilter. The Load handler sets up rights-dependent controls, the filter row
' and the type menu, then does the first load. Row actions such as open, delete, change type,
' re-accept, tax edit, attachments and the contract views all find their document through the row
' Tag, which holds indID.
Imports soldaro.shop
Imports soldaro.pos
Imports soldaro.exceed
Imports soldaro.store
Imports soldaro.services
Imports lordetra.ui

Public Class frmExternalJournal
    ''' <summary>
    ''' Stays True until the end of the Load handler, so filter and selection events raised during
    ''' setup do not start extra reloads.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Condition slots handed to mdlSQL.GetFilter. Slot 0 holds the visible types and is rewritten
    ''' on every load, 4 holds the text search, 6 the contract and 7 the filter row; other slots are
    ''' filled only through the public SetFilter.
    ''' </summary>
    Private c_filter As String() = New String() {"", "", "", "", "", "", "", ""}
    ''' <summary>
    ''' Set only by OpenDoc in selection mode and returned by SelectDocument.
    ''' </summary>
    Private c_selected As ExternalDocuments

    Private c_selectionmode As Boolean = False
    ''' <summary>
    ''' Selection mode has to be on before the dialog opens, because OpenDoc checks it to decide
    ''' between opening and returning the document. Closing the form any other way returns Nothing.
    ''' </summary>
    Public Function SelectDocument() As ExternalDocuments
        c_selectionmode = True
        If Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return c_selected
        Else
            Return Nothing
        End If
    End Function


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The index must be 0 to 7. A value put in slot 0 is lost at the next load.
    ''' </summary>
    Public Sub SetFilter(ByVal index As Integer, ByVal value As String)
        c_filter(index) = value
    End Sub
    ''' <summary>
    ''' Call before the form loads so that the first load is already limited to this contract.
    ''' </summary>
    Public Sub SetContract(ByVal id As Integer)
        Me.Text = "Документы по договору №" & id
        c_filter(6) = "indContract = " & id
    End Sub
    ''' <summary>
    ''' Refreshes slot 0 with the types currently reported as visible. LoadItems calls it before
    ''' each query.
    ''' </summary>
    Private Sub SetFilter()
        c_filter(0) = "indType in (" & ExternalDocumentType.GetVisibleTypes & ")"
    End Sub
    Private Sub LoadItems()
        Dim reader As SessionReader
        SetFilter()

        ' The GetFilter result goes between the table name and the ordering, and the newest
        ' documents come first.
        reader = Database.Session.ExecuteReader("select * from shop_ExternalDocumentJournal " & mdlSQL.GetFilter(c_filter) & "  order by [indDate] desc")
        ' Rows are cleared and refilled inside BeginInit/EndInit, so the grid is rebuilt in one
        ' batch.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Dim nRow As Xceed.Grid.DataRow
        Do While reader.Read
            nRow = grdItems.DataRows.AddNew
            ' indID kept here is what every row action later uses to build an ExternalDocuments.
            nRow.Tag = reader("indID")
            ' A positive file count shows the attachment icon. OpenAttachments keeps the icon in
            ' step after files change.
            If reader("indFiles") > 0 Then
                nRow.Cells("itmScan").Value = My.Resources.attach
            End If
            nRow.Cells("itmID").Value = CInt(reader("indID"))
            nRow.Cells("itmType").Value = CStr(reader("dscName"))
            nRow.Cells("itmInNumber").Value = CStr(reader("indNumber"))
            If Not IsDBNull(reader("orgName")) Then nRow.Cells("itmOrg").Value = CStr(reader("orgName"))
            If Not IsDBNull(reader("indApplyDate")) Then nRow.Cells("itmApplyDate").Value = CDate(reader("indApplyDate"))
            nRow.Cells("itmDate").Value = CDate(reader("indDate"))
            ' Client and contract are filled only when a client name exists, so rows without a
            ' client also show no contract.
            If Not IsDBNull(reader("clName")) Then
                nRow.Cells("itmClient").Value = CStr(reader("clName"))
                nRow.Cells("itmContract").Value = CInt(reader("indContract"))
            End If
            nRow.Cells("itmSumm").Value = CDbl(reader("indSumm"))
            nRow.Cells("itmNalog").Value = CDbl(reader("indNalog"))
            nRow.Cells("itmAuthor").Value = CStr(reader("mngName"))
            nRow.Cells("itmComment").Value = CStr(reader("indComment"))
            ' EDO is shown as text only when true; false leaves the cell empty.
            If CBool(reader("indEDO")) Then
                nRow.Cells("itmEDO").Value = "Да"
            End If
            ' A non-null indApplyed marks an accepted document. Delete and type change only touch
            ' rows where it is null.
            If IsDBNull(reader("indApplyed")) = False Then
                nRow.Cells("itmApply").Value = CDate(reader("indApplyed"))
            End If
            nRow.EndEdit()
        Loop
        reader.Close()
        grdItems.EndInit()
    End Sub

    Private WithEvents c_filterrow As FilterRow
    Private Sub frmExternalJournal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The tax column is editable only when the buh_directeditnds right is "True".
        Me.itmNalog.ReadOnly = Rights.GetRight("buh_directeditnds") <> "True"
        btnDelete.Enabled = Rights.GetRight("buh_extdocsdel") = "True"
        ' Re-accept is offered only to the one login compared here.
        btnReAccept.Visible = (Database.Session.CurrentLogin.Login = "sa")
        ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmSumm,itmNalog")
        c_filterrow = New FilterRow(grdItems)
        With c_filterrow
            .AddDirectInteger("itmID", "indID")
            .AddTextField("itmInNumber", "indNumber")
            .AddTextField("itmType", "dscName")
            .AddBoolean("itmEDO", "indEDO")
            ' The document date filter starts as the whole of today, from midnight to 23:59:59.
            With .AddRangeDate("itmDate", "[indDate]")
                .HaveMin = True
                .ValueMin = Today
                .HaveMax = True
                .ValueMax = CDate(Today & " 23:59:59")
            End With
            ' Documents without an apply date are filtered by their document date instead.
            .AddRangeDate("itmApplyDate", "isnull([indApplyDate], [indDate])")

            .AddTextField("itmOrg", "orgName")
            .AddTextField("itmClient", "clName")
            .AddDirectInteger("itmContract", "[indContract]")
            With .AddRangeDouble("itmSumm", "[indSumm]")
                ' Bounds of ±10^10 leave the sum range effectively open in both directions.
                .Min = -10 ^ 10
                .Max = 10 ^ 10
            End With
            With .AddRangeDouble("itmNalog", "[indNalog]")
                .Min = -10 ^ 10
                .Max = 10 ^ 10
            End With
            .AddRangeDate("itmApply", "[indApplyed]")
            .AddTextField("itmComment", "[indComment]")
            .AddTextField("itmAuthor", "mngName")
            .ChangeDate("itmDate")
        End With
        ' The type menu is built before the first load, and c_loading is cleared only after both
        ' steps.
        LoadTypes()
        LoadItems()
        c_loading = False
    End Sub

    Private Sub OpenDoc(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column18.DoubleClick, celldataRowTemplate1Column19.DoubleClick
        ' sender is the double-clicked cell, used late-bound; its row Tag gives the document id.
        Dim doc As New ExternalDocuments(sender.ParentRow.Tag)


        If Not c_selectionmode Then
            ' The list reloads only when OpenMe returns True.
            If doc.OpenMe() Then LoadItems()
        Else
            c_selected = doc
            ' Setting OK here is what makes ShowDialog in SelectDocument return c_selected.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If


    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim ids As String = ""
        ' Builds a comma list of ids, for example rows tagged 12 and 15 give "12,15". With no
        ' selection the method returns before asking.
        For Each itm As Xceed.Grid.DataRow In Me.grdItems.SelectedRows
            ids &= IIf(ids = "", "", ",") & itm.Tag
        Next
        If ids = "" Then Return
        If UI.Question("Вы действительно хотите удалить безвозвратно выбранные документы?") = False Then
            Return
        End If

        ' Only documents that are not yet accepted are deleted; accepted ones in the selection are
        ' left as they are without a message.
        Database.Session.Execute("delete from [dbo].[ExternalDocuments] where [indID] in (" & ids & ") and [indApplyed] is null")
        ' Failures are reported through Session.LastException, not thrown, so the grid reloads
        ' only on success.
        If Database.Session.LastException Is Nothing Then
            LoadItems()
        Else
            UI.[Error](Database.Session.LastException.Message)
        End If
    End Sub

    ''' <summary>
    ''' No Handles clause here, so this runs only if it is wired up elsewhere; the guard skips
    ''' reloads during setup.
    ''' </summary>
    Private Sub calBegin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If c_loading Then Return
        LoadItems()
    End Sub
    Private Sub cmbMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not c_loading Then
            LoadItems()
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        If txtSearch.Text <> "" Then
            ' The search text is matched across id, number, client name and INN in slot 4. An
            ' empty box clears that slot.
            c_filter(4) = GetSearchConditionByMultyField(txtSearch.Text, "indID,indNumber,clName,clINN")
        Else
            c_filter(4) = ""
        End If
        LoadItems()
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter runs the search, and Handled keeps the text box from processing the key itself.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            Me.btnSearch.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' For each selected document that is accepted, un-accepts and then accepts it again. Documents
    ''' that are not accepted are skipped. The loop stops at the first document that fails either
    ''' step, leaving the rest untouched.
    ''' </summary>
    Private Sub btnReAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReAccept.Click
        If Me.grdItems.SelectedRows.Count = 0 Then Return

        With Me.prgMain
            .Maximum = Me.grdItems.SelectedRows.Count
            .Value = 0
            .Visible = True
        End With

        For Each itm As Xceed.Grid.DataRow In Me.grdItems.SelectedRows
            Dim doc As New ExternalDocuments(itm.Tag)
            Me.prgMain.Value += 1
            ' Lets the progress bar repaint between documents.
            Application.DoEvents()
            If doc.IsAccepted Then
                doc.UnAccept()
                If Not doc.IsAccepted Then
                    doc.Accept()
                    If Not doc.IsAccepted Then
                        UI.Error("Не удалось провести №" & doc.ID)
                        Exit For
                    End If
                Else
                    UI.Error("Не удалось снять с проведения документ № " & doc.ID)
                    Exit For
                End If
            End If
        Next

        prgMain.Visible = False
    End Sub
    ''' <summary>
    ''' Works only for a right-click with the buh_extchangetype right. The menu is placed at the
    ''' bottom-left of the cell: with the cursor at (500,300), the mouse at (20,5) inside the cell
    ''' and a row height of 18, it opens at (480,313).
    ''' </summary>
    Private Sub ShowContext(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column15.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right And Rights.GetRight("buh_extchangetype") = "True" Then
            Dim pos As Point = Cursor.Position
            pos.X -= e.X
            pos.Y -= e.Y - sender.ParentRow.Height

            With ctxTypes
                .Tag = sender
                .Show(pos)
            End With
        End If
    End Sub

    Private Sub LoadTypes()
        Dim types As IEnumerable(Of ExternalDocumentType)
        ' Menu items are sorted by name, and each item's Tag holds its type for
        ' ctxTypes_ItemClicked.
        types = From tpi As ExternalDocumentType In Externals.ExternalTypes Order By tpi.Name
        For Each tp As ExternalDocumentType In types
            With ctxTypes.Items.Add(tp.Name)
                .Tag = tp
            End With
        Next
    End Sub

    Private Sub ctxTypes_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ctxTypes.ItemClicked
        ' The new type is applied to all selected rows, not only to the row that was
        ' right-clicked.
        Dim tp As ExternalDocumentType = e.ClickedItem.Tag
        If UI.Question("Вы действительно хотите сменить тип документа?") = False Then
            Return
        End If
        Dim ids As String = ""
        For Each itm As Xceed.Grid.DataRow In Me.grdItems.SelectedRows
            ids &= IIf(ids = "", "", ",") & itm.Tag
        Next
        If ids <> "" Then
            ' As with delete, accepted documents keep their type.
            Database.Session.Execute("update [dbo].[ExternalDocuments] set [indType] = " & tp.ID & " where [indID] in (" & ids & ") and [indApplyed] is null")
            If Database.Session.LastException Is Nothing Then
                LoadItems()
            Else
                UI.[Error]("Не удалось сменить тип: " & Database.Session.LastException.Message)
            End If
        End If
    End Sub

    Private Sub EditNDS_EditLeft(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column19.EditLeft
        ' Cancelled edits are ignored.
        If e.Commited = False Then Return

        Dim doc As New ExternalDocuments(sender.ParentRow.Tag)
        Dim n As Double = sender.value
        With doc
            ' Rounds to two decimals, with halves going away from zero, so 0.125 becomes 0.13.
            .Nalog = Math.Round(n, 2, MidpointRounding.AwayFromZero)
            If .Save() Then
                ' On success the cell shows the saved, rounded value. On failure it keeps what the
                ' user typed.
                sender.Value = .Nalog
            Else
                UI.[Error]("Не удалось сохранить новое значние.")
            End If
        End With
    End Sub

    Private Sub c_filterrow_FilterUpdated(ByVal sender As soldaro.exceed.FilterRow) Handles c_filterrow.FilterUpdated
        ' Reloads on each filter-row change once loading has finished.
        c_filter(7) = c_filterrow.GetCurrentFilter()
        If Not c_loading Then LoadItems()
    End Sub

    Private Sub OpenAttachments(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column114.DoubleClick
        Dim doc As New ExternalDocuments(sender.ParentRow.Tag)
        ' The container is looked up by the document GUID.
        Dim files As New FileContainer(doc.GUID, 5)
        files.Open()
        ' The icon changes only when the new file count was stored. An empty container clears the
        ' icon.
        If doc.SetFilesCount(files.Files.Count) Then
            If files.Files.Count > 0 Then
                sender.Value = My.Resources.attach
            Else
                sender.Value = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' A right-click on the client or contract columns opens the contract menu. The cell is kept in
    ''' the menu Tag so both menu buttons can read the contract from its row.
    ''' </summary>
    Private Sub ShowCont(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column13.MouseUp, celldataRowTemplate1Column14.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pos As Point = Cursor.Position
            pos.X -= e.X
            pos.Y -= e.Y - sender.ParentRow.Height

            With ctxContract
                .Tag = sender
                .Show(pos)
            End With
        End If
    End Sub

    Private Sub btnContDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContDetails.Click
        Dim cnt As New Contract(CInt(ctxContract.Tag.ParentRow.Cells("itmContract").Value))
        Dim dlg As New frmContractDetails()
        With dlg
            .ShowMovings(cnt)
            ' Opened as a non-modal MDI child of the main window.
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnContUprDet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContUprDet.Click
        Dim f As New frmContractInternalBalance
        With f
            ' The raw cell value is passed on, without the conversion used by
            ' btnContDetails_Click.
            .ShowMovings(ctxContract.Tag.ParentRow.Cells("itmContract").Value)
        End With
    End Sub

    Private Sub frmExternalJournal_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles Me.Invalidated

    End Sub
End Class
