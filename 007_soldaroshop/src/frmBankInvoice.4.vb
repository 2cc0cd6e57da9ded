' Manages a grid of recognised bank statement entries, where each grid row's Tag holds a
' RecogniseItem, and turns those entries into BankIO documents. Users can assign, create or clear
' a contract for a row, register the counterparty as a client, or change the projected document
' type through popups and context menus. Paint handlers draw orange-red bars on rows that need
' attention. Each popup's Tag carries its source row (for ctxIOType, the cell) from the opening
' handler to the later button handlers, so a popup must be opened through its show handler before
' its buttons act. BankIOFromEntry does the conversion, and it is used for previewing, for batch
' creation and for looking up documents that already exist.
Imports Xceed.Grid
Imports DevExpress.Data
Imports Janus.Windows
Imports Xceed.Editors
Imports System.Collections.Specialized
Imports lordetra.ui

Partial Public Class frmBankInvoice
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Left click opens the contract variants popup. The point is moved to the cell's left edge and
    ''' the row's bottom edge. Example: cursor (500,300), e.X=20, e.Y=5, row height 18 gives X=480
    ''' and Y=300-(5-18)=313.
    ''' </summary>
    Private Sub ShowVariants(ByVal sender As Object, ByVal e As MouseEventArgs) Handles celldataRowTemplate1Column19.MouseUp
        If e.Button = MouseButtons.Left Then
            ' Прикидываем координаты
            Dim pnt As Point = Cursor.Position
            pnt.X -= e.X
            pnt.Y -= (e.Y - sender.ParentRow.Height)
            ' BuildLinks, SelectContract, btnCreateContract and btnUnassign all read the row back
            ' from this Tag, so it must be set before BuildLinks and ShowPopup run.
            CType(popVariants, Control).Tag = sender.ParentRow
            Dim ri As RecogniseItem = sender.ParentRow.Tag

            ' Creating a contract needs FoundedClient.ID, so the button stays disabled until a
            ' client is found.
            btnCreateContract.Enabled = ri.FoundedClient IsNot Nothing
            btnUnassign.Enabled = ri.AssignedContract IsNot Nothing

            BuildLinks()
            popVariants.ShowPopup(pnt)
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds grdLinks from the LinkedContracts of the item whose row is stored in the popup's
    ''' Tag. Each new row's Tag keeps its ContractData so SelectContract can assign it on double
    ''' click.
    ''' </summary>
    Private Sub BuildLinks()
        Dim f As RecogniseItem = CType(popVariants, Control).Tag.Tag
        grdLinks.DataRows.Clear()
        For Each li In f.LinkedContracts
            Dim r As DataRow = grdLinks.DataRows.AddNew()
            CType(r, Object).Tag = li
            ' When the contract has no inbound number, its numeric ID is shown as the title
            ' instead.
            r.Cells("contTitle").Value = If(li.Contract.InNumber = "", CStr(li.Contract.ID), li.Contract.InNumber)
            r.Cells("contDesc").Value = li.Contract.Title
            ' A zero rating is left blank rather than shown as 0; the balance below gets the same
            ' treatment.
            If li.Raiting <> 0 Then r.Cells("contRate").Value = li.Raiting
            r.Cells("contInNumber").Value = li.Contract.InNumber
            Dim ct As ContractType = Program.ContractTypes(CStr(li.Contract.Type))
            r.Cells("contType").Value = ct.Name
            ' A Client is built from the contract's Getter ID only to read the name shown in the
            ' row.
            Dim cl As New Client(li.Contract.Getter, Nothing)
            r.Cells("contGetter").Value = cl.Name
            If li.Balance <> 0 Then
                With r.Cells("contBalance")
                    .Value = li.Balance
                    ' Negative balances are highlighted in orange-red.
                    If .Value < 0 Then .ForeColor = Drawing.Color.OrangeRed
                End With
            End If
            ' Commits the new row to the grid after all cells are filled.
            r.EndEdit()
        Next
    End Sub

    ''' <summary>
    ''' Double click on any cell of a links row assigns that row's contract to the entry. The flag
    ''' is marked manual, the entry row is redrawn and the popup closes.
    ''' </summary>
    Private Sub SelectContract(ByVal sender As Object, ByVal e As EventArgs) _
            Handles celldataRowTemplate3Column14.DoubleClick, celldataRowTemplate3Column11.DoubleClick, celldataRowTemplate3Column12.DoubleClick, celldataRowTemplate3Column13.DoubleClick, celldataRowTemplate3Column15.DoubleClick, celldataRowTemplate3Column1.DoubleClick
        Dim c As ContractData = sender.ParentRow.Tag
        Dim r As DataRow = CType(popVariants, Control).Tag
        Dim ri As RecogniseItem = CType(r, GridElement).Tag
        ri.AssignedContract = c
        ' Every manual contract change in this form sets this flag: selecting, picking any
        ' contract, creating a contract and unassigning.
        ri.ManualReAssigned = True
        DrawRow(r)
        popVariants.HidePopup()
    End Sub


    ''' <summary>
    ''' Right click opens the entry context menu at the row's bottom edge, using the same offset
    ''' arithmetic as ShowVariants. ctxIn.Tag keeps the row for the menu handlers.
    ''' </summary>
    Private Sub ShowContext(ByVal sender As Object, ByVal e As MouseEventArgs) Handles celldataRowTemplate1Column13.MouseUp, celldataRowTemplate1Column15.MouseUp, celldataRowTemplate1Column111.MouseUp
        If e.Button = MouseButtons.Right Then
            ' Прикидываем координаты
            Dim pnt As Point = Cursor.Position
            pnt.X -= e.X
            pnt.Y -= (e.Y - sender.ParentRow.Height)
            With ctxIn
                .Tag = sender.ParentRow
                .Show(pnt)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Contract-based commands need an assigned contract, and registration is offered only while no
    ''' client has been found.
    ''' </summary>
    Private Sub ctxIn_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxIn.Opening
        Dim ri As RecogniseItem = ctxIn.Tag.Tag
        btnShowRealisations.Enabled = ri.AssignedContract IsNot Nothing
        btnFinanceByCont.Enabled = ri.AssignedContract IsNot Nothing
        btnRegisterNew.Enabled = ri.FoundedClient Is Nothing
    End Sub

    ''' <summary>
    ''' Builds an unsaved BankIO (ID 0) from a recognised entry, or returns Nothing when an outgoing
    ''' payment's account is not one of ours. The contract is copied only when the projected type
    ''' needs one and a contract is assigned.
    ''' </summary>
    Private Function BankIOFromEntry(ByVal bi As RecogniseItem) As BankIO
        Dim bio As BankIO = New BankIO(0, Nothing)
        With bio
            .Type = bi.ProjectedType.ID
            If bi.ProjectedType.NeedContract Then
                If bi.AssignedContract IsNot Nothing Then
                    .Contract = bi.AssignedContract.Contract.ID
                End If
            End If
            .InNumber = bi.BankItem.ID
            .Date = bi.BankItem.PayDate
            .BankDate = bi.BankItem.BankDate
            ' Incoming payment: our account is found by the destination account number. If that
            ' misses, the destination title is scanned for the first local account number it
            ' contains. With no match, RS is left unset.
            If bi.IsInput Then
                ' CASH INPUT
                ' Определяем рассчетный счет
                If c_localrs.Contains(bi.BankItem.DestinationRS) Then
                    .RS = c_localrs(bi.BankItem.DestinationRS).ID
                Else
                    Dim ors As OrganisationRS
                    For Each ors In c_localrs
                        If InStr(bi.BankItem.DestinationTitle, ors.Number) > 0 Then
                            .RS = ors.ID
                            Exit For
                        End If
                    Next
                End If
                .SetEx("cb_src", bi.BankItem.PayerTitle)
                .SetEx("cb_inn", bi.BankItem.PayerINN)
                .SetEx("cb_kpp", bi.BankItem.PayerKPP)
                .SetEx("cb_rs", bi.BankItem.PayerRS)
                .SetEx("cb_bank", bi.BankItem.PayerBank)
                .SetEx("cb_bik", bi.BankItem.PayerBIK)
                .SetEx("cb_bankkorr", bi.BankItem.PayerBankKS)
                .Summ = bi.BankItem.PaySumm
                ' The native counterparty text is payer title plus INN, cut to its first 500
                ' characters.
                .CBNative = Mid(bi.BankItem.PayerTitle & " " & bi.BankItem.PayerINN, 1, 500)
            Else
                ' CASH OUTPUT
                ' Определяем наш расчетный счет
                If c_localrs.Contains(bi.BankItem.PayerRS) Then
                    .RS = c_localrs(bi.BankItem.PayerRS).ID
                    .SetEx("cb_src", bi.BankItem.DestinationTitle)
                    .SetEx("cb_inn", bi.BankItem.DestinationINN)
                    .SetEx("cb_kpp", bi.BankItem.DestinationKPP)
                    ' Outgoing sums are negated, so outflows are stored as negative amounts.
                    .Summ = -bi.BankItem.PaySumm
                    .CBNative = Mid(bi.BankItem.DestinationTitle & " " & bi.BankItem.DestinationINN, 1, 500)
                Else
                    UI.Error(String.Format("Рассчетный счет №<b>{0}</b> не найден среди счетов вашего предприятия.{1}" & _
                                           "Зарегистрируйте его и повторите загрузку.{2}" & _
                                           "Если счет не является счетом предприятия - обратиесь к разработчику.", bi.BankItem.PayerRS, vbCrLf, vbCrLf), Me)
                    ' Callers check for Nothing, so a missing account only skips that entry after
                    ' the error is shown.
                    Return Nothing
                End If
            End If
            .Description = bi.BankItem.PayDescription
            .SetEx("cb_iscb", "True")
            ' The entry's own extra values are copied after the fixed cb_ keys.
            For Each s As String In bi.Ex.AllKeys
                .SetEx(s, bi.Ex(s))
            Next
        End With
        Return bio
    End Function

    ''' <summary>
    ''' Builds the document from the context-menu row and opens it. Nothing is opened when the
    ''' account lookup failed.
    ''' </summary>
    Private Sub btnDocumentProject_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDocumentProject.Click
        Dim ri As RecogniseItem = ctxIn.Tag.Tag
        Dim bio As BankIO = BankIOFromEntry(ri)
        If bio IsNot Nothing Then bio.OpenMe()
    End Sub

    ''' <summary>
    ''' Double click on the status cell opens the general contract picker. The picked contract is
    ''' wrapped in a ContractData with no rating or balance. Cancelling leaves the entry unchanged.
    ''' </summary>
    Private Sub SelectContractAny(ByVal sender As Object, ByVal e As EventArgs) _
            Handles celldataRowTemplate1Column15.DoubleClick
        Dim sc As Contract = New frmSelectContract().SelectContract()
        Dim ri As RecogniseItem = sender.ParentRow.Tag
        If sc IsNot Nothing Then
            Dim cd As New ContractData() With {.Contract = sc}
            ri.AssignedContract = cd
            ri.ManualReAssigned = True
            DrawRow(sender.ParentRow)
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, every entry that is not excluded is converted. It is saved only when
    ''' conversion succeeded and GetCRCCount returns zero. It is accepted as well only when the
    ''' clicked item is btnWithComplete and the save succeeded. Afterwards the form closes and the
    ''' bank journal opens.
    ''' </summary>
    Private Sub btnCreateItems_DropDownItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) _
            Handles btnCreateItems.DropDownItemClicked
        If UI.Question("Вы действительно хотите создать документы?", Nothing) Then
            With prgCreating
                .Value = 0
                .Maximum = c_results.Count()
                .Visible = True
            End With
            For Each ri As RecogniseItem In c_results
                prgCreating.Value += 1
                ' Lets the progress bar repaint between entries during the long loop.
                Application.DoEvents()
                If Not ri.Exclude Then
                    Dim bio As BankIO = BankIOFromEntry(ri)
                    If bio IsNot Nothing AndAlso bio.GetCRCCount() = 0 Then
                        If bio.Save(Nothing) Then
                            If e.ClickedItem Is btnWithComplete Then
                                bio.Accept(False)
                            End If
                        End If
                    End If
                End If
            Next
            prgCreating.Visible = False
            Close()
            Dim jrn As New frmBankIOJournal()
            jrn.MdiParent = soldaro.pos.Program.PrimaryWindow
            jrn.Show()
        End If
    End Sub

    ''' <summary>
    ''' Acts only on cells showing "Да". The document is rebuilt to compute its CRC, then the BankIO
    ''' constructed from that CRC is opened.
    ''' </summary>
    Private Sub ShowRecord(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate1Column112.DoubleClick
        If sender.Value = "Да" Then
            Dim ri As RecogniseItem = sender.ParentRow.Tag
            Dim bio1 As BankIO = BankIOFromEntry(ri)
            If bio1 IsNot Nothing Then
                Dim bio2 As New BankIO(bio1.CRC, Nothing)
                bio2.OpenMe()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works only for incoming entries and opens the orders journal filtered to the assigned
    ''' contract's ID.
    ''' </summary>
    Private Sub btnShowRealisations_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnShowRealisations.Click
        Dim ri As RecogniseItem = ctxIn.Tag.Tag
        If ri.IsInput Then
            Dim jrn As New frmOrdersJournal
            With jrn
                .ClearFilters()
                .SetCondition("ordContract = " & ri.AssignedContract.Contract.ID)
                .MdiParent = soldaro.pos.Program.PrimaryWindow
                .Show()
                .Activate()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Opens the assigned contract's details with its movements shown.
    ''' </summary>
    Private Sub btnFinanceByCont_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFinanceByCont.Click
        Dim ri As RecogniseItem = ctxIn.Tag.Tag
        Dim cc As New frmContractDetails()
        With cc
            .ShowMovings(ri.AssignedContract.Contract)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Prefills a new client of the chosen type from the payer (incoming) or the destination
    ''' (outgoing). It is linked to the entry only when the type's edit dialog returns True.
    ''' </summary>
    Private Sub btnRegisterNew_DropDownItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles btnRegisterNew.DropDownItemClicked
        Dim clType As ClientType = CType(e.ClickedItem.Tag, ClientType)
        Dim ri As RecogniseItem = ctxIn.Tag.Tag
        Dim c As New Client(0, Nothing) With {.Type = clType.ID}
        With ri
            If .IsInput Then
                c.INN = .BankItem.PayerINN
                c.KPP = .BankItem.PayerKPP
                c.Name = .BankItem.PayerTitle
                c.FullName = c.Name
            Else
                c.INN = .BankItem.DestinationINN
                c.KPP = .BankItem.DestinationKPP
                c.Name = .BankItem.DestinationTitle
                c.FullName = c.Name
            End If
        End With
        If clType.EditClient(c) Then
            ri.FoundedClient = c
        End If
    End Sub

    ''' <summary>
    ''' Alerts when contract assignment disagrees with the type's need. A type that needs a contract
    ''' with none assigned, or a type that needs none with one assigned, gets a 3-pixel bar 5 pixels
    ''' from the cell's right edge.
    ''' </summary>
    Private Sub DrawStatus(ByVal sender As Object, ByVal e As GridPaintEventArgs) Handles celldataRowTemplate1Column15.Paint
        Dim gfx As Graphics = e.Graphics
        Dim ri As RecogniseItem = sender.ParentRow.Tag
        Dim alert As Boolean = False
        If ri.AssignedContract IsNot Nothing Then
            If ri.ProjectedType.NeedContract Then
                alert = False
            Else
                alert = True
            End If
        Else
            If ri.ProjectedType.NeedContract Then
                alert = True
            Else
                alert = False
            End If
        End If
        If alert Then
            Dim c As Cell = CType(sender, Cell)
            gfx.FillRectangle(Brushes.OrangeRed, c.Bounds.Width - 5, 1, 3, sender.ParentRow.Height - 3)
        End If
    End Sub


    ''' <summary>
    ''' Right click on the type cell opens the type menu. The Tag holds the cell itself, not the
    ''' row, so the click handler goes through ParentRow.
    ''' </summary>
    Private Sub ShowTypeContext(ByVal sender As Object, ByVal e As MouseEventArgs) Handles celldataRowTemplate1Column18.MouseUp
        If e.Button = MouseButtons.Right Then
            ' Прикидываем координаты
            Dim pnt As Point = Cursor.Position
            pnt.X -= e.X
            pnt.Y -= (e.Y - sender.ParentRow.Height)
            With ctxIOType
                .Tag = sender
                .Show(pnt)
            End With
        End If
    End Sub
    ''' <summary>
    ''' Each menu item's Tag is a FinanceDocumentType, and it becomes the entry's projected type
    ''' before the row is redrawn.
    ''' </summary>
    Private Sub ctxIOType_ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles ctxIOType.ItemClicked
        Dim ri As RecogniseItem = ctxIOType.Tag.ParentRow.Tag
        Dim ft As FinanceDocumentType = CType(e.ClickedItem.Tag, FinanceDocumentType)
        ri.ProjectedType = ft
        DrawRow(ctxIOType.Tag.ParentRow)
    End Sub


    ''' <summary>
    ''' Draws a 1-pixel left bar when no client was found for the entry.
    ''' </summary>
    Private Sub DrawClienAlert(ByVal sender As Object, ByVal e As GridPaintEventArgs) Handles celldataRowTemplate1Column16.Paint
        Dim gfx As Graphics = e.Graphics
        Dim ri As RecogniseItem = sender.ParentRow.Tag
        Dim alert As Boolean = False
        If ri.FoundedClient Is Nothing Then alert = True

        If alert Then
            gfx.FillRectangle(Brushes.OrangeRed, 1, 1, 1, sender.ParentRow.Height - 3)
        End If
    End Sub
    ''' <summary>
    ''' Draws the bar when a client was found but its KPP differs from the value shown in this cell.
    ''' </summary>
    Private Sub DrawAlertKPP(ByVal sender As Object, ByVal e As GridPaintEventArgs) Handles celldataRowTemplate1Column17.Paint
        Dim gfx As Graphics = e.Graphics
        Dim ri As RecogniseItem = sender.ParentRow.Tag
        Dim alert As Boolean = False
        If ri.FoundedClient IsNot Nothing Then
            If ri.FoundedClient.KPP <> sender.Value Then alert = True
        End If

        If alert Then
            gfx.FillRectangle(Brushes.OrangeRed, 1, 1, 1, sender.ParentRow.Height - 3)
        End If
    End Sub

    ''' <summary>
    ''' Opens the found client for editing; with no client, the double click does nothing.
    ''' </summary>
    Private Sub OpenFoundedClient(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate1Column16.DoubleClick
        Dim ri As RecogniseItem = sender.ParentRow.Tag
        If ri.FoundedClient IsNot Nothing Then
            ri.FoundedClient.Edit()
        End If
    End Sub

    ''' <summary>
    ''' Creates a contract of the chosen type for the found client. The popup is hidden before the
    ''' config dialog opens. On success the contract is added to the linked list, assigned as a
    ''' manual choice and the row is redrawn.
    ''' </summary>
    Private Sub btnCreateContract_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles btnCreateContract.DropDownItemClicked
        Dim ct As ContractType = CType(e.ClickedItem.Tag, ContractType)
        Dim r As DataRow = CType(popVariants, Control).Tag
        Dim ri As RecogniseItem = CType(r, GridElement).Tag
        Dim c As New Contract(0, Nothing) With {.Type = ct.ID, .Client = ri.FoundedClient.ID}
        popVariants.HidePopup()
        If ct.Config(Nothing, c) Then
            Dim cd As New ContractData() With {.Contract = c}
            ri.LinkedContracts.Add(cd)
            ri.AssignedContract = cd
            ri.ManualReAssigned = True
            DrawRow(r)
        End If
    End Sub
    ''' <summary>
    ''' Incoming entries hide invoice and manual-realisation contract types, and outgoing entries
    ''' show only invoice types. Any type for which the user's right is not "Create" is hidden as
    ''' well.
    ''' </summary>
    Private Sub btnCreateContract_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateContract.DropDownOpening
        Dim r As DataRow = CType(popVariants, Control).Tag
        Dim ri As RecogniseItem = CType(r, GridElement).Tag
        For Each tsi As ToolStripMenuItem In btnCreateContract.DropDownItems
            Dim ct As ContractType = CType(tsi.Tag, ContractType)
            If ri.IsInput Then
                tsi.Visible = Not (ct.ContractApplication = ContractType.ContractApplications.caInvoices Or ct.ContractApplication = ContractType.ContractApplications.caRealisationManual)
            Else
                tsi.Visible = (ct.ContractApplication = ContractType.ContractApplications.caInvoices)
            End If
            If soldaro.pos.Rights.GetRight("contract_" & ct.ID) <> "Create" Then tsi.Visible = False
        Next
    End Sub

    ''' <summary>
    ''' Clears the assigned contract, but marks it manual so the cleared state is recorded as a user
    ''' choice.
    ''' </summary>
    Private Sub btnUnassign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnassign.Click
        Dim r As DataRow = CType(popVariants, Control).Tag
        Dim ri As RecogniseItem = CType(r, GridElement).Tag
        ri.AssignedContract = Nothing
        ri.ManualReAssigned = True
        DrawRow(r)
        popVariants.HidePopup()

    End Sub

    ''' <summary>
    ''' Reads every BankIO record, recomputes its CRC through the BankIO constructor and runs one
    ''' update per record as a single collection. Failures are reported from the session's last
    ''' exception.
    ''' </summary>
    Private Sub btnRecalcCRC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRecalcCRC.Click
        Dim scripts As New System.Collections.Specialized.StringCollection
        Program.Session.ExecuteReader("select * from bankIO", Sub(dr)
                                                                  Dim bio As New BankIO(CType(dr.Values, SessionReader))
                                                                  scripts.Add(String.Format("update BankIO set bioCRC = '{0}' where bioID = {1}", bio.CRC, bio.ID))
                                                              End Sub, 60)
        If scripts.Count > 0 Then
            If Not Program.Session.ExecuteCollection(scripts, False) Then
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End If
    End Sub

    Private Sub newFile_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles newFile.Changed

    End Sub

    Partial Public Class RecogniseItem
        ''' <summary>
        ''' Parsed bank statement entry that supplies every payer, destination, date and sum field
        ''' used in this form.
        ''' </summary>
        Public BankItem As ClientBank.BankItem
    End Class
End Class
