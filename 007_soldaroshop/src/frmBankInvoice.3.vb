' Matches bank statement lines to contracts and shows the results in a grid. RecognizeVendor
' handles outgoing payments and RecognizeClient handles incoming ones. Each one finds the
' counterparty by INN/KPP, loads that party's candidate contracts, and scores them: first through
' each ContractType, then by looking for contract, order or document numbers in the payment
' description. Each one then fills AssignedContract, ResultContracts and LinkedContracts on the
' RecogniseItem. LoadItems builds one grid row per entry of c_results, storing the item in the
' row's Tag. DrawRow renders a row from that Tag, and the search box hides or shows rows through
' HaveData.
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports soldaro.services

Partial Public Class frmBankInvoice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Treats the item as an outgoing payment, so the recipient's INN/KPP identifies the
    ''' counterparty and the payer's account narrows the contract query.
    ''' </summary>
    Private Sub RecognizeVendor(ByVal i As RecogniseItem)
        Dim RawContractData As Collection
        Dim aContractData As ContractData
        Dim fndMaxContract As ContractData
        Dim countMaxType As Int32
        Dim cDescription As String
        i.IsInput = False
        ' The stored procedure returns a client id, and a positive value means a match. Quotes are
        ' doubled because the values are placed into SQL text.
        Dim r As Int32 = CInt(Program.Session.ExecuteScalar(String.Format("exec clientbank_getclient '{0}', '{1}'", Replace(i.BankItem.DestinationINN, "'", "''"), Replace(i.BankItem.DestinationKPP, "'", "''")), False, Nothing))
        If r > 0 Then
            i.FoundedClient = New Client(r, Nothing)
        End If
        ' Uses the cleaned description for the contract-number checks, while the external-document
        ' checks below search the raw PayDescription.
        cDescription = ClearDescription(i.BankItem.PayDescription)
        RawContractData = New Collection
        Program.Session.ExecuteReader(String.Format("exec [bank_clientbankvendor] '{0}', '{1}', '{2}'", Replace(i.BankItem.DestinationINN, "'", "''"), Replace(i.BankItem.DestinationKPP, "'", "''"), Replace(i.BankItem.PayerRS, "'", "''")), Sub(fdr)
                                                                                                                                                                                    While fdr.Read
                                                                                                                                                                                        Dim fCD = New ContractData(fdr)
                                                                                                                                                                                        ' Contracts are keyed by contract ID, so a row whose
                                                                                                                                                                                        ' ID repeats an earlier row makes Collection.Add
                                                                                                                                                                                        ' raise an error.
                                                                                                                                                                                        RawContractData.Add(fCD, fCD.Contract.ID)
                                                                                                                                                                                    End While
                                                                                                                                                                                End Sub, 60)
        If RawContractData.Count = 0 Then
            'Все контракты  
            For Each ContractDef In From cri As ContractType In Program.ContractTypes Where cri.ContractApplication = ContractType.ContractApplications.caInvoices
                ' With no known contracts, only invoice-type contract definitions get to add or
                ' rate candidates for this item.
                ContractDef.ClientBankRateUnknown(i, RawContractData)
            Next
        ElseIf RawContractData.Count > 0 Then
            'Определение и обработка известных контрактов 
            'Определение, того, используется ли только один вариант
            fndMaxContract = Nothing
            ' Counts the invoice-application contracts; fndMaxContract ends as the last one seen.
            countMaxType = 0
            For Each TempVar In RawContractData
                aContractData = CType(TempVar, ContractData)
                If aContractData.Contract.GetDefinition.ContractApplication = ContractType.ContractApplications.caInvoices Then
                    fndMaxContract = aContractData
                    countMaxType = countMaxType + 1
                End If
            Next
            ' A single invoice contract among the candidates gets a 0.5 bonus, which is enough to
            ' pass the Raiting > 0 filter below with no other evidence.
            If countMaxType = 1 Then fndMaxContract.Raiting += 0.5

            For Each TempVar In RawContractData
                aContractData = CType(TempVar, ContractData)
                ' Extras must be built before the contract types rate, because ClientBankRate runs
                ' after this loop over the same collection.
                aContractData.BuildVendorExtras()
            Next
            For Each TempVar In Program.ContractTypes
                Dim ContractDef As ContractType
                ContractDef = CType(TempVar, ContractType)
                ContractDef.ClientBankRate(i, RawContractData)
            Next
            For Each aContractData In RawContractData
                ' Longer numbers are less likely to match by chance, so they earn more. Numbers
                ' over 5 characters score 4 as a substring, 4–5 characters score 2, and up to 3
                ' characters score 1 only when surrounded by spaces. For example, "12" matches "
                ' 12 " but not "3120".
                If Not aContractData.Contract.InNumber = "" Then
                    If aContractData.Contract.InNumber.Length > 5 Then
                        If InStr(cDescription, aContractData.Contract.InNumber, CompareMethod.Text) > 0 Then aContractData.Raiting += 4
                    Else
                        If aContractData.Contract.InNumber.Length > 3 Then
                            If InStr(cDescription, aContractData.Contract.InNumber, CompareMethod.Text) > 0 Then aContractData.Raiting += 2
                        Else
                            If InStr(cDescription, " " & aContractData.Contract.InNumber & " ", CompareMethod.Text) > 0 Then aContractData.Raiting += 1
                        End If

                    End If
                End If
            Next
            For Each aContractData In RawContractData
                For Each ExtDoc In aContractData.ExternalDocs
                    ' Only the first branch that applies scores for each document: a number of 5
                    ' or more characters anywhere gives 2. Otherwise a number of 3 or more
                    ' characters preceded by "№ " or "№" gives 1. Otherwise the number and its
                    ' short date appearing together give 1.
                    If ExtDoc.Number.Length >= 5 And InStr(i.BankItem.PayDescription, ExtDoc.Number, CompareMethod.Text) > 0 Then
                        aContractData.Raiting += 2
                    Else
                        If ExtDoc.Number.Length >= 3 And InStr(i.BankItem.PayDescription, "№ " & ExtDoc.Number, CompareMethod.Text) > 0 Then
                            aContractData.Raiting += 1
                        Else
                            If ExtDoc.Number.Length >= 3 And InStr(i.BankItem.PayDescription, "№" & ExtDoc.Number, CompareMethod.Text) > 0 Then
                                aContractData.Raiting += 1
                            Else
                                If InStr(i.BankItem.PayDescription, ExtDoc.Number, CompareMethod.Text) > 0 And InStr(i.BankItem.PayDescription, ExtDoc.DocDate.ToShortDateString, CompareMethod.Text) > 0 Then
                                    aContractData.Raiting += 1
                                End If
                            End If
                        End If
                    End If

                Next
            Next
        End If
        ' Candidates with a positive rating become results, highest first. The top one is assigned
        ' only when nothing is assigned yet and the projected type needs a contract.
        For Each aContractData In From cd As ContractData In RawContractData Where cd.Raiting > 0 Order By cd.Raiting Descending
            If i.AssignedContract Is Nothing And i.ProjectedType.NeedContract Then i.AssignedContract = aContractData
            i.ResultContracts.Add(aContractData)
        Next
        ' Every loaded or added contract is linked, including ones rated zero or below.
        For Each aContractData In From cd As ContractData In RawContractData
            i.LinkedContracts.Add(aContractData)
        Next
    End Sub

    ''' <summary>
    ''' Treats the item as an incoming payment: the payer's INN/KPP identifies the client and the
    ''' recipient account narrows the contract query.
    ''' </summary>
    Private Sub RecognizeClient(ByVal i As RecogniseItem)
        Dim RawContractData As Collection
        Dim aContractData As ContractData
        Dim cDescription As String
        i.IsInput = True
        Dim r As Int32 = CInt(Program.Session.ExecuteScalar(String.Format("exec clientbank_getclient '{0}', '{1}'", Replace(i.BankItem.PayerINN, "'", "''"), Replace(i.BankItem.PayerKPP, "'", "''")), False, Nothing))
        If r > 0 Then
            i.FoundedClient = New Client(r, Nothing)
        End If
        cDescription = ClearDescription(i.BankItem.PayDescription)
        RawContractData = New Collection
        Dim cdr = Program.Session.ExecuteReader(String.Format("exec [bank_clientbankcontragent] '{0}', '{1}', '{2}'", Replace(i.BankItem.PayerINN, "'", "''"), Replace(i.BankItem.PayerKPP, "'", "''"), Replace(i.BankItem.DestinationRS, "'", "''")), False, Nothing)
        Try
            While cdr.Read
                Dim cd = New ContractData(cdr)
                RawContractData.Add(cd, CStr(cd.Contract.ID))
            End While
        Finally
            ' Closes the reader in Finally, so a failure while building ContractData still
            ' releases it.
            cdr.Close()
        End Try
        If RawContractData.Count = 0 Then
            ' With no known contracts, only realisation, manual realisation and works contract
            ' types rate this incoming payment.
            For Each ContractDef In From cri As ContractType In Program.ContractTypes Where cri.ContractApplication = ContractType.ContractApplications.caRealisation Or cri.ContractApplication = ContractType.ContractApplications.caRealisationManual Or cri.ContractApplication = ContractType.ContractApplications.caWorks
                ContractDef.ClientBankRateUnknown(i, RawContractData)
            Next
        ElseIf RawContractData.Count > 0 Then
            For Each aContractData In RawContractData
                aContractData.BuildExtras()
            Next
            For Each ContractDef As ContractType In Program.ContractTypes
                ContractDef.ClientBankRate(i, RawContractData)
            Next
            For Each aContractData In RawContractData
                ' A contract ID standing alone between spaces adds 1, on top of the InNumber or
                ' ID/slash checks below.
                If InStr(cDescription, " " & aContractData.Contract.ID & " ", CompareMethod.Text) > 0 Then aContractData.Raiting += 1
                If Not aContractData.Contract.InNumber = "" Then
                    If aContractData.Contract.InNumber.Length > 5 Then
                        If InStr(cDescription, aContractData.Contract.InNumber, CompareMethod.Text) > 0 Then aContractData.Raiting += 4
                    Else
                        If aContractData.Contract.InNumber.Length > 3 Then
                            If InStr(cDescription, aContractData.Contract.InNumber, CompareMethod.Text) > 0 Then aContractData.Raiting += 2
                        Else
                            If InStr(cDescription, " " & aContractData.Contract.InNumber & " ", CompareMethod.Text) > 0 Then aContractData.Raiting += 1
                        End If
                    End If
                Else
                    ' Contracts without InNumber are looked for as an ID followed by "/". With a
                    ' leading space this scores 3, without it 2, and the ID followed by a space
                    ' scores 2. For contract 45, " 45/" gives 3.
                    If InStr(cDescription, " " & aContractData.Contract.ID & "/", CompareMethod.Text) > 0 Then
                        aContractData.Raiting += 3
                    Else
                        If InStr(cDescription, aContractData.Contract.ID & "/", CompareMethod.Text) > 0 Then
                            aContractData.Raiting += 2
                        Else
                            If InStr(cDescription, aContractData.Contract.ID & " ", CompareMethod.Text) > 0 Then
                                aContractData.Raiting += 2
                            End If
                        End If
                    End If
                End If
            Next
            For Each aContractData In RawContractData
                For Each ro In aContractData.Orders
                    ' Checks each order from the most to the least specific, and only the first
                    ' match counts for that order. For contract 45 and order 123: "45/000123"
                    ' gives 5, "45/123" gives 3, "45" plus "000123" anywhere gives 4, "45" plus
                    ' "123" anywhere gives 2, "/123" gives 1, "123" alone gives 0.3, and otherwise
                    ' an equal sum gives 0.1.
                    If InStr(i.BankItem.PayDescription, aContractData.Contract.ID & "/" & CStr(ro.ID).PadLeft(6, "0"c), CompareMethod.Text) > 0 Then
                        aContractData.Raiting += 5
                    Else
                        If InStr(i.BankItem.PayDescription, aContractData.Contract.ID & "/" & ro.ID, CompareMethod.Text) > 0 Then
                            aContractData.Raiting += 3
                        Else
                            If InStr(i.BankItem.PayDescription, CStr(aContractData.Contract.ID), CompareMethod.Text) > 0 And InStr(i.BankItem.PayDescription, CStr(ro.ID).PadLeft(6, "0"c), CompareMethod.Text) > 0 Then
                                aContractData.Raiting += 4
                            Else
                                If InStr(i.BankItem.PayDescription, CStr(aContractData.Contract.ID), CompareMethod.Text) > 0 And InStr(i.BankItem.PayDescription, CStr(ro.ID), CompareMethod.Text) > 0 Then
                                    aContractData.Raiting += 2
                                Else
                                    If InStr(i.BankItem.PayDescription, "/" & ro.ID, CompareMethod.Text) > 0 Then
                                        aContractData.Raiting += 1
                                    Else
                                        If InStr(i.BankItem.PayDescription, CStr(ro.ID), CompareMethod.Text) > 0 Then
                                            aContractData.Raiting += 0.3
                                        Else
                                            If i.BankItem.PaySumm = ro.Summ Then aContractData.Raiting += 0.1
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            Next
        End If
        ' The threshold here is above 0.5, so amount-only or weak order hits must add up across
        ' orders to qualify. The top result is assigned whenever nothing is assigned yet.
        For Each aContractData In From cd As ContractData In RawContractData Where cd.Raiting > 0.5 Order By cd.Raiting Descending
            If i.AssignedContract Is Nothing Then i.AssignedContract = aContractData
            i.ResultContracts.Add(aContractData)
        Next
        For Each aContractData In From cd As ContractData In RawContractData
            i.LinkedContracts.Add(aContractData)
        Next
    End Sub

    ''' <summary>
    ''' Fills grid cells from the RecogniseItem stored in the row's Tag, so Tag must be set before
    ''' calling this.
    ''' </summary>
    Private Sub DrawRow(ByVal r As Xceed.Grid.DataRow)
        Dim i As RecogniseItem
        i = CType(r.Tag, RecogniseItem)
        With r
            ' IsInput decides whose name and identifiers are shown, and whether the sum goes to
            ' the incoming or the outgoing column.
            If i.IsInput Then
                .Cells("itmClient").Value = i.BankItem.PayerTitle
                .Cells("itmINN").Value = i.BankItem.PayerINN
                .Cells("itmKPP").Value = i.BankItem.PayerKPP
                .Cells("itmIn").Value = i.BankItem.PaySumm
            Else
                .Cells("itmClient").Value = i.BankItem.DestinationTitle
                .Cells("itmINN").Value = i.BankItem.DestinationINN
                .Cells("itmKPP").Value = i.BankItem.DestinationKPP
                .Cells("itmOut").Value = i.BankItem.PaySumm
            End If
            .Cells("itmNazn").Value = i.BankItem.PayDescription
            .Cells("itmNumber").Value = i.BankItem.ID
            .Cells("itmDate").Value = i.BankItem.PayDate
            .Cells("itmAccept").Value = i.BankItem.BankDate
            ' A zero count leaves the contracts cell untouched instead of writing 0.
            If i.LinkedContracts.Count > 0 Then .Cells("itmContracts").Value = i.LinkedContracts.Count
            .Cells("itmType").Value = i.ProjectedType.Name
            If Not (i.AssignedContract Is Nothing) Then
                ' Shows the contract's InNumber when it has one, otherwise its numeric ID.
                .Cells("itmContract").Value = If(Not i.AssignedContract.Contract.InNumber = "", i.AssignedContract.Contract.InNumber, CStr(i.AssignedContract.Contract.ID))
                ' The contract type name is looked up in Program.ContractTypes by the type number
                ' as a string key.
                .Cells("itmContType").Value = Program.ContractTypes.Item(CStr(i.AssignedContract.Contract.Type)).Name
                .Cells("itmRate").Value = i.AssignedContract.Raiting
                ' A zero balance leaves the balance cell as it was, and a negative balance is
                ' drawn in orange-red.
                If Not i.AssignedContract.Balance = 0.0# Then
                    With .Cells("itmBalance")
                        .Value = i.AssignedContract.Balance
                        If .Value < 0 Then .ForeColor = System.Drawing.Color.OrangeRed
                    End With
                End If
            Else
                .Cells("itmContract").Value = Nothing
                .Cells("itmContType").Value = Nothing
                .Cells("itmBalance").Value = Nothing
                ' Without a contract, the rate cell shows the type recognition ratio, but only for
                ' types that do not need a contract.
                If Not i.ProjectedType.NeedContract Then .Cells("itmRate").Value = i.ProjectedTypeRatio
            End If
            ' Khaki marks items whose assignment was changed by hand, and gray text with "Да"
            ' marks excluded items.
            If i.ManualReAssigned Then .BackColor = System.Drawing.Color.Khaki
            If i.Exclude Then
                .ForeColor = System.Drawing.Color.Gray
                .Cells("itmAlready").Value = "Да"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch, one row per recognition result, in c_results order.
    ''' </summary>
    Private Sub LoadItems()
        grdItems.DataRows.Clear()
        For Each ci In c_results
            Dim dr As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
            With dr
                ' The Tag must be set before DrawRow, because DrawRow reads the item from it.
                .Tag = ci
                DrawRow(dr)
                .EndEdit()
            End With
        Next
    End Sub


    ''' <summary>
    ''' Pads numbers with spaces so the space-bounded searches can find them. Every Latin "N"
    ''' becomes a space, "№" gets a trailing space, and every "от" is surrounded by spaces. For
    ''' example, "N12от01" becomes " 12 от 01", which contains " 12 ".
    ''' </summary>
    Private Function ClearDescription(ByVal c As String) As String
        Dim r As String
        r = c
        r = Replace(r, "N", " ")
        r = Replace(r, "№", "№ ")
        r = Replace(r, "от", " от ")
        Return r
    End Function

    Private Function HaveData(ByVal bi As RecogniseItem) As Boolean
        ' An empty search shows every row. Otherwise it matches, ignoring case, the payer title,
        ' the payer INN or the description, whatever the payment direction.
        If txtSearch.Text = "" Then Return True
        If InStr(bi.BankItem.PayerTitle, txtSearch.Text, CompareMethod.Text) > 0 Then Return True
        If InStr(bi.BankItem.PayerINN, txtSearch.Text, CompareMethod.Text) > 0 Then Return True
        If InStr(bi.BankItem.PayDescription, txtSearch.Text, CompareMethod.Text) > 0 Then Return True
        Return False
    End Function


    ''' <summary>
    ''' Filtering only toggles row visibility; rows and their items stay in the grid.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        For Each RowItem As Xceed.Grid.DataRow In grdItems.DataRows
            Dim i As RecogniseItem
            i = CType(RowItem.Tag, RecogniseItem)
            RowItem.Visible = HaveData(i)
        Next
    End Sub


    Private Sub LockEditDescription_LeavingEdit(sender As Object, e As Xceed.Grid.LeavingEditEventArgs) Handles celldataRowTemplate1Column14.LeavingEdit
        ' Cancels every LeavingEdit event raised for this column's cells, whatever was typed.
        e.Cancel = True
    End Sub

End Class
