' Subscribes to bank document accept and un-accept events so that they queue register SQL rather
' than run it. Accepting builds register entries and appends each entry's SaveSQL to e.sqls, and
' un-accepting appends a delete of every register row whose link equals the document GUID.
Imports soldaro.pos
Friend Module RegisterBank
    Public Sub RegisterBankEntrys()
        AddHandler shop.FinanceDocumentsModule.BankIOAccept, AddressOf OnBankIOAccept
        AddHandler shop.FinanceDocumentsModule.BankIOUnAccept, Sub(e As shop.FinanceDocumentsModule.BankIOAcceptArgs)
                                                                   e.sqls.Add("delete from [dbo].[Register] where [regLink] = '" & e.doc.GUID.ToString & "'")
                                                               End Sub
    End Sub
    Private Sub OnBankIOAccept(ByVal e As shop.FinanceDocumentsModule.BankIOAcceptArgs)
        Dim regs As New List(Of soldaro.pos.Register)
        Dim r As Register = Nothing
        Select Case e.doc.Type
            ' Only types 0 and 36 post, as a pair that nets to zero: Summ 500 yields +500 and
            ' -500, while other types queue nothing.
            Case 0, 36
                r = New Register("51", "", e.doc.Summ)
                regs.Add(r)
                r = New Register("62", "01", -e.doc.Summ)
                regs.Add(r)
        End Select
        Dim org As shop.OrganisationRS
        If regs.Count > 0 Then
            org = New shop.OrganisationRS(e.cont.RS, Nothing)
            For Each reg In regs
                With reg
                    .Client = e.cont.Client
                    .Contract = e.cont.ID
                    .Link = e.doc.GUID
                    .Firm = org.Firm
                    ' With InNumber 15 and ID 7 this reads "…№15 (рег.№7) от <date>", and an empty
                    ' InNumber shows only the ID.
                    .Description = e.doc.GetDefinition.Name & " №" & If(e.doc.InNumber <> "", e.doc.InNumber & " (рег.№" & e.doc.ID & ")", e.doc.ID) & " от " & e.doc.BankDate.ToShortDateString
                    .Date = e.doc.BankDate
                End With
                e.sqls.Add(reg.SaveSQL)
            Next
        End If
    End Sub
End Module
