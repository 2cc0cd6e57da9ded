Imports soldaro.services.SQL

''' <summary>
''' A VAT invoice entered freely (no linked goods document): posting books its sum as a debt on the
''' contract, like the other incoming invoices. Subclasses give the ID, name and look.
''' </summary>
Public MustInherit Class ExternalDocumentSFfree
    Inherits ExternalDocumentType

    ''' <summary>
    ''' Every instance subscribes to the global posting events. Each handler therefore first
    ''' compares the document's Type with this type's ID and ignores other documents.
    ''' </summary>
    Public Sub New()
        AddHandler GlobalEvents.ExternalBeforeComplete, AddressOf BeforeComplete
        AddHandler GlobalEvents.ExternalCompleteAccept, AddressOf CompleteAccept
        AddHandler GlobalEvents.ExternalUnCompleteAccept, AddressOf UnCompleteAccept
    End Sub

    Public Overrides Function EditInternal(ed As ExternalDocuments) As Boolean
        Return New frmExternalSFfree().Edit(ed)
    End Function

    Public Overrides ReadOnly Property QuickAccess As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' With cdPerYear, ExternalDocuments.Save refuses a number already used by this contract and
    ''' type in the same calendar year.
    ''' </summary>
    Public Overrides ReadOnly Property CheckNumberDublicates As CheckDublicatesMode
        Get
            Return CheckDublicatesMode.cdPerYear
        End Get
    End Property

    ''' <summary>
    ''' Both checks always run, so a missing number and a missing contract are reported together in
    ''' e.exceptions.
    ''' </summary>
    Private Sub BeforeComplete(ByRef e As GlobalEvents.ExternalBeforeArgs)
        If e.doc.Type <> ID Then Return
        If e.doc.Number = "" Then
            e.cancel = True
            e.exceptions.Add(New Exception("Не корректный номер документа"))
        End If
        If e.doc.Contract = 0 Then
            e.cancel = True
            e.exceptions.Add(New Exception("Не указан договор, по которому получена с/ф"))
        End If
    End Sub

    Private Sub CompleteAccept(ByRef e As GlobalEvents.ExternalAcceptArgs)
        If e.doc.Type <> ID Then Return
        ' Deleting the row linked by the document's GUID first means that posting again replaces
        ' the debt row instead of adding a second one.
        e.sqls.Add("delete from MoneyIO where pioLink = '" & e.doc.GUID.ToString & "'")
        Dim c As New soldaro.shop.Contract(e.doc.Contract)
        ' The apply date counts when it is set; otherwise the document date is used.
        Dim d = If(e.doc.ApplyDate <> Nothing, e.doc.ApplyDate, e.doc.Date)
        Dim sc As New classSQLCollection
        With sc
            .Add("pioLink", e.doc.GUID)
            .Add("pioDate", d)
            ' The due date is d plus the contract's PayProsrochka days; a value of 14 gives a due
            ' date two weeks after d.
            .Add("pioPayDate", DateAdd(DateInterval.Day, c.PayProsrochka, d))
            .Add("pioContract", e.doc.Contract)
            .Add("pioSum", e.doc.Summ)
            ' The division is the one current at posting time, not a value stored on the document.
            .Add("pioDevision", soldaro.shop.DevisionServices.CurrentDevision.ID)
            .Add("pioType", 1)
            .Add("pioDescription", Name & " №" & e.doc.Number & " от " & e.doc.Date.ToShortDateString & " (рег. №" & e.doc.ID & ")")
            .Add("pioIsInput", True)
            .Add("pioState", 1)
        End With
        ' The statements are only added to e.sqls; running them is left to whoever raised the
        ' event.
        e.sqls.Add("insert into MoneyIO " & sc.InsertData())
    End Sub

    Private Sub UnCompleteAccept(ByRef e As GlobalEvents.ExternalAcceptArgs)
        ' Unposting removes the same GUID-linked MoneyIO row that posting created.
        If e.doc.Type = ID Then e.sqls.Add("delete from MoneyIO where pioLink = '" & e.doc.GUID.ToString & "'")
    End Sub
End Class
