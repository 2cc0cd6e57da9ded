''' <summary>
''' Window of a ware document: date, comment and lines (code, name, count, price), goods added by
''' code, posting and unposting through the document's type. The document windows below use it.
''' </summary>
Public Class frmWareDocumentSimple
    Inherits Form
    ''' <summary>
    ''' WithEvents lets the Handles clauses below follow whichever document LoadDocument assigns.
    ''' </summary>
    Protected WithEvents c_doc As WareDocument
    ''' <summary>
    ''' Protected so derived windows can insert their own buttons; the invoice window inserts one at
    ''' index 3.
    ''' </summary>
    Protected ReadOnly toolMain As New ToolStrip
    Protected ReadOnly lblInfo As New Label With {.Dock = DockStyle.Top, .Height = 22, .TextAlign = ContentAlignment.MiddleLeft}
    Private ReadOnly calDate As New DateTimePicker With {.Width = 130}
    Private ReadOnly txtComment As New TextBox With {.Width = 400}
    Private ReadOnly grdItems As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    ''' <summary>
    ''' Kept so RefreshLockState can switch them with the document's posted state.
    ''' </summary>
    Private ReadOnly btnAccept, btnUnAccept, btnAdd, btnRemove As ToolStripItem
    ' -1 where the lines go out of the document's division (a transfer): the window shows and takes them positive.
    Protected Sign As Integer = 1

    Public Sub New()
        Size = New Size(860, 540)
        ' Posting first saves the date and comment; CompleteDocument runs only when that save
        ' succeeded.
        btnAccept = toolMain.Items.Add("Провести", Nothing, Sub() If SaveHeader() Then c_doc.CompleteDocument())
        btnUnAccept = toolMain.Items.Add("Отменить проведение", Nothing, Sub() c_doc.UnCompleteDocument())
        btnAdd = toolMain.Items.Add("Добавить товар", Nothing, AddressOf AddGood)
        btnRemove = toolMain.Items.Add("Удалить", Nothing, AddressOf RemoveGood)
        toolMain.Items.Add("Закрыть", Nothing, Sub() Close())
        Dim pnl As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 30}
        pnl.Controls.AddRange({New Label With {.Text = "Дата:", .AutoSize = True}, calDate, New Label With {.Text = "Комментарий:", .AutoSize = True}, txtComment})
        grdItems.Columns.Add("itmCode", "Код")
        grdItems.Columns.Add("itmName", "Наименование")
        grdItems.Columns.Add("itmCount", "Количество")
        grdItems.Columns.Add("itmPrice", "Цена")
        grdItems.Columns("itmCode").ReadOnly = True : grdItems.Columns("itmName").ReadOnly = True
        ' Controls later in the collection dock first, so the toolbar is topmost, then the date
        ' panel, then the info label, and the grid fills what is left.
        Controls.AddRange({grdItems, lblInfo, pnl, toolMain})
        AddHandler grdItems.CellEndEdit, AddressOf EditCell
        ' On closing, the header is saved unless the document is posted or is new with no lines,
        ' so an untouched new document is not written; a failed save shows an error but does not
        ' stop the close.
        AddHandler FormClosing, Sub() If c_doc IsNot Nothing AndAlso Not c_doc.IsCompleted AndAlso Not (c_doc.IsNew AndAlso c_doc.Items.Count = 0) Then SaveHeader()
    End Sub

    ''' <summary>
    ''' Must run before the window is shown, since every other method uses c_doc; the number is
    ''' added to the title only for a saved document.
    ''' </summary>
    Protected Sub LoadDocument(doc As WareDocument)
        c_doc = doc
        Text = If(doc.GetDefinition Is Nothing, "Документ", doc.GetDefinition.Name) & If(doc.IsNew, "", " №" & doc.ID)
        calDate.Value = doc.Date
        txtComment.Text = doc.Comment
        doc.FillItems()
        RefreshLockState()
    End Sub

    Private Function SaveHeader() As Boolean
        c_doc.Date = calDate.Value
        c_doc.Comment = txtComment.Text
        ' The result travels in the function's own name variable, and the error below is shown
        ' only on failure.
        SaveHeader = c_doc.Save(Nothing)
        If Not SaveHeader Then UI.Error(Program.Session.LastException)
    End Function

    Private Sub LoadItems()
        grdItems.Rows.Clear()
        For Each de As WareDocumentsEntry In c_doc.Items
            ' An empty line name falls back to the catalogue name; the count is multiplied by
            ' Sign, so a transfer line stored as -3 shows as 3.
            Dim i = grdItems.Rows.Add(de.Code, If(de.Name = "", de.GoodData?.Name, de.Name), de.Count * Sign, de.Price)
            ' The row's Tag holds its entry; RemoveGood and EditCell reach the document line
            ' through it.
            grdItems.Rows(i).Tag = de
        Next
    End Sub

    ''' <summary>
    ''' Every lock change also reloads the lines from c_doc.Items.
    ''' </summary>
    Private Sub RefreshLockState()
        Dim locked = c_doc.IsCompleted
        btnAccept.Visible = Not locked : btnUnAccept.Visible = locked
        btnAdd.Enabled = Not locked : btnRemove.Enabled = Not locked
        calDate.Enabled = Not locked : txtComment.ReadOnly = locked : grdItems.ReadOnly = locked
        LoadItems()
    End Sub

    Private Sub AddGood()
        Dim typed = Trim(InputBox("Код товара", Text))
        ' A barcode typed as the code (a number past the goods' codes) stands for the good it marks.
        Dim code = CInt(If(Val(typed) > Integer.MaxValue, Program.Session.QueryValue("select isnull(min(bcGood), -1) from Barcode where bcData = @p0", typed), Val(typed)))
        If code = -1 Then UI.Warning("Товар " & typed & " не найден") : Return
        ' A code of 0 or less, such as empty or non-numeric input, ends quietly.
        If code <= 0 Then Return
        ' The new line takes the document's division and a count of Sign, so it shows as 1
        ' whatever the direction.
        Dim de = c_doc.CreateItem(code) : de.Devision = c_doc.Devision : de.Count = Sign
        ' A code with no good data or an empty name only warns; the created line is not added.
        If de.GoodData Is Nothing OrElse de.GoodData.Name = "" Then UI.Warning("Товар " & code & " не найден") : Return
        If c_doc.AddItem(de) Then LoadItems() Else UI.Error(Program.Session.LastException)
    End Sub

    Private Sub RemoveGood()
        Dim de As WareDocumentsEntry = grdItems.CurrentRow?.Tag
        If de IsNot Nothing AndAlso c_doc.RemoveItem(de) Then LoadItems()
    End Sub

    ''' <summary>
    ''' Count and price are both read again from the row whichever cell was edited; commas become
    ''' dots because Val reads only '.' as a decimal point ("2,5" gives 2.5), and Sign turns a shown
    ''' 2 back into a stored -2 on a transfer.
    ''' </summary>
    Private Sub EditCell(sender As Object, e As DataGridViewCellEventArgs)
        Dim row = grdItems.Rows(e.RowIndex)
        Dim de As WareDocumentsEntry = row.Tag
        de.Count = Sign * Val(CStr(row.Cells("itmCount").Value).Replace(",", "."))
        de.Price = Val(CStr(row.Cells("itmPrice").Value).Replace(",", "."))
        ' On failure the grid keeps the typed value.
        If Not c_doc.OnChangeItem(de) Then UI.Error(Program.Session.LastException)
    End Sub

    Private Sub c_doc_Changed(doc As WareDocument) Handles c_doc.DocumentLocked, c_doc.DocumentUnlocked, c_doc.DocumentRefilled
        RefreshLockState()
    End Sub
End Class

Public Class frmWareIODocumentMoving
    Inherits frmWareDocumentSimple
    Public Sub OpenDocument(doc As WareDocument)
        ' Sign is set before LoadDocument so the first fill of the grid already shows the lines as
        ' positive.
        Sign = -1 : LoadDocument(doc)
        Dim dest = CInt(doc.GetEx("destination", "0"))
        ' A missing destination defaults to "0", and any id not in Devisions shows as not
        ' specified.
        lblInfo.Text = "Получатель: " & If(DevisionModule.Devisions.ContainsKey(dest), DevisionModule.Devisions(dest).Name, "не указан")
        Show()
    End Sub
End Class

Public Class frmWareIODocumentClientReturn
    Inherits frmWareDocumentSimple
    ''' <summary>
    ''' Unlike the other Open methods, this one does not show the window; the caller does that.
    ''' </summary>
    Public Sub Open(doc As WareDocument)
        LoadDocument(doc)
        lblInfo.Text = "Возврат от клиента" & If(doc.Contract > 0, ", договор №" & doc.Contract, "")
    End Sub
End Class

Public Class frmWareIODocumentVendorReturn
    Inherits frmWareDocumentSimple
    Public Sub Open(doc As WareDocument)
        LoadDocument(doc)
        lblInfo.Text = "Возврат поставщику" & If(doc.Contract > 0, ", договор №" & doc.Contract, "")
        ' Opens as an MDI child of the host's main window.
        MdiParent = Program.PrimaryWindow
        Show()
    End Sub
End Class

Public Class frmWareIODocumentInvoice
    Inherits frmWareDocumentSimple
    ' A showroom car comes in through the car receipt wizard (VIN, model, trim, colour, engine, price) as a line of good 500003;
    ' the wizard opens again for the next car while its "Добавить еще один автомобиль" stays checked.
    Private ReadOnly btnAddCar As New ToolStripButton("Добавить автомобиль", Nothing, AddressOf AddCar)
    Public Sub New()
        ' Index 3 puts the button after "Добавить товар" and before "Удалить".
        toolMain.Items.Insert(3, btnAddCar)
    End Sub
    Private Sub AddCar()
        Dim frm As frmAddAutomobile
        Do
            ' Each pass opens a new wizard on the same document and then refills the lines from
            ' it.
            frm = New frmAddAutomobile : frm.CreateAutomobile(c_doc) : c_doc.FillItems()
        Loop While frm.DialogResult = DialogResult.OK AndAlso frm.chkAutoNew.Checked
    End Sub
    ''' <summary>
    ''' Runs alongside the base class handler on the same events, keeping the car button off while
    ''' the document is posted.
    ''' </summary>
    Private Sub c_doc_LockChanged(doc As WareDocument) Handles c_doc.DocumentLocked, c_doc.DocumentUnlocked, c_doc.DocumentRefilled
        btnAddCar.Enabled = Not doc.IsCompleted
    End Sub
    Public Sub OpenDocument(doc As WareDocument)
        LoadDocument(doc)
        ' The incoming number and the contract are added only when present.
        lblInfo.Text = "Приходная накладная" & If(doc.ExternalNumber = "", "", " вх. №" & doc.ExternalNumber) & If(doc.Contract > 0, ", договор №" & doc.Contract, "")
        Show()
    End Sub
End Class

Public Class frmWareIODocumentInvoiceSimple
    Inherits frmWareIODocumentInvoice
End Class
