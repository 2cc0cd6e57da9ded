''' <summary>
''' Приходная накладная (поступление товаров с заказом (по путевке))
''' </summary>
Public Class WareIODocumentPersonalInvoice
    Inherits soldaro.shop.WareIODocument
    ''' <summary>
    ''' Builds a WareDocument from 0 and Nothing, stamps it with this type's ID and passes it to
    ''' Open, so new and existing documents go through the same form.
    ''' </summary>
    Public Overrides Sub CreateNew()
        Dim doc As shop.WareDocument
        doc = New shop.WareDocument(0, Nothing)
        doc.Type = Me.ID
        Me.Open(doc)
    End Sub
    Public Overrides ReadOnly Property ID As Integer
        Get
            ' Type code 10 is the value the completion handler in the constructor compares
            ' against, so changing it changes which documents get checked.
            Return 10
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Приходная накладная (заказы)"
        End Get
    End Property
    Public Overrides ReadOnly Property Description As String
        Get
            Return "Поступление товаров под заказ"
        End Get
    End Property
    ''' <summary>
    ''' Each call creates a new form instance and keeps no reference to it here.
    ''' </summary>
    Public Overrides Sub Open(ByVal doc As shop.WareDocument)
        With New frmWareIODocumentPersonalInvoice
            .Open(doc)
        End With
    End Sub
    Public Sub New()
        ' The handler is added on every construction, so each instance adds its own subscription
        ' to the shared event.
        AddHandler shop.GlobalEvents.WareDocumentBeforeComplete, Sub(ByRef e As shop.GlobalEvents.WareDocumentEventArgs)
                                                                     If e.document.Type <> Me.ID Then Exit Sub
                                                                     ' An empty external number cancels completion and
                                                                     ' adds an error saying the incoming document number
                                                                     ' is missing.
                                                                     If e.document.ExternalNumber = "" Then
                                                                         e.cancel = True
                                                                         e.exceptions.Add(New System.Exception("Не указан номер входящего документа"))
                                                                     End If

                                                                 End Sub
    End Sub
End Class
