' Holds the trade-in incoming ware document and the trade-in commission good. The document type
' hooks three global ware-document events. Before completion it checks that the division's cash
' covers the payout. On acceptance it appends money movements, a loss record and a conversion call
' to the shared SQL batch, and on un-acceptance it deletes rows linked by the document's GUID.
' Accept and un-accept stay paired only because each till movement and loss row written on accept
' carries that GUID as its link. The commission good is a fixed order line that cannot be edited,
' and its removal is blocked unless the entry is flagged as removable.
Imports soldaro.shop
Imports soldaro.buh
Imports soldaro.pos
Imports taa.ui
Imports Xceed.Grid


Public Class WareDocumentTradeInInvoice
    Inherits WareIODocument

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return Document.DocumentTypes.wdtTradeIn
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Приход Trade-in"
        End Get
    End Property

    Public Overrides Sub CreateNew()
        ' Creating requires at least one of the two trade-in rights to equal the string "True".
        ' With neither, the user is warned and no wizard opens.
        If Rights.GetRight("tin_vzach") <> "True" And Rights.GetRight("tin_vikup") <> "True" Then
            taa.ui.UI.Warning("Нет доступных схем выкупа автомобилей по схеме trade-in", Nothing)
            Exit Sub
        End If
        Dim frm As New frmInvoiceWizard
        frm.ShowDialog(PrimaryWindow)
    End Sub

    Public Overrides Sub Open(doc As WareDocument)
        Dim frm As New frmTradeInInvoice
        frm.Open(doc)
    End Sub
    Sub New()
        MyBase.New()
        ' The handlers are attached per instance and receive events for every ware document, so
        ' each one checks its own type ID first.
        AddHandler GlobalEvents.WareDocumentBeforeComplete, AddressOf WareDocumentBeforeComplete
        AddHandler GlobalEvents.WareDocumentCompleteAccept, AddressOf WareDocumentAccept
        AddHandler GlobalEvents.WareDocumentCompleteUnAccept, AddressOf WareDocumentUnAccept
    End Sub
    Private Sub WareDocumentBeforeComplete(ByRef e As GlobalEvents.WareDocumentEventArgs)
        If e.document.Type = ID Then
            ' The car record comes from the document's autoid extra, which defaults to 0 when it
            ' is absent.
            Dim ta As New TradeinAutomobile(CInt(e.document.GetEx("autoid", "0")))
            Dim s As Double = 0
            s += ta.BuyReturn
            s += ta.CreditDebt
            ' Mode 3 replaces the cash need with the whole document sum. Example: BuyReturn 20000
            ' plus CreditDebt 80000 gives s = 100000; a sale contract balance of −60000 gives cash
            ' = 60000, which is below s, so completion is cancelled with the error below.
            If ta.BuyMode = 3 Then
                s = e.document.GetSumm
            End If
            If s > 0 Then
                Dim dev As shop.Devision = CType(Devisions(CStr(e.document.Devision)), shop.Devision)
                ' Available cash is taken as the negated balance of the division's sale contract.
                Dim cash As Double = -dev.GetSaleContract.GetBalance
                If cash < s Then
                    e.exceptions.Add(New Exception("В кассе недостаточно средств для выкупа б/у автомобиля. Если средства предоставляются бухгалтерией, то необходимо отразить это операцией ""Внесение в кассу"". После внесения, повторите попытку проведения."))
                    e.cancel = True
                End If
            End If
        End If
    End Sub
    Private Sub WareDocumentAccept(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
        If e.document.Type = ID Then
            Dim ta As New TradeinAutomobile(CInt(e.document.GetEx("autoid", "0")))
            ' summ starts at the document total and is reduced by the credit debt and the
            ' overpayment paid out below, and the remainder is posted as the trade-in or buyout
            ' entry further down. Example: a total of 500000 with CreditDebt 100000 and BuyReturn
            ' 50000 leaves summ = 350000.
            Dim summ As Double = e.document.GetSumm
            Dim dev As shop.Devision = CType(Devisions(CStr(e.document.Devision)), shop.Devision)
            If ta.CreditDebt > 0 Then
                summ -= ta.CreditDebt
                ' NoPay suppresses only the till movement for the credit debt. The debt is still
                ' subtracted from summ and is still mirrored on the client's contract below.
                If Not ta.NoPay Then
                    With New MoneyIO(0, Nothing)
                        .Contract = dev.SaleContract
                        .Date = e.document.Date
                        .Devision = e.document.Devision
                        .Description = "Гашение остатка кредита за клиента (программа Trade-In) по договору №" & e.document.ID & " от " & e.document.Date.ToShortDateString
                        .IsInput = True
                        .Link = e.document.GUID
                        .PayDate = .Date
                        .State = MoneyIO.States.ok
                        .Sum = ta.CreditDebt
                        .Type = MoneyIO.Types.priv
                        ' Each entity contributes its SaveSQL text to e.sql rather than saving
                        ' itself.
                        e.sql.Add(.SaveSQL)
                    End With
                End If
                If e.document.Contract > 0 Then
                    ' The internal mirror is written only when the document has a contract whose
                    ' definition allows internal balances, and the amount is negated.
                    If e.contract.GetDefinition.CanInternalBalance Then
                        With New MoneyIOInternal(0, Nothing)
                            .Contract = e.contract.ID
                            .Date = e.document.Date
                            .Description = "Удержание по кредитным обязательствам клиента за б/у автомобиль по договору №" & e.document.ID
                            .Summ = -ta.CreditDebt
                            .Link = e.document.GUID
                            .Devision = e.document.Devision
                            .Manual = False
                            e.sql.Add(.SaveSQL)
                        End With
                    End If
                End If
            End If
            ' The overpayment follows the same pattern as the credit debt but has no NoPay check,
            ' so its till movement is added whenever it is positive.
            If ta.BuyReturn > 0 Then
                summ -= ta.BuyReturn
                With New MoneyIO(0, Nothing)
                    .Contract = dev.SaleContract
                    .Date = e.document.Date
                    .Devision = e.document.Devision
                    .Description = "Переплата (программа Trade-In) по договору №" & e.document.ID & " от " & e.document.Date.ToShortDateString
                    .IsInput = True
                    .Link = e.document.GUID
                    .PayDate = .Date
                    .State = MoneyIO.States.ok
                    .Sum = ta.BuyReturn
                    .Type = MoneyIO.Types.priv
                    e.sql.Add(.SaveSQL)
                End With
                If e.document.Contract > 0 Then
                    If e.contract.GetDefinition.CanInternalBalance Then
                        With New MoneyIOInternal(0, Nothing)
                            .Contract = e.contract.ID
                            .Date = e.document.Date
                            .Description = "Выплата клиенту за б/у автомобиль (стоимость старого выше нового) по договору №" & e.document.ID
                            .Summ = -ta.BuyReturn
                            .Link = e.document.GUID
                            .Devision = e.document.Devision
                            .Manual = False
                            e.sql.Add(.SaveSQL)
                        End With
                    End If
                End If
            End If
            ' Entries are loaded on demand. The car for the payout entry is then read from the
            ' autoid of the entry at index 1, not from the document's own autoid.
            If e.document.Items.Count = 0 Then e.document.FillItems()
            Dim doce As WareDocumentsEntry = CType(e.document.Items(1), WareDocumentsEntry)
            Dim ta2 As New TradeinAutomobile(CInt(doce.ExGet("autoid", "0")))
            Dim cl As New Client(e.document.Client, Nothing)
            If Not ta2.NoPay Then
                ' Modes 0, 1 and 2 post the remainder against the document's own contract, and
                ' mode 3 posts it against the division's sale contract. Any other mode posts
                ' nothing.
                If New Integer() {0, 1, 2}.Contains(ta2.BuyMode) Then
                    'зачет
                    With New MoneyIO(0, Nothing)
                        .Contract = e.document.Contract
                        .Date = e.document.Date
                        .Devision = e.document.Devision
                        .Description = "Прием старого автомобиля в счет оплаты нового (программа Trade-In) по договору №" & e.document.ID & " от " & e.document.Date.ToShortDateString & ", " & cl.FullName
                        .IsInput = True
                        .Link = e.document.GUID
                        .PayDate = .Date
                        .State = MoneyIO.States.ok
                        .Sum = summ
                        .Type = MoneyIO.Types.priv
                        e.sql.Add(.SaveSQL)
                    End With
                ElseIf New Integer() {3}.Contains(ta2.BuyMode) Then
                    'выкуп
                    With New MoneyIO(0, Nothing)
                        .Contract = dev.SaleContract
                        .Date = e.document.Date
                        .Devision = e.document.Devision
                        .Description = "Выкуп старого автомобиля по договору №" & e.document.ID & " от " & e.document.Date.ToShortDateString & ", " & cl.FullName
                        .IsInput = True
                        .Link = e.document.GUID
                        .PayDate = .Date
                        .State = MoneyIO.States.ok
                        .Sum = summ
                        .Type = MoneyIO.Types.priv
                        e.sql.Add(.SaveSQL)
                    End With
                End If
            End If
            ' A positive direct loss is stored as a TradeinDrops row linked to the document GUID,
            ' and un-accept deletes it again.
            If ta.DirectLost > 0 Then
                Dim td As New TradeinDrops(0)
                With td
                    .AutoID = ta.ID
                    .Link = e.document.GUID
                    .Description = "Прямые убытки сделки выкупа автомобиля"
                    .Sum = ta.DirectLost
                    e.sql.Add(.SaveSQL)
                End With
            End If
            ' The conversion procedure is appended last, after all money rows, and it is added for
            ' the entry's car ID even when no money moved.
            e.sql.Add($"exec dbo.tradein_Convert {ta2.ID}")
        End If
    End Sub
    Private Sub WareDocumentUnAccept(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
        If e.document.Type = ID Then
            ' Removes the MoneyIO and TradeinDrops rows linked to this document's GUID, which
            ' reverses the till movements and loss record written on accept. No statement here
            ' reverses the conversion call.
            e.sql.Add($"delete from MoneyIO where pioLink = '{e.document.GUID.ToString}'")
            e.sql.Add($"delete from [dbo].[TradeinDrops] where [tidLink] = '{e.document.GUID.ToString}'")
        End If
    End Sub
End Class

Public Class GoodTradeInComission
    Inherits Good

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 32
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Комиссия Trade-in"
        End Get
    End Property

    ''' <summary>
    ''' Nothing here yields the enum's zero value.
    ''' </summary>
    Public Overrides ReadOnly Property NameEditMode() As Good.NameEditModes
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides Function AllowEditName(ore As OrderEntry) As Boolean
        Return False
    End Function

    Public Overrides ReadOnly Property CanEditCount() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property EditInCompletedOrder() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property EntryType() As Good.EntryTypes
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property ShowArticul() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property ShowCode() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Function RemoveOrderEntry(oe As OrderEntry) As Boolean
        ' Removal is allowed only when the entry carries a non-empty canremove extra. Otherwise
        ' the user sees an error, and returning False keeps the line.
        If oe.GetEx("canremove", "") = "" Then
            ui.Error("Удаление комисии по реализации автомобиля Trade-In не доступно. Для удаления комиссии удалите запись автомобиля.", Nothing)
            Return False
        End If
        Return True
    End Function

    Private Function GetTitle(oe As OrderEntry) As String
        ' The title drops the "Автомобиль " prefix from the entry name, so the row shows only the
        ' car's own description.
        Return "Комисиия Trade-In по автомобилю " & oe.Name.Replace("Автомобиль ", "")
    End Function

    Public Overrides Function GetRenderHeight(ew As Integer, g As Graphics, oe As OrderEntry, deffont As Font) As Integer
        ' Height is measured with the same 4-pixel horizontal inset that Render uses, plus 4
        ' pixels, so that wrapped titles fit the drawn rectangle.
        Return CInt(g.MeasureString(GetTitle(oe), deffont, ew - 4).Height + 4)
    End Function

    Public Overrides Sub Render(c As Cell, g As Graphics, oe As OrderEntry)
        ' Text is drawn 2 pixels in from the cell's left and top edges and wraps within the inset
        ' rectangle.
        g.DrawString(GetTitle(oe), c.Font, Brushes.Black, New RectangleF(2, 2, c.Bounds.Width - 4, c.Bounds.Height - 3))
    End Sub

End Class
