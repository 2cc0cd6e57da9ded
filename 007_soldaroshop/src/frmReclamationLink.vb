Imports soldaro.services
Imports lordetra.ui
Imports System.Text, System.Data.SqlClient

Public Class frmReclamationLink

    ''' <summary>
    ''' Reclamation being linked. MakeLink sets it before anything else runs, and every later method
    ''' reads it, so LoadDocs and the link routines assume MakeLink was called first.
    ''' </summary>
    Private c_rec As Reclamations

    ''' <summary>
    ''' Запуск формы для рекламации
    ''' </summary>
    ''' <remarks>автоматическая связь с приходами или заявками, после сохранения</remarks>
    Public Function MakeLink(ByVal rec As Reclamations) As Boolean
        ' Must be assigned before LoadDocs, because the query there is built from the
        ' reclamation's Devision and Code.
        c_rec = rec
        LoadDocs()

        ' Gives True only when one of the link routines executes its batch and sets DialogResult
        ' to OK. Closing the form any other way gives False.
        Return ShowDialog(UI.PrimaryWindow) = DialogResult.OK
    End Function


    ''' <summary>
    ''' Дополнительный фильтр
    ''' </summary>
    Public Property ExtendFilter As String = ""

    ''' <summary>
    ''' The condition is appended verbatim right after the reclamation code inside the entry
    ''' subquery of LoadDocs, so it must start with a valid SQL continuation such as an "and"
    ''' clause. It only takes effect on the next LoadDocs, so set it before MakeLink.
    ''' </summary>
    Public Sub SetCondition(ByVal cond As String)
        Me.ExtendFilter = cond
    End Sub


    ''' <summary>
    ''' Загрузка списка приходов
    ''' </summary>
    Private Sub LoadDocs()
        Dim rw As soldaro.services.SessionReader, ddr As Xceed.Grid.DataRow
        ' The division's warehouse is used twice: in the default warehouse condition and in the
        ' grey-out test for each row.
        Dim dev As New Devision(c_rec.Devision)
        ' Four conditions are handed to mdlSQL.GetFilter: the division's warehouse, documents
        ' holding an entry with the reclamation code (narrowed by ExtendFilter), document types 0
        ' or 10, and a completion mark. When chkShowAll is checked the first one is blanked, so
        ' documents of other warehouses are also listed.
        Dim ncc As String() = {"wdcWarehouse = " & dev.Warehouse,
                               "wdcID in (select [wdeDocument] from [dbo].[WareDocumentsEntry] where wdeCode = " & c_rec.Code & ExtendFilter & ")",
                               "wdcType in (0, 10)",
                               "wdcCompleted is not null"}

        'условие отображения приходов
        If chkShowAll.Checked Then ncc(0) = ""
        ' Newest documents come first, so the most recent receipt heads the list.
        rw = Session.ExecuteReader("select * from [dbo].[shop_WareIOJournalFull] " & soldaro.services.mdlSQL.GetFilter(ncc) _
                                 & " order by wdcDate desc", False, Nothing)

        ' The grid is cleared because LoadDocs runs again on every checkbox toggle; without this,
        ' rows would be duplicated.
        grdItems.DataRows.Clear()

        'Прверка и заполнение
        While rw.Read
            ddr = grdItems.DataRows.AddNew
            ' The document id kept in Tag is what btnOK_Click reads as the document to link.
            ddr.Tag = rw("wdcID")
            ddr.Cells("itmID").Value = CInt(rw("wdcID"))
            ddr.Cells("itmInNumber").Value = CStr(rw("wdcNumber"))
            ddr.Cells("itmDate").Value = CDate(rw("wdcDate"))

            'Договор
            If Not IsDBNull(rw("wdcContract")) Then
                ddr.Cells("itmCont").Value = CInt(rw("wdcContract"))
                ddr.Cells("itmVendor").Value = CStr(rw("clName"))
            End If

            'Подразделение
            If Not IsDBNull(rw("whName")) Then
                ddr.Cells("itmWH").Value = CStr(rw("whName"))
            End If

            'Проверка документа
            If Not IsDBNull(rw("whID")) Then
                If rw("whID") <> dev.Warehouse Then ddr.ForeColor = Color.DimGray

            Else
                ddr.ForeColor = Color.DimGray
            End If

            ' Commits the new row to the grid before the next record is read.
            ddr.EndEdit()
        End While

        rw.Close()
    End Sub


    ''' <summary>
    ''' Re-queries so the warehouse condition follows the checkbox state.
    ''' </summary>
    Private Sub chkShowAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowAll.CheckedChanged
        LoadDocs()
    End Sub

    ''' <summary>
    ''' Класс результата сопоставления 
    ''' </summary>
    Public Class ApplyResult
        Public VendorGood As Guid = Nothing, Code As String, Name As String, Art As String
        Public Count As Double, Price As Double, Nalog As Double, DocumentEntryID As Integer
    End Class

    ''' <summary>
    ''' Сопоставление по товару
    ''' </summary>
    Private Sub SetbyGood(ByVal out_docid As Integer)
        ' The selected document is loaded, and its "outdocid" extra value decides the scheme. A
        ' value above zero means the document came from an order, so links come from
        ' dbo.return_goodlinks. Otherwise the reclamation code is matched directly against the
        ' document's items.
        Dim n_doc As New WareDocument(out_docid, Nothing)
        Dim ord_doc_id As Integer = n_doc.GetEx("outdocid", 0)
        Dim res As New List(Of ApplyResult)

        If ord_doc_id > 0 Then
            'Сопоставление по заявке

            'Сопоставляем товары из rx.OutDocumentID (здесь коды из иерархии)
            Dim rc_links As SessionReader = Session.ExecuteReader("exec dbo.return_goodlinks " & ord_doc_id & ", " & c_rec.Code, False, Nothing)
            Dim lks As New List(Of SimpleGood.ReturnLink)
            Dim vend As Integer = 0

            ' Each row is one candidate link, carrying a correction factor for count and the
            ' document entry's own count, price and tax.
            While rc_links.Read
                vend = CInt(rc_links.Item("wdcContract"))
                Dim rlk As New SimpleGood.ReturnLink
                With rlk
                    .Mode = CInt(rc_links.Item("tvOrderLinksMode"))
                    .ID = CType(rc_links.Item("vegID"), Guid)
                    .Art = CStr(rc_links.Item("vegArt"))
                    .Code = CStr(rc_links.Item("vegCode"))
                    .Name = CStr(rc_links.Item("vegName"))
                    .CorrectCount = CDbl(rc_links.Item("lnkCorrect"))
                    .CorrectPrice = CDbl(rc_links.Item("lnkPriceCorrect"))
                    .DocEntry = CInt(rc_links.Item("doeID"))
                    .DocCount = CDbl(rc_links.Item("doeCount"))
                    .DocPrice = CDbl(rc_links.Item("doePrice"))
                    .DocNalog = CDbl(rc_links.Item("doeNalog"))
                End With

                lks.Add(rlk)
            End While

            rc_links.Close()

            If lks.Count > 0 Then
                'Проверка сопоставления
                Dim rls_mode As Integer = lks(0).Mode, rls_name As String = lks(0).Code

                ' The mode is taken from the first link. Mode 0 allows exactly one link, so
                ' several links in mode 0 raise an exception.
                If rls_mode = 0 And lks.Count > 1 Then Throw New Exception("Не верное определение множественных сопоставлений для " & rls_name)

                Select Case rls_mode
                    ' Modes 0, 2 and 3 spread the reclamation count over the links in order. Each
                    ' link takes sum_left times CorrectCount, capped at the entry's DocCount.
                    ' Example: count 10; link A with factor 1 and DocCount 6 gets 6, leaving 4;
                    ' link B with factor 1 and DocCount 8 gets 4, leaving 0, and the loop stops.
                    Case 0, 2, 3
                        Dim sum_left As Double = c_rec.Count

                        For Each rx As SimpleGood.ReturnLink In lks
                            Dim lres As New ApplyResult
                            With lres
                                .Code = rx.Code
                                .Art = rx.Art
                                .Name = rx.Name
                                .Count = Math.Round(sum_left * rx.CorrectCount, 2, MidpointRounding.AwayFromZero)

                                ' When the share fits in the entry, the remainder is fully covered
                                ' and is zeroed; this is what ends the loop.
                                If .Count > rx.DocCount Then
                                    .Count = rx.DocCount
                                    'Берем долю на сумму
                                    sum_left -= Math.Round(rx.DocCount / rx.CorrectCount, 2, MidpointRounding.AwayFromZero)
                                Else
                                    sum_left = 0
                                End If

                                .Price = rx.DocPrice
                                .DocumentEntryID = rx.DocEntry
                                .VendorGood = rx.ID
                                .Nalog = rx.DocNalog
                            End With

                            res.Add(lres)

                            If sum_left = 0 Then Exit For
                        Next

                        ' When the links run out before the count is covered, the covered amount
                        ' is reported and the sub returns before building the batch. Nothing is
                        ' written and the dialog stays open.
                        If sum_left > 0 Then
                            'была не достача, даем сообщение
                            UI.Error("Выбранный документ покрывает только " & c_rec.Count - sum_left & " из " & c_rec.Count & " ед., указанных в рекламации.", Nothing)
                            Return
                        End If

                    ' Mode 1 gives every link the full reclamation count times its factor, with no
                    ' cap and no coverage check. Example: count 3 with factor 2 gives 6 on each
                    ' link.
                    Case 1
                        For Each rx As SimpleGood.ReturnLink In lks
                            Dim lres As New ApplyResult
                            With lres
                                .Code = rx.Code
                                .Art = rx.Art
                                .Name = rx.Name
                                .Count = Math.Round(c_rec.Count * rx.CorrectCount, 2, MidpointRounding.AwayFromZero)
                                .Price = rx.DocPrice
                                .DocumentEntryID = rx.DocEntry
                                .VendorGood = rx.ID
                                .Nalog = rx.DocNalog
                            End With

                            res.Add(lres)
                        Next

                End Select

            Else
                ' A document that came from an order but has no links cannot be matched, so this
                ' is raised as an exception.
                Throw New Exception("Нет сопоставления")
            End If

        Else
            'Обычный приход, по коду из рекламации
            Dim dp = 0.0
            ' For a plain receipt, the price is taken from the first item whose code equals the
            ' reclamation code; if no item matches, the price stays 0.
            n_doc.FillItems()

            For Each dx As WareDocumentsEntry In n_doc.Items
                If dx.Code = c_rec.Code Then
                    dp = dx.Price
                    Exit For
                End If
            Next

            ' A single line is built from the reclamation's own code, name and count. It uses
            ' SourceDocument as the entry id, a fixed tax of 20 and no vendor good.
            Dim lres As New ApplyResult
            With lres
                .Code = c_rec.Code
                .Art = c_rec.Art
                .Name = c_rec.Name
                .Count = Math.Round(c_rec.Count, 2, MidpointRounding.AwayFromZero)
                .Price = dp
                .DocumentEntryID = c_rec.SourceDocument
                'Ид товара у поставщика не указываем
                .VendorGood = Nothing
                .Nalog = 20
            End With

            res.Add(lres)

        End If

        'начинаем биндинг res в рекламацию
        'проверка вообще
        If res.Count = 0 Then
            ' Returns before any statement is built, so existing entries stay untouched.
            UI.Error("Не возможно распознать позицию в выбранном документе", Nothing)
            Return
        End If

        ' The batch starts by deleting every current entry of the reclamation, so all of its
        ' entries are rewritten together in one ExecuteCollection call.
        Dim batch As New Collections.Specialized.StringCollection
        batch.Add("delete from [dbo].[ReclamationEntry] where [reeReclamation] = " & c_rec.ID)

        For Each lks As ApplyResult In res
            ' Id 0 gives a new entry. The number, date and id of the selected document are stamped
            ' on every line, whichever scheme produced it.
            Dim rc_ln As New ReclamationEntry(0, Nothing)
            With rc_ln
                .VendorContract = n_doc.Contract
                .Art = lks.Art
                .Code = lks.Code
                .Good = lks.VendorGood
                .Name = lks.Name
                .Count = lks.Count
                .Price = lks.Price
                .Reclamation = c_rec.ID
                .Nalog = lks.Nalog

                Dim doe As New WareDocumentsEntry(lks.DocumentEntryID)
                Dim doc As New WareDocument(doe.Document, Nothing)

                .DocumentNumber = n_doc.ExternalNumber
                .DocumentDate = n_doc.Date
                .Document = n_doc.ID

                batch.Add(.SaveSQL())
            End With
        Next

        'в рекламации изменить договор
        If n_doc.Contract > 0 Then
            ' The contract is copied onto the reclamation only when the document has one, and that
            ' save joins the same batch.
            c_rec.VendorContract = n_doc.Contract
            batch.Add(c_rec.SaveSQL())
        End If

        ' On success, setting DialogResult to OK closes the form and makes MakeLink return True.
        ' On failure, the session's last exception is raised as the inner error.
        If Session.ExecuteCollection(batch, False) Then
            Debug.Print("RECLAMATION LINK OK")
            '//если связали то надо прямолинейно обратно возвращать OK
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            Throw New Exception("Не удалось обновить связи с приходным документом", Session.LastException)
        End If
    End Sub


    ''' <summary>
    ''' Сопоставление по прямой заявке
    ''' </summary>
    Private Sub SetByDirectOrder(ByVal docid As Integer)
        ' Used for services. Only entries whose "directid" extra equals the reclamation's own
        ' "directid" are taken, in item order, until the reclamation count is used up.
        Dim doc As New WareDocument(docid, Nothing)
        doc.FillItems()

        Dim direct_order As String = c_rec.GetEx("directid", "0")
        Dim rest As Double = c_rec.Count
        Dim batch As New Collections.Specialized.StringCollection

        'Начальная очистка, так как будет массовая перезапись
        batch.Add("delete from [dbo].[ReclamationEntry] where [reeReclamation] = " & c_rec.ID)

        For Each dx As WareDocumentsEntry In doc.Items
            ' Entries lacking the value read as "", while the reclamation defaults to "0", so such
            ' entries are passed over in that case.
            If dx.ExGet("directid", "") <> direct_order Then Continue For

            Dim rc_ln As New ReclamationEntry(0, Nothing)

            With rc_ln
                .VendorContract = doc.Contract
                .Art = c_rec.Art
                ' Code and vendor good come from the reclamation's extra values, not from the
                ' document entry.
                .Code = c_rec.GetEx("vegcode", "")
                .Good = New Guid(c_rec.GetEx("vegid", ""))
                .Name = c_rec.Name
                .Nalog = dx.Nalog

                'Выбираем документы по прямой заявке 
                If rest > dx.Count Then
                    rest -= dx.Count
                    .Count = dx.Count
                Else
                    .Count = rest
                    rest = 0
                End If

                .Price = dx.Price
                .Reclamation = c_rec.ID

                'Входящий номер
                .DocumentNumber = doc.ExternalNumber
                .DocumentDate = doc.Date
                .Document = doc.ID

                batch.Add(.SaveSQL())
            End With

            If rest = 0 Then Exit For
        Next

        ' The delete was queued only in the batch, so returning here leaves the stored entries
        ' unchanged.
        If rest > 0 Then
            'была не достача, даем сообщение
            UI.Error("Выбранный документ покрывает только " & c_rec.Count - rest & " из " & c_rec.Count & " ед., указанных в рекламации.", Nothing)
            Return
        End If

        'в рекламации изменить договор
        If doc.Contract > 0 Then
            c_rec.VendorContract = doc.Contract
            batch.Add(c_rec.SaveSQL())
        End If

        If Session.ExecuteCollection(batch, False) Then
            Debug.Print("RECLAMATION LINK OK")
            '//если связали то надо прямолинейно обратно возвращать OK
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            Throw New Exception("Не удалось обновить связи с приходным документом", Session.LastException)
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' A selected row is required, because its Tag supplies the document id.
        If grdItems.SelectedRows.Count = 0 Then
            UI.Error("Укажите документ с которым необходимо связать рекламацию", Nothing)
            Return
        End If

        ' The good type of the reclamation code picks the scheme: goods go to SetbyGood, services
        ' to SetByDirectOrder, and any other type raises an exception.
        Dim vgood As New GoodData(c_rec.Code)
        Dim so_docid As Integer = grdItems.SelectedRows(0).Tag

        Select Case vgood.Type
            Case Is = Good.Types.Good
                SetbyGood(so_docid)
            Case Is = Good.Types.service
                SetByDirectOrder(so_docid)
            Case Else
                Throw New Exception("Для данного вида товаров не определена схема связи с приходами. Обратитесь к администратору.")
        End Select
    End Sub

    ''' <summary>
    ''' Double-clicking any of the listed cells acts exactly like pressing OK on the current
    ''' selection.
    ''' </summary>
    Private Sub SelectDoc(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column11.DoubleClick,
        celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column1.DoubleClick
        btnOK.PerformClick()
    End Sub


End Class
