' A wizard that builds a package of documents for one client's contract. The user picks a client,
' then a current contract, then document types, then the orders (realisations) to include. On
' finish it inserts one document per checked type, links each to every checked order, and opens
' them. Each page's forward PageValidating handler checks the choice, stores it in a field or a
' slot of the next page's filter array, and loads the next list, so the pages only work when
' walked forward in order. The three string arrays hold separate WHERE conditions that
' mdlSQL.GetFilter turns into query text.
Imports soldaro.services
Imports lordetra.ui

Public Class frmDocumentWizard

    Private Sub frmDocumentWizard_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Добавляем строку суммарных значений
        soldaro.services.ExceedEx.SelectedSummaryRow.AddRow(grdRealisations, "ordSumm")
    End Sub

#Region "Выбор клиента"
    ''' <summary>
    ''' Slot 0 holds the search condition set by btnSearch_Click, slots 1 to 3 are fixed conditions,
    ''' and slot 4 is rebuilt on every load. ReadOnly only pins the array, so its elements can still
    ''' be reassigned.
    ''' </summary>
    Private ReadOnly c_clfilter As String() =
        New String() {
            "",
            "clID in (select distinct ordClient from Orders)",
            "[clSystem] = 0",
            "[clVisible] = 1",
            ""
     }
    ''' <summary>
    ''' Set when the client page is left going forward, and used to limit the contract list to this
    ''' client.
    ''' </summary>
    Private c_selectedclient As Client

    Private Sub LoadClients()
        ' Rebuilt on each load so the list of visible client types is current at query time.
        c_clfilter(4) = "clType in (" & ClientType.GetVisibleTypes() & ")"

        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[Clients] " & mdlSQL.GetFilter(c_clfilter) & " order by [clName]", False, Nothing)
        ' The grid is cleared and refilled between BeginInit and EndInit, and the reader is closed
        ' before EndInit.
        grdClients.BeginInit()
        grdClients.DataRows.Clear()

        While r.Read()
            Dim c As New Client(r)
            With grdClients.DataRows.AddNew()
                ' The Client object kept in Tag is what wipClients_PageValidating reads back as
                ' the selection.
                .Tag = c
                .Cells("clName").Value = c.Name
                .Cells("clINN").Value = c.INN
                .Cells("clKPP").Value = c.KPP
                ' The type's display name is looked up in Program.ClientTypes, using the clType
                ' value as a string key.
                Dim ct As ClientType = Program.ClientTypes.Item(CStr(r("clType")))
                .Cells("clType").Value = ct.Name
                ' A null phone leaves the cell empty rather than failing on the string cast.
                If Not IsDBNull(r("clPhone")) Then
                    .Cells("clPhone").Value = CStr(r("clPhone"))
                End If
                .EndEdit()
            End With
        End While

        r.Close()
        grdClients.EndInit()
    End Sub
    ''' <summary>
    ''' Double-clicking any of these client cells advances the wizard, so the choice still goes
    ''' through wipClients_PageValidating.
    ''' </summary>
    Private Sub SelectClient(sender As System.Object, e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick
        wizPrimary.SetNextPage()
    End Sub

    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click
        ' Only slot 0 is replaced, so the fixed conditions still apply to every search.
        c_clfilter(0) = mdlSQL.GetSearchConditionByMultyField(txtClientSearch.Text, "clName,clINN")
        LoadClients()
        If grdClients.DataRows.Count > 0 Then
            grdClients.Focus()
        End If
    End Sub

    Private Sub txtClientSearch_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtClientSearch.KeyPress
        ' Enter runs the search, and marking the key handled stops it from reaching the text box
        ' as input.
        If (e.KeyChar = Chr(13)) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub wipClients_PageValidating(sender As System.Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipClients.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            ' Checks run only when moving forward, so Back always works even with nothing
            ' selected.
            If grdClients.SelectedRows.Count = 0 Then
                UI.Warning("Укажите клиента, для которого необходимо сформировать пакет документов", Nothing)
                e.Valid = False
                e.ErrorText = "Укажите клиента, для которого необходимо сформировать пакет документов"
                Exit Sub
            End If
            ' Only the first selected row counts. Slot 1 is overwritten each time, so going back
            ' and choosing another client replaces the old condition instead of adding to it.
            c_selectedclient = grdClients.SelectedRows.Item(0).Tag
            c_contfilter(1) = "[clID] = " & c_selectedclient.ID
            BuildContracts()
        End If
    End Sub
#End Region

#Region "Выбор договора"
    ''' <summary>
    ''' Slot 0 keeps contracts whose end date is today or later; a missing end date is replaced by a
    ''' far-future date so open-ended contracts pass. Slot 1 is the client, set on the client page,
    ''' and slot 2 holds the visible contract types.
    ''' </summary>
    Private ReadOnly c_contfilter As String() =
        New String() {
            "isnull([contEndDate], '01.01.2100') >= getdate()",
            "",
            ""
     }
    Private c_selectedcontract As Contract

    Private Sub BuildContracts()
        c_contfilter(2) = "contType in (" & ContractType.GetVisibleTypes() & ")"
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[shop_Contracts] " & mdlSQL.GetFilter(c_contfilter), False, Nothing)
        grdContracts.BeginInit()
        grdContracts.DataRows.Clear()
        While r.Read()
            With grdContracts.DataRows.AddNew()
                ' Tag keeps the raw contID, which the contract page later converts with CInt.
                .Tag = r("contID")
                .Cells("contID").Value = CInt(r("contID"))
                .Cells("contDate").Value = CDate(r("contDate"))
                .Cells("contTitle").Value = CStr(r("contTitle"))
                .Cells("contType").Value = Program.ContractTypes.Item(CStr(r("contType"))).Name
                .Cells("contOrg").Value = CStr(r("orgName"))
                .EndEdit()
            End With
        End While
        r.Close()
        grdContracts.EndInit()
    End Sub
    Private Sub SelectContract(sender As Object, e As EventArgs) Handles celldataRowTemplate2Column1.DoubleClick, celldataRowTemplate2Column11.DoubleClick, celldataRowTemplate2Column12.DoubleClick, celldataRowTemplate2Column13.DoubleClick, celldataRowTemplate2Column14.DoubleClick
        wizPrimary.SetNextPage()
    End Sub

    Private Sub wipContracts_PageValidating(sender As System.Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipContracts.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            ' Unlike the client page, this page reports the problem only through ErrorText, not a
            ' separate warning box.
            If grdContracts.SelectedRows.Count = 0 Then
                e.Valid = False
                e.ErrorText = "Укажите договор, по которому проведены реализации"
                e.ErrorIconType = MessageBoxIcon.Warning
                Exit Sub
            Else

                'проверяем, нет ли ранее созданных заказов по данному договору
                For Each f As Form In soldaro.pos.Program.PrimaryWindow.MdiChildren
                    ' An open order window whose current order belongs to the chosen contract
                    ' blocks the wizard, so documents are never built while one of the contract's
                    ' orders is being edited.
                    If TypeOf (f) Is frmOrder Then
                        Dim fo As frmOrder = f
                        If fo.CurrentOrder Is Nothing = False AndAlso
                            fo.CurrentOrder.Contract = CInt(grdContracts.SelectedRows.Item(0).Tag) Then
                            e.Valid = False
                            e.ErrorText = "Перед формированием пакета документов закройте все связанные документы с данным договором."
                            e.ErrorIconType = MessageBoxIcon.Warning
                            Exit Sub
                        End If
                    End If
                Next
                ' The contract is loaded again from its ID. With GetEx defaulting to an empty
                ' string, a contract without the "nodocuments" setting is allowed.
                Dim c As Contract = New Contract(CInt(grdContracts.SelectedRows.Item(0).Tag), Nothing)
                If c.GetEx("nodocuments", "") = "True" Then
                    e.Valid = False
                    e.ErrorText = "Установлен запрет на формирование любых документов по данному договору."
                    e.ErrorIconType = MessageBoxIcon.Warning
                    Exit Sub
                End If
                c_selectedcontract = c
            End If
            ' This line is reached only after the checks pass, so c_selectedcontract is set. The
            ' contract becomes slot 0 of the order filter before the types page is filled.
            c_ordfilter(0) = "[ordContract] = " & c_selectedcontract.ID
            LoadTypes()
        End If
    End Sub
#End Region

#Region "Выбор реализаций"
    ''' <summary>
    ''' Slot 0 holds the contract, slot 1 the exclusion of orders already linked to a chosen type,
    ''' and slots 2 to 4 follow the three check boxes. The start values of slots 3 and 4 match the
    ''' boxes when they are unchecked.
    ''' </summary>
    Private ReadOnly c_ordfilter As String() =
        New String() {
          "",
          "",
          "",
          "[ordLockLevel] = 0",
          "[ordCompleted] is not null"
    }
    ''' <summary>
    ''' Guards the finish handler so the save runs once. It is reset only when the duplicate check
    ''' fails and the user has to change the choice.
    ''' </summary>
    Private c_ignorefinish As Boolean = False

    Private Sub LoadRealisations()
        ' A checked box empties its slot and so widens the list. For example, checking
        ' chkNonCompleted removes "[ordCompleted] is not null", so orders that are not completed
        ' appear too.
        If chkIncluded.Checked Then c_ordfilter(2) = "" Else c_ordfilter(2) = "[ordIncluded] is null"
        If chkNonCompleted.Checked Then c_ordfilter(4) = "" Else c_ordfilter(4) = "[ordCompleted] is not null"
        If chkNotAccepted.Checked Then c_ordfilter(3) = "" Else c_ordfilter(3) = "[ordLockLevel] = 0"
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[shop_Orders] left outer join [dbo].[shop_OrderSums] on [oreOrder] = [ordID] " & mdlSQL.GetFilter(c_ordfilter) & " order by ordDate", False, Nothing)
        grdRealisations.BeginInit()
        grdRealisations.DataRows.Clear()
        While r.Read()

            With grdRealisations.DataRows.AddNew()
                .Tag = r("ordID")
                ' Every loaded order starts checked, so by default the package covers everything
                ' the filters allow.
                .Cells("ordCheck").Value = True
                .Cells("ordID").Value = CInt(r("ordID"))
                .Cells("ordDate").Value = CDate(r("ordDate"))
                If Not IsDBNull(r("ordCompleted")) Then .Cells("ordCompleted").Value = CDate(r("ordCompleted"))
                If Not IsDBNull(r("carGosNumber")) Then .Cells("itmAuto").Value = CStr(r("carGosNumber"))
                ' Orders with no row in the left-joined sums table count as 0.
                .Cells("ordSumm").Value = CDbl(DatabaseServices.IsNull(r("oreSumm"), 0))
                .Cells("ordShop").Value = CStr(r("whShotName"))
                .Cells("ordDevision").Value = CStr(r("otdName"))
                .Cells("ordComment").Value = CStr(r("ordComment"))
                .EndEdit()
            End With
        End While
        r.Close()
        grdRealisations.EndInit()
        RefreshCheckedSumm()
    End Sub

    ''' <summary>
    ''' Adds ordSumm over checked rows only. Rows of 100, 250 and 50 with the middle one unchecked
    ''' give 150.
    ''' </summary>
    Private Sub RefreshCheckedSumm()
        Dim summ As Double = 0
        For Each dr As Xceed.Grid.DataRow In grdRealisations.DataRows
            If CBool(dr.Cells("ordCheck").Value) Then
                summ += dr.Cells("ordSumm").Value
            End If
        Next
        cellCheckSumm.Value = summ
    End Sub

    Private Sub CheckDocument(sender As System.Object, e As System.EventArgs) Handles celldataRowTemplate3Column14.Click
        ' The clicked check cell is flipped through late binding on sender, then the total is
        ' refreshed.
        sender.Value = Not sender.Value
        RefreshCheckedSumm()
    End Sub

#End Region

#Region "Завершение работы"
    Private Sub wipReady_PageValidating(sender As System.Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipReady.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            ' A second forward validation after a successful start does nothing, so the batch
            ' cannot be run twice.
            If c_ignorefinish Then Exit Sub
            c_ignorefinish = True
            'собираем типы документов
            Dim t As String = ""
            ' Builds a comma list of checked type IDs, such as "3,7", for the IN clauses below.
            For Each i As ListViewItem In lstTypes.CheckedItems()
                Dim dt As DocumentType = i.Tag
                t &= If(t = "", "", ",") & dt.ID
            Next
            'собираем реализации
            Dim r As String = ""
            ' Builds a matching comma list of checked order IDs, such as "12,15".
            For Each row As Xceed.Grid.DataRow In grdRealisations.DataRows
                If CBool(row.Cells("ordCheck").Value) Then
                    r &= If(r = "", "", ",") & CInt(row.Tag)
                End If
            Next
            'проверяем, чтобы не было реализаций с определенным типом документов, связанных с договором
            Dim c As Integer = CInt(Program.Session.ExecuteScalar("select count(*) from OrderDocuments inner join OrderDocumentLinks on oddID = odlDocument where oddType in  (" & t & ") and odlOrder in (" & r & ")", False, Nothing))
            If c > 0 Then
                c_ignorefinish = False
                e.Valid = False
                e.ErrorIconType = MessageBoxIcon.Warning
                e.ErrorText = "Нельзя привязывать несколько документов одного типа к реализации"
            Else
                'готовим запрос для сохранения
                Dim sql As New Specialized.StringCollection
                ' One batch. @doc is declared once, then each type adds its document insert,
                ' captures the new ID, and links that ID to the checked orders.
                sql.Add("declare @doc int")

                For Each item As ListViewItem In lstTypes.CheckedItems
                    Dim dt As DocumentType = item.Tag
                    'готовим сохранение документа
                    Dim newDocument As New OrderDocument(c_selectedcontract)
                    With newDocument
                        .Type = dt.ID
                        .Contract = c_selectedcontract.ID
                        sql.Add(.SaveSQL)
                        sql.Add("set @doc = @@identity")
                        ' The link insert selects from Orders limited to the checked IDs, so each
                        ' new document is linked to every checked order.
                        sql.Add("insert into [dbo].[OrderDocumentLinks] ([odlDocument], [odlOrder]) select @doc, ordID from [dbo].[Orders] where ordID in (" & r.ToString & ")")
                    End With
                Next

                If Program.Session.ExecuteCollection(sql, True) Then
                    ' The form closes and pending messages are processed before the documents are
                    ' opened.
                    DialogResult = Windows.Forms.DialogResult.OK
                    Close()
                    Application.DoEvents()

                    ' All IDs are read into a list and the reader is closed before any document is
                    ' built, so no reader stays open while the documents load and show.
                    Dim rdr_doc As SessionReader = Program.Session.ExecuteReader("select oddID from OrderDocuments where oddID in (select oddID from [dbo].[shop_OrderDocumentLinks]  where oddType in  (" & t & ") and ordID in (" & r & "))", False, Nothing)
                    Dim list_of_doc As New List(Of Integer)
                    Do While rdr_doc.Read
                        list_of_doc.Add(CInt(rdr_doc("oddID")))
                    Loop
                    rdr_doc.Close()
                    For Each doc_id As Integer In list_of_doc
                        Dim doc As New OrderDocument(doc_id, Nothing)
                        ' Links are refilled before the document is handed to its type definition
                        ' to display.
                        doc.ReFillLinks()
                        doc.TypeDefinition.Show(doc)
                    Next
                Else
                    ' On failure the session's last exception is shown and the dialog ends with
                    ' Cancel.
                    UI.Error("Ошибка при создании документов: " & Program.Session.LastException.Message, Nothing)
                    DialogResult = Windows.Forms.DialogResult.Cancel
                    Close()
                End If

            End If

        End If
    End Sub
#End Region

#Region "Выбор типов"
    ''' <summary>
    ''' Collects the checked type IDs and notes whether any of them is official. It requires at
    ''' least one type, then sets the exclusion slot and loads the orders.
    ''' </summary>
    Private Sub wipTypes_PageValidating(sender As System.Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipTypes.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            Dim i As String = ""
            Dim b As Boolean = False
            For Each item As ListViewItem In lstTypes.CheckedItems
                i &= If(i = "", "", ",") & item.Tag.ID
                If DirectCast(item.Tag, DocumentType).IsOfficial Then b = True
            Next
            If i = "" Then
                UI.Warning("Укажите типы документов", Nothing)
                e.Valid = False
            Else
                ' Clearing chkIncluded fires its CheckedChanged handler, but that handler reloads
                ' only on the realisations page, so the cleared slot is picked up by the
                ' LoadRealisations call below.
                If b Then
                    ' Official types clear and disable "show included".
                    chkIncluded.Checked = False
                    chkIncluded.Enabled = False
                Else
                    chkIncluded.Enabled = True
                End If
                ' Hides orders already linked to a document of any checked type. With types "2,5",
                ' an order linked to a type-5 document is left out.
                c_ordfilter(1) = "ordID not in (select [odlOrder] from [dbo].[OrderDocumentLinks] inner join [dbo].[OrderDocuments] on [oddID] = [odlDocument] where oddType in (" & i & "))"
                LoadRealisations()
            End If
        End If
    End Sub

    Private Sub wipRealisations_PageValidating(sender As System.Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipRealisations.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            ' At least one checked order is needed to move on; the first one found accepts the
            ' page.
            For Each d As Xceed.Grid.DataRow In grdRealisations.DataRows
                If d.Cells("ordCheck").Value = True Then
                    e.Valid = True
                    Exit Sub
                End If
            Next
            e.Valid = False
            UI.Warning("Не выбрана ниодна реализация для формирования пакета", Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Enter on a client cell advances the wizard the same way a double-click does.
    ''' </summary>
    Private Sub HandleEnter(sender As Object, e As KeyPressEventArgs) Handles celldataRowTemplate1Column1.KeyPress, celldataRowTemplate1Column11.KeyPress, celldataRowTemplate1Column12.KeyPress
        If (e.KeyChar = Chr(13)) Then
            e.Handled = True
            wizPrimary.SetNextPage()
        End If
    End Sub
    Private Sub LoadTypes()
        lstTypes.Items.Clear()
        ' The contract's "allownoauth" setting, or the current manager's authority for this
        ' contract, lets types that need authority be offered. Label2 is shown when neither
        ' applies.
        Dim ua As Boolean = c_selectedcontract.GetEx("allownoauth", "False") = "True" 'признак что по всем реализациям по этому договору не нужны доверенности
        If Not ua Then
            ua = soldaro.pos.ManagersService.CurrentManager.HaveAuthorityByContract(c_selectedcontract.ID, Date.MinValue)
        End If
        Label2.Visible = Not ua
        ' A type is listed only if it can be multiplied, the user's right for it equals "create",
        ' and it can be created for this contract. The list is sorted by ShowIndex, then Name.
        For Each dt As DocumentType In From dt1 As DocumentType In Program.DocumentTypes Where dt1.CanMultiply And soldaro.pos.Rights.GetRight("doc_acccess_" & dt1.ID) = "create" And dt1.CanCreate(c_selectedcontract) Order By dt1.ShowIndex, dt1.Name
            ' Types needing authority are listed only with authority or with the "doc_withoutauth"
            ' right.
            If dt.NeedAuthority = False Or ua Or soldaro.pos.Rights.GetRight("doc_withoutauth") = "True" Then
                With lstTypes.Items.Add(dt.Name)
                    .Tag = dt
                End With
            End If
        Next
    End Sub
#End Region

#Region "Фильтры выборки"
    ''' <summary>
    ''' One handler serves all three filter boxes. It reloads only while the realisations page is
    ''' shown.
    ''' </summary>
    Private Sub chkNotAccepted_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkNotAccepted.CheckedChanged, chkNonCompleted.CheckedChanged, chkIncluded.CheckedChanged
        If wizPrimary.SelectedPage Is wipRealisations Then LoadRealisations()
    End Sub

    Private Sub lnkInverse_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkInverse.LinkClicked
        ' Inverts the check on the selected rows only, then updates the total.
        For Each dr As Xceed.Grid.DataRow In grdRealisations.SelectedRows
            dr.Cells("ordCheck").Value = Not dr.Cells("ordCheck").Value
        Next
        RefreshCheckedSumm()
    End Sub
#End Region
End Class
