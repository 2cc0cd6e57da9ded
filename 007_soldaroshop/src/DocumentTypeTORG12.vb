' Defines the TORG-12 waybill document type: fixed traits such as ID 7, yearly numbering and the
' need for signature and authority, rules for when it may be created, report loading and pre-print
' checks. The constructor subscribes to global output and return events. On output, the handler
' rejects an authority already linked to another document and, for auto-closing authorities,
' queues SQL that links it to this document. On return, the handler queues SQL that clears that
' link. Both handlers ignore documents of other types.
Imports lordetra.ui

''' <summary>Тип накладная ТОРГ-12</summary>
''' 
Public Class DocumentTypeTORG12
  Inherits DocumentType



  Public Sub New()
    ' Handlers are attached per instance and are not removed here, so every constructed instance
    ' receives every document event, and the ID checks inside the handlers filter out other types.
    AddHandler GlobalEvents.DocumentOutput, AddressOf TheDocumentOutput
    AddHandler GlobalEvents.DocumentReturn, AddressOf TheDocumentReturn
  End Sub

  ''' <summary>
  ''' Good types that permit this document: the order overload of CanCreate succeeds as soon as any
  ''' item's good type appears here.
  ''' </summary>
  Private ReadOnly c_allowed As Integer() = {20, 0, 4, 22, 24, 1000}

  ''' <summary>Указывает на необходимость прикрепления доверенности</summary>
  ''' 
  Public Overrides ReadOnly Property NeedAuthority() As Boolean
    Get
      Return True
    End Get
  End Property

  Public Overrides ReadOnly Property LinkedTypes() As Integer()
    Get
      Return {2}
    End Get
  End Property

  ''' <summary>Указывает на наличие печати документа</summary>
  ''' 
  Public Overrides ReadOnly Property IsOfficial() As Boolean
    Get
      Return True
    End Get
  End Property


  Public Overloads Overrides Function CanCreate(ByVal cont As Contract) As Boolean
    ' Contracts with docmode "1" or of type 402 are refused here and in the order overload alike.
    If cont.GetEx("docmode", "") = "1" Then Return False
    If New Integer() {402}.Contains(cont.Type) Then Return False
    Return True
  End Function

  Public Overloads Overrides Function CanCreate(ByRef ord As Order, ByVal cont As Contract) As Boolean
    ' Unsaved orders are refused before items are checked. Example: items with good types 5 and 22
    ' give True because 22 is listed, while only 5, or no items at all, gives False.
    If ord.IsNew Then Return False
    If cont.GetEx("docmode", "") = "1" Then Return False
    If New Integer() {402}.Contains(cont.Type) Then Return False

    For Each item As OrderEntry In ord.Items
      If c_allowed.Contains(item.GoodData.Type) Then Return True
    Next
    Return False
  End Function


  Public Overrides ReadOnly Property CanMultiply() As Boolean
    Get
      Return True
    End Get
  End Property

  Public Overrides Function CanPrint(BYVAL doc As OrderDocument) As Boolean
    Return True
  End Function

  Public Overrides ReadOnly Property ID() As Integer
    Get
      Return 7
    End Get
  End Property


  Public Overrides ReadOnly Property ShowIndex() As Integer
    Get
      Return 501
    End Get
  End Property


  Protected Overrides Function LoadReport(BYVAL doc As OrderDocument) As services.Reporting.frmReport
    Dim result As services.Reporting.frmReport = New services.Reporting.frmReport

    Dim reportParams As Collection = New Collection
    reportParams.Add(item:=New services.Reporting.frmReport.ReportSettings.ReportParams("docid", doc.ID))

    Dim oContract As Contract = New Contract(doc.Contract)
    result.Receivers.AddRange(oContract.GetContacts)
    ' For these contract types the receiver list filled from the contract's contacts is marked
    ' fixed.
    If New Integer() {31, 200, 1, 400, 3, 4, 24}.Contains(oContract.Type) Then
      result.ReceiversFixed = True
    End If
    oContract = Nothing

    result.LoadReport(".\reports\repDocumentTORG12.rpt", Program.Session, reportParams)
    result.Text = "Накладная ТОРГ-12 №" & doc.Number
    Return result
  End Function

  Public Overrides ReadOnly Property Name() As String
    Get
      Return "Накладная (ТОРГ-12)"
    End Get
  End Property

  Public Overrides ReadOnly Property NeedSign() As Boolean
    Get
      Return True
    End Get
  End Property


  Public Overrides ReadOnly Property NumberScope() As DocumentType.NumberingScope
    Get
      Return NumberingScope.self
    End Get
  End Property

  Public Overrides ReadOnly Property NumerationScope() As DocumentType.NumerationScopes
    Get
      Return NumerationScopes.year
    End Get
  End Property


  Protected Overrides Function PrePrint(BYVAL doc As OrderDocument) As Boolean
    Dim oContract As New Contract(doc.Contract)
    Dim oClient As New Client(oContract.Client)
    Dim oGetter As New Client(oContract.Getter)
    ' These checks apply only to clients or consignees of type 2. The first failing check warns
    ' and blocks printing, and if all pass the editor form's PrePrint decides.
    If oClient.Type = 2 And oClient.GetEx("account", "") = "" Then
      UI.Warning("Не заполнены банковские реквизиты контрагента.")
      Return False
    End If
    If oClient.Type = 2 And oClient.Address = "" Then
      UI.Warning("Не заполнен адрес клиента.")
      Return False
    End If
    If oGetter.Type = 2 And oGetter.Address = "" Then
      UI.Warning("Не заполнен адрес грузополучателя.")
      Return False
    End If

    Dim editor As New frmDocumentTypeTORG12
    Return editor.PrePrint(doc)
  End Function

  Private Sub TheDocumentOutput(ByRef e As GlobalEvents.DocumentEventArgs)
    If e.document.Type <> ID Then Return

    Dim authorityID As String = e.document.GetEx("authority", "")
    If authorityID = "" Then Return

    ' CInt throws if the stored authority value is not numeric.
    Dim Auth As New Authority(CInt(authorityID))
    ' A nonzero DocumentLink means the authority was already used, so output is cancelled with an
    ' error naming that document's number, date and ID.
    If Auth.DocumentLink <> 0 Then
      Dim Document As New OrderDocument(Auth.DocumentLink)
      e.cancel = True
      e.exeptions.Add(New Exception("Выбранная доверенность на разовую поставку и была уже использована в накладной №" & _
            Document.Number & " от " & Document.Date.ToShortDateString & " (рег №" & Document.ID & ")"))
      Return
    End If

    ' The SQL is only queued in e.sqls, not run here; once applied, later outputs using this
    ' authority fail the check above.
    If Auth.AutoClose Then e.sqls.add("update [dbo].[Authority] set [autDocumentLink] = " & e.document.ID & " where [autID] = " & Auth.ID)

  End Sub

  Private Sub TheDocumentReturn(ByRef e As GlobalEvents.DocumentEventArgs)
    If e.document.Type <> ID Then Return

    Dim authorityID As String = e.document.GetEx("authority", "")
    If authorityID = "" Then Return

    Dim Auth As New Authority(CInt(authorityID))
    ' Clears the link set on output so the authority can be used again; like output, this applies
    ' only when AutoClose is set.
    If Auth.AutoClose Then e.sqls.add("update [dbo].[Authority] set [autDocumentLink] = NULL where [autID] = " & Auth.ID)
  End Sub
End Class
