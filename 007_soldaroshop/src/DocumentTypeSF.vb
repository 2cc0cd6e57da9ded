' Implements an official document type that can be multiplied, can be linked to several orders,
' and is numbered in scope 2 with a yearly numeration scope. Creation is refused for certain
' contract modes, contract types and client types. Printing first marks the document as output and
' then loads its report, with the contract's contacts as receivers and a click handler that opens
' a payment document form. Construction registers a barcode command that marks a scanned document
' as received signed, plus a handler that blocks un-completing an order while it has output
' documents.
Imports soldaro.pos

Public Class DocumentTypeSF
    Inherits DocumentType

    Public Overrides ReadOnly Property NeedAuthority As Boolean
        Get
            Return True
        End Get
    End Property
    ''' <summary>
    ''' A contract in mode "1", or of type 402 or 0, does not allow this document.
    ''' </summary>
    Public Overrides Function CanCreate(ByVal cont As Contract) As Boolean
        Select Case cont.GetEx("docmode", "")
            Case "1"
                Return False
        End Select

        If {402, 0}.Contains(cont.Type) Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Client and contract types for which the order-aware CanCreate refuses creation. Contract
    ''' type 402 is also checked earlier in that method.
    ''' </summary>
    Public Shared c_lockedclienttype() As Integer = {3}
    Public Shared c_lockedcontracttype() As Integer = {-1, 402}

    Public Overrides ReadOnly Property IsOfficial As Boolean
            Get
                Return True
            End Get
        End Property

    Public Overrides Function CanCreate(ByRef ord As Order, ByVal cont As Contract) As Boolean
        ' The cheap order and contract checks come first, so the client record is loaded only once
        ' the order is saved, has items and the contract mode allows it.
        If ord.Client = 0 Then Return False
        If {402}.Contains(cont.Type) Then Return False
        If ord.IsNew Then Return False
        If ord.Items Is Nothing Then Return False
        If ord.Items.Count = 0 Then Return False

        Select Case cont.GetEx("docmode", "")
            Case "1"
                Return False
        End Select

        Dim cl As New Client(ord.Client)
        If c_lockedclienttype.Contains(cl.Type) Then Return False
        If c_lockedcontracttype.Contains(cont.Type) Then Return False
        Return True
    End Function

    Public Overrides ReadOnly Property ShowIndex As Integer
        Get
            Return 500
        End Get
    End Property

    Public Overrides ReadOnly Property CanMultiply As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function CanPrint(ByVal doc As soldaro.shop.OrderDocument) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property NumberScopeID As Integer
        Get
            Return 2
        End Get
    End Property


    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 2
        End Get
    End Property

    Public Overrides ReadOnly Property MultyLinked As Boolean
        Get
            Return True
        End Get
    End Property

    Private Delegate Sub ClickPayHandler(f As soldaro.services.Reporting.frmReport)

    Private Sub ClickPay(f As soldaro.services.Reporting.frmReport)
        Dim df As New frmDocumentTypeSFpaymentdoc
        ' The report's Tag holds the document set in LoadReport, and the report is refreshed only
        ' when the payment form returns True.
        If df.Edit(CType(f.Tag, OrderDocument)) = True Then
            f.RefreshReport()
        End If

    End Sub
    Protected Overrides Function LoadReport(ByVal doc As soldaro.shop.OrderDocument) As soldaro.services.Reporting.frmReport
        Dim rep As New soldaro.services.Reporting.frmReport
        Dim cparam As New Collection
        cparam.Add(New frmReport.ReportSettings.ReportParams("docid", doc.ID))
        Dim cont As New Contract(doc.Contract)
        rep.Receivers.AddRange(cont.GetContacts())
        ' For contracts of the listed types, ReceiversFixed is set after the contract contacts are
        ' added as receivers.
        If {31, 200, 1, 400, 3, 4, 24}.Contains(cont.Type) Then rep.ReceiversFixed = True

        rep.Tag = doc
        rep.LoadReport(".\reports\repDocumentSF.rpt", Program.Session, cparam)
        rep.Text = "Счет-фактура №" & doc.Number
        ' Clicking the "paymentdoc" element of the report calls ClickPay with this form.
        rep.AddClickHandler("paymentdoc", New ClickPayHandler(AddressOf ClickPay))
        Return rep
    End Function

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Счет-фактура"
        End Get
    End Property

    Public Overrides ReadOnly Property NeedSign As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property NumberScope As soldaro.shop.DocumentType.NumberingScope
        Get
            Return NumberingScope.self
        End Get
    End Property

    Protected Overrides Function PrePrint(ByVal doc As soldaro.shop.OrderDocument) As Boolean
        ' A Date.MinValue in Outputed means the document has no output mark yet. The mark is set
        ' on the first print, and if setting it fails, printing stops.
        If doc.Outputed = Date.MinValue Then
            If doc.MakeOutput = False Then
                UI.Error("Не удалось установить пометку о выдаче")
                Return False
            End If
        End If
        ' This branch is reached only by a subclass whose ID is 6, which then defers to the UPD
        ' form's PrePrint.
        If Me.ID = 6 Then
            Dim frm As New frmDocumentTypeUPD
            Return frm.PrePrint(doc)
        End If
        Return True
    End Function

    Public Overrides ReadOnly Property NumerationScope As soldaro.shop.DocumentType.NumerationScopes
        Get
            Return NumerationScopes.year
        End Get
    End Property

    Public Overrides Function PreOutputReturn(ByVal doc As soldaro.shop.OrderDocument) As Boolean
        Return MyBase.PreOutputReturn(doc)

    End Function

    Public Delegate Sub SFApplyCallback(e As pos.GlobalBarcode.BarcodeDataEventArgs)


    Public Sub SFApply(ByVal e As GlobalBarcode.BarcodeDataEventArgs)
        ' Barcode events can arrive off the UI thread, so the call is re-dispatched onto the
        ' primary window's thread and this invocation ends.
        If soldaro.pos.Program.PrimaryWindow.InvokeRequired Then
            Dim rc = New SFApplyCallback(AddressOf SFApply)
            soldaro.pos.Program.PrimaryWindow.Invoke(rc, New Object() {e})
            Exit Sub
        End If
        If pos.Rights.GetRight("doc_cansetsigned") <> "True" Then
            UI.Warning("Нет доступа на установку пометки о получении подписанной версии документа")
            Exit Sub
        End If
        ' The third ':'-separated field holds the document ID and version in hex, separated by
        ' '/'. For example, "1A/3" gives document 26, version 3.
        Dim smasives() As String = e.Barcode.Split(":")
        Dim smasives2() As String = Split(smasives(2), "/")
        Dim docid As Integer = Val("&H" & smasives2(0))
        Dim docver As Integer = Val("&H" & smasives2(1))
        Dim doc As New OrderDocument(docid)
        ' A scanned version older than the stored one is rejected, so only the current version can
        ' be marked as signed.
        If docver < doc.Version Then
            UI.Warning("Имеется более новая версия счет-фактуры")
            Exit Sub
        End If

        ' The next checks run in order: links must load, the contract must have signdocs set to
        ' "True", the document must be marked as output, and it must not already be marked signed.
        ' Only then is SetSigned called.
        If doc.ReFillLinks = False Then
            UI.Warning("Не удалось проверить ссылки на документ")
            Exit Sub
        End If
        Dim cont As New Contract(doc.Contract)
        If cont.GetEx("signdocs", "") <> "True" Then
            UI.Error("По договору для которого сформирован этот документ не осуществляется контроль по получению подписанных документов")
            Exit Sub
        End If


        If doc.Outputed = Date.MinValue Then
            UI.Error("Этот документ не помечен как выданный, следовательно пометку о получении подписанного экземпляра получить не возможно.")
            Exit Sub
        End If

        If doc.IsSigned Then
            UI.Alert("Этот документ уже имеет пометку о получении подписанной версии.")
            Exit Sub
        End If

        If doc.SetSigned Then
            UI.Alert(String.Format("Пометка о получении подписанной версии документа: {0} №{1} от {2} (рег. № {3}) успешно установлена", doc.TypeDefinition.Name, doc.Number, doc.Date, doc.ID))

        Else
            UI.Error(Program.Session.LastException.Message)
        End If

    End Sub
    Public Overridable Sub AddCommands()
        pos.GlobalBarcode.AddBarcodeCommand("AB", New SFApplyCallback(AddressOf SFApply))
        ' Before an order is un-completed, and unless another handler has already cancelled, a
        ' stored procedure counts the order's output documents. Any count above zero cancels the
        ' operation and adds an explanatory exception.
        AddHandler GlobalEvents.OrderBeforeUnComplete,
            Sub(ByRef e As GlobalEvents.OrderEventArgs)
                If e.cancel Then Exit Sub
                Dim cnt As Integer = Program.Session.ExecuteScalar("exec shop_checkoutputeddocs " & e.ord.ID)
                If cnt > 0 Then
                    e.cancel = True
                    e.exceptions.Add(New HelpedExceptions("Для данной реализации имеются выданные документы, без возврата которых снятие с проведения не допустимо.", "http://ya.ru/"))
                End If
            End Sub
    End Sub
    ''' <summary>
    ''' Every construction registers both the barcode command and the event handler.
    ''' </summary>
    Sub New()
        AddCommands()
    End Sub


    Public Overrides ReadOnly Property HaveWizard() As Boolean
        Get
            Return True
        End Get
    End Property

End Class
