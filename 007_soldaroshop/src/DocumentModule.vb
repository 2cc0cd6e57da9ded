' Answers the finance module's request for an order's money movements by running a stored
' procedure for that order. Each returned row is appended to the caller's list as one movement.
' DocumentsInitialise must run before requests arrive.
Imports soldaro.services

Module DocumentModule
    Sub DocumentsInitialise()
        AddHandler FinanceModule.RequestFinanceMovingsByOrder, AddressOf FinanceMovingsOfMoneyIO
    End Sub

    Private Sub FinanceMovingsOfMoneyIO(ByVal ord As soldaro.shop.Order, ByRef e As System.Collections.Generic.List(Of soldaro.shop.FinanceModule.FinanceMove))
        Dim rdr As SessionReader = Program.Session.ExecuteReader("exec shop_moneyiodocuments " & ord.ID, False, Nothing)

        Do While rdr.Read()
            Dim m As New FinanceModule.FinanceMove
            With m
                .Source = "Официальные документы"
                .Sum = rdr("pioSum")
                .Description = rdr("pioDescription")
                .Contract = rdr("pioContract")

            End With
            ' Rows are added to the existing list, so movements that other handlers already put
            ' there are kept.
            e.Add(m)
        Loop

        rdr.Close()
    End Sub

End Module
