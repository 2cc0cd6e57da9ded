' Posts sales documents to the register. On document output, DocAccept loads the document's
' accounting totals through OrderDocumentResults and appends each built entry's SaveSQL to e.sqls.
' On document return, a delete of every register row linked to the document GUID is queued
' instead. Nothing here executes the SQL; the code raising the events receives it in e.sqls.
Imports soldaro.pos
Friend Module RegisterSales
    Public Sub RegisterOrderDocuments()
        AddHandler shop.GlobalEvents.DocumentOutput, AddressOf RegisterSales.DocAccept
        AddHandler shop.GlobalEvents.DocumentReturn, Sub(ByRef e As shop.GlobalEvents.DocumentEventArgs)
                                                         e.sqls.Add("delete from [dbo].[Register] where [regLink] = '" & e.document.GUID.ToString & "'")
                                                     End Sub
    End Sub
    Private Class OrderDocumentResults
        Public ID As Integer
        Public Firm As Integer
        Public GoodsLowSum As Double = 0
        Public GoodsLowSumNoNDS As Double = 0
        Public GoodsSum As Double = 0
        Public WorkSum As Double = 0
        Public GoodsNalog As Double = 0
        Public WorksNalog As Double = 0
        Public Sub New(ByVal id As Integer)
            ' Only the first row from document_GetBuhStat is read; with no row the reader is
            ' closed and an exception aborts the constructor.
            Dim sr As services.SessionReader = Database.Session.ExecuteReader("exec document_GetBuhStat " & id, False, Nothing)
            If sr.Read Then
                Me.ID = id
                Me.Firm = sr("firm")
                Me.GoodsLowSum = sr("goodbuhlow")
                Me.GoodsLowSumNoNDS = sr("goodbuhlownoNDS")
                Me.GoodsSum = sr("goodsum")
                Me.WorkSum = sr("worksum")
                Me.GoodsNalog = sr("goodNDS")
                Me.WorksNalog = sr("workNDS")

            Else
                sr.Close()
                Throw New System.Exception("Не удалось получить финансовые показатели по документу")
            End If
            sr.Close()
        End Sub
    End Class
    Public Sub DocAccept(ByRef e As shop.GlobalEvents.DocumentEventArgs)
        ' Totals load before the type check, so the procedure runs, and can throw, even for types
        ' that post nothing.
        Dim res As New RegisterSales.OrderDocumentResults(e.document.ID)
        Dim regs As New List(Of soldaro.pos.Register)
        Dim r As Register
        Select Case e.document.Type
            ' For types 2 and 6 the entries balance: goods 100, work 50 and taxes 20 and 10 give
            ' +150, -150, +30 and -30, and positive goods add a further +/-GoodsLowSumNoNDS pair.
            Case 2, 6
                r = New Register(62, 1, res.GoodsSum + res.WorkSum)
                regs.Add(r)
                r = New Register(90, 1, 1, -(res.GoodsSum + res.WorkSum))
                regs.Add(r)
                r = New Register(90, 3, res.GoodsNalog + res.WorksNalog)
                regs.Add(r)
                r = New Register(68, 2, -(res.GoodsNalog + res.WorksNalog))
                regs.Add(r)
                If res.GoodsSum > 0 Then
                    r = New Register(90, 2, res.GoodsLowSumNoNDS)
                    regs.Add(r)
                    r = New Register(41, 0, -res.GoodsLowSumNoNDS)
                    regs.Add(r)
                End If
        End Select
        If regs.Count > 0 Then
            For Each reg In regs
                With reg
                    .Client = e.contract.Client
                    .Contract = e.contract.ID
                    .Link = e.document.GUID
                    ' The firm comes from the procedure's result, not from the contract.
                    .Firm = res.Firm
                    .Description = e.document.TypeDefinition.Name & " №" & e.document.Number & " от " & e.document.Date.ToShortDateString
                    .Date = e.document.Date
                End With
                e.sqls.Add(reg.SaveSQL)
            Next
        End If


    End Sub

End Module
