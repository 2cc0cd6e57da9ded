' Fills the form's toolbar menus from name-sorted lists at load, caches local settlement accounts,
' and imports a bank statement into recognised items. The user picks a client bank in the
' quick-import drop-down, every finance document type prepares its detectors, the bank reads the
' statement, and LoadImportResult processes it. Each movement is classed as incoming or outgoing,
' gets a projected document type from GetProjectedType, has its client or vendor recognised, and
' is converted to a BankIO. Results gather in c_results, and LoadItems runs only if every
' conversion succeeded.
Option Explicit On

Imports soldaro.services
Imports lordetra.ui
Imports Xceed.Grid

Partial Public Class frmBankInvoice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds c_localrs from scratch, keying each account by its Number; the reader is closed in
    ''' Finally even if building an OrganisationRS throws.
    ''' </summary>
    Private Sub LoadLocalRS()
        Dim dr As SessionReader = Session.ExecuteReader("select * from [dbo].[OrganisationRS]", False, Nothing)
        c_localrs.Clear()
        Try
            While dr.Read
                Dim orgrs As OrganisationRS = New OrganisationRS(dr)
                c_localrs.Add(orgrs, orgrs.Number)
            End While
        Finally
            dr.Close()
        End Try
    End Sub

    Private Sub BuildClientBanks()
        ' Each menu item's Tag holds its ClientBank, which the drop-down click handler reads back.
        For Each cb As ClientBank In (From cbex As ClientBank In ClientBankModule.ClientBanks Order By cbex.Name)
            With btnQuickImport.DropDownItems.Add(cb.Name)
                .Image = cb.Icon
                .Tag = cb
            End With
        Next
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub BuilsClientTypes()
        For Each fti As ClientType In (From cti As ClientType In ClientTypes Order By cti.Name)
            btnRegisterNew.DropDownItems.Add(New ToolStripMenuItem(fti.Name) With {.Tag = fti})
        Next
    End Sub

    Private Sub BildFinTypes()
        For Each ft As FinanceDocumentType In (From fti As FinanceDocumentType In FinanceDocumentsModule.FinanceDocumentsTypes Order By fti.Name)
            ctxIOType.Items.Add(New ToolStripMenuItem(ft.Name) With {.Tag = ft})
        Next
    End Sub

    Private Sub BuildContractTypes()
        For Each ct As ContractType In (From cti As ContractType In ContractTypes Order By cti.Name)
            btnCreateContract.DropDownItems.Add(New ToolStripMenuItem(ct.Name) With {.Tag = ct})
        Next
    End Sub

    Private Sub frmBankInvoice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The checksum recalculation button is shown only for the "sa" login.
        If Session.CurrentLogin.Login = "sa" Then btnRecalcCRC.Visible = True

        ' классы клиентов по расчетным счетам'
        BuildClientBanks()

        ' локальные р/сч'
        LoadLocalRS()

        ' типы клиентов
        BuilsClientTypes()

        ' типы платежных документов
        BildFinTypes()

        BuildContractTypes()

        ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmIn")
    End Sub

    Public Sub LoadImportResult(res As ClientBank.ImportResult)
        ' An account that is still new is not registered, so the import stops here, before the
        ' previous results are cleared.
        Dim rs_res As OrganisationRS = New OrganisationRS(res.RS, Nothing)
        If rs_res.IsNew Then
            UI.Warning("Данная выписка сформирована по счету №" & res.RS & ", который еще не загегистрирован.", Nothing)
            Return
        End If

        c_results.Clear()
        With prgImport
            .Value = 0
            .Maximum = res.Items.Count
            .Visible = True
        End With

        ' One settings collection is shared by every item and indexed by type ID inside
        ' GetProjectedType.
        Dim settings As New DatabaseServices.DynamicDatabaseCollection(4)

        Dim alternateINN As List(Of BankClientFilterINN) = BankClientFilterINN.GetFilters()

        Dim allConverted As Boolean = True
        For Each bi As ClientBank.BankItem In res.Items
            prgImport.Value += 1
            Application.DoEvents()

            Dim ri As New RecogniseItem

            ' Filters apply in list order to values that may already be replaced, so they chain:
            ' if one maps X to Y and a later one maps Y to Z, a payer INN of X ends as Z.
            For Each f In alternateINN
                If bi.PayerINN = f.SrcINN Then
                    ' плательщик по выписки и клиент нашей базы'
                    bi.PayerINN = f.DestINN
                End If
                If bi.DestinationINN = f.SrcINN Then
                    ' плписатель по выписки и клиент нашей базы'
                    bi.DestinationINN = f.DestINN
                End If
            Next

            ri.BankItem = bi

            ' A movement is incoming when the statement's account equals the destination account
            ' or appears anywhere in the destination title.
            If res.RS = ri.BankItem.DestinationRS Or InStr(ri.BankItem.DestinationTitle, res.RS) > 0 Then
                ' входящщий платеж'
                ri.IsInput = True

                ri.ProjectedType = GetProjectedType(ri, settings)

                If ri.ProjectedType Is Nothing Then ri.ProjectedType = FinanceDocumentsModule.FinanceDocumentsTypes(CStr(IODT.Incoming))

                If ri.FoundedClient Is Nothing Then
                    ' Client recognition runs only when no client was found yet, the type has an
                    ' internal detector, and that detector rejects the item.
                    If ri.ProjectedType.InternalDetector = True AndAlso ri.ProjectedType.Detect(ri) = False Then
                        ' не платежное поручение. надо распознать НП и ее клиента'
                        RecognizeClient(ri)
                    End If
                End If

                If ri.ProjectedType.NeedContract = False Then
                    ri.AssignedContract = Nothing
                End If

                c_results.Add(ri)

                Dim io As BankIO = BankIOFromEntry(ri)

                ' A failed conversion stops the loop, leaving later movements unprocessed and
                ' skipping LoadItems, though the create button is still shown.
                If io Is Nothing Then
                    allConverted = False
                    Exit For
                ElseIf io.GetCRCCount > 0 Then
                    ' Items whose BankIO already has checksum matches are marked Exclude.
                    ri.Exclude = True
                End If
            Else
                ' исходящий платеж'
                ri.ProjectedType = GetProjectedType(ri, settings)

                If ri.ProjectedType Is Nothing Then ri.ProjectedType = FinanceDocumentsModule.FinanceDocumentsTypes(CStr(IODT.OutboundOutsideSalary))

                ' ищем подходящего клиента для этого поручеия'
                RecognizeVendor(ri)

                ' Outgoing movements with a zero sum are neither kept nor converted.
                If ri.BankItem.PaySumm <> 0 Then
                    c_results.Add(ri)

                    Dim io As BankIO = BankIOFromEntry(ri)

                    If io Is Nothing Then
                        allConverted = False
                        Exit For
                    Else
                        If io.GetCRCCount > 0 Then ri.Exclude = True
                    End If
                End If

            End If


        Next
        prgImport.Visible = False

        If allConverted Then LoadItems()


        btnCreateItems.Visible = True
    End Sub

    Private Sub btnQuickImport_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles btnQuickImport.DropDownItemClicked
        btnQuickImport.HideDropDown()
        Application.DoEvents()

        Dim cb As ClientBank = CType(e.ClickedItem.Tag, ClientBank)

        If grdItems.DataRows.Count > 0 Then
            If UI.Question("Документ не пуст. Если продолжить то документ будет очищен перед загрузкой. Продолжить?", Nothing) = False Then Return
        End If


        ' If any type fails to prepare, the import is abandoned before the statement file is read.
        For Each fdt As FinanceDocumentType In FinanceDocumentsModule.FinanceDocumentsTypes
            Try
                fdt.PrepareDetectors()
            Catch ex As Exception
                UI.Error("Не удалось провести подготовку для распознавания выписок по типу - " & fdt.Name, Nothing)
                Return
            End Try
        Next

        ' читаем выписки из файла'
        Dim res As ClientBank.ImportResult = cb.Import
        ' A Nothing result ends the import with no message.
        If res Is Nothing Then Return

        If res.Items.Count = 0 Then
            UI.Error("Файл выписки не содержит движений по расчетному счету или они не были распознаны", Nothing)
            Return
        End If

        LoadImportResult(res)

    End Sub


    ''' <summary>
    ''' Picks the type with the highest IsThis ratio strictly above zero, and ties keep the earlier
    ''' type. Ratios 0.4, 0.7, 0.7 select the second type with ratio 0.7. If all ratios are zero, it
    ''' returns Nothing, ProjectedTypeRatio is left unchanged, and the caller falls back to a
    ''' default type.
    ''' </summary>
    Private Function GetProjectedType(ri As RecogniseItem, settings As DatabaseServices.DynamicDatabaseCollection) As FinanceDocumentType
        Dim ratio As Double = 0
        Dim result As FinanceDocumentType = Nothing
        For Each fdt As FinanceDocumentType In FinanceDocumentsModule.FinanceDocumentsTypes
            Dim r As Double = fdt.IsThis(ri, settings(CStr(fdt.ID)).Ex)
            If r > ratio Then
                ri.ProjectedTypeRatio = r
                ratio = r
                result = fdt
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Swaps the two strings in place through ByRef, using a temporary.
    ''' </summary>
    Private Sub Swith(ByRef left As String, ByRef right As String)
        Dim temp As String = left
        left = right
        right = temp
    End Sub
End Class
