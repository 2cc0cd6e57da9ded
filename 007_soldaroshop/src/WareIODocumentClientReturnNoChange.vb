''' <summary>
''' Handles ware documents of type 44, returns from a customer of goods already written off, which
''' can only be opened as existing documents and never created blank. The constructor subscribes to
''' global document events, so completing or uncompleting any type 44 document is checked against
''' the sales order stored in its "returnorder" value. Completing requires that order to be
''' completed and either locked or included elsewhere, and each linked item's quantity must fit what
''' the order line still allows. Uncompleting requires the order to still exist.
''' </summary>
Public Class WareIODocumentClientReturnNoChange
    Inherits WareIODocument
    Public Overrides Sub CreateNew()
        ' A freshly built document is new, so CreateNew always ends in the error shown by Open.
        Dim doc = New WareDocument With {.Type = ID}
        Open(doc)
    End Sub

    Public Overrides ReadOnly Property ID As Integer
        Get
            ' The handlers below test WareDocument.Types.ClientReturnNoChange, also 44; change both together.
            Return 44
        End Get
    End Property


    Public Overrides ReadOnly Property Name As String
        Get
            Return "Возврат отписанного товара от покупателя"
        End Get
    End Property

    Public Overrides ReadOnly Property SmallImage As Image
        Get
            Return My.Resources.Resources.arrow_undo
        End Get
    End Property

    Public Overrides Sub Open(doc As WareDocument)
        If doc.IsNew Then
            UI.Error("Возврат от покупателя необходимо формировать из документов реализации")
            Return
        End If
        With New frmWareIODocumentClientReturn
            .Open(doc)
            .MdiParent = PrimaryWindow
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Linear search of the order's entries by ID that returns Nothing when none matches, so the
    ''' order's items must be loaded first.
    ''' </summary>
    Private Function GetOrderItem(c_order As Order, id As Integer) As OrderEntry
        For Each item As OrderEntry In c_order.Items
            If item.ID = id Then Return item
        Next
        Return Nothing
    End Function
    Public Sub New()
        MyBase.New()
        ' Handlers are attached per instance and receive every document's events, so each one
        ' filters on type 44 first.
        AddHandler GlobalEvents.WareDocumentBeforeComplete, AddressOf DoWareDocumentBeforeComplete
        AddHandler GlobalEvents.WareDocumentCompleteAccept, Sub(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
                                                                 If e.document.Type = WareDocument.Types.ClientReturnNoChange Then
                                                                 End If
                                                             End Sub
        AddHandler GlobalEvents.WareDocumentBeforeUnComplete, Sub(ByRef e As GlobalEvents.WareDocumentEventArgs)
                                                                   If e.document.Type = WareDocument.Types.ClientReturnNoChange Then
                                                                       Dim c_order As New Order(e.document.GetEx("returnorder", ""))
                                                                       ' An ID of 0 after loading is taken to mean the
                                                                       ' linked sales order was deleted, and uncompleting
                                                                       ' is blocked.
                                                                       If c_order.ID = 0 Then
                                                                           e.cancel = True
                                                                           e.exceptions.Add(New Exception("Связанный документ-реализация " & e.document.GetEx("returnorder", "") & " удален "))
                                                                       End If
                                                                   End If
                                                               End Sub
        AddHandler GlobalEvents.WareDocumentCompleteUnAccept, Sub(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
                                                                   If e.document.Type = WareDocument.Types.ClientReturnNoChange Then
                                                                   End If
                                                               End Sub
    End Sub

    Private Sub DoWareDocumentBeforeComplete(ByRef e As WareDocumentEventArgs)
        If e.document.Type <> WareDocument.Types.ClientReturnNoChange Then Return

        Dim c_order As New Order(e.document.GetEx("returnorder", ""))
        If Not c_order.Completed Then
            e.cancel = True
            e.exceptions.Add(New Exception("Исходная реализация " & c_order.ID & " не проведена."))
            Return
        End If
        ' The check fails only when the order is neither locked nor included in another document,
        ' that is, IncludedIn is 0.
        If (Not c_order.Locked) And (c_order.IncludedIn = 0) Then
            e.cancel = True
            e.exceptions.Add(New Exception("Исходная реализация №" & c_order.ID & " не отписана. Данный вид возврата проводится только по отписанным реализациям."))
            Return
        End If

        ' Loads the order's entries so that GetOrderItem can find the referenced lines.
        c_order.FillItems()
        For Each item As WareDocumentsEntry In e.document.items
            Dim c_refid As Integer = item.ExGet("returnid", 0)
            ' Items without a positive "returnid" are not tied to an order line and skip every
            ' quantity check.
            If c_refid > 0 Then
                If GetOrderItem(c_order, c_refid) Is Nothing Then
                    e.cancel = True
                    e.exceptions.Add(New Exception("Не найдена запись по ссылке: " & c_refid))
                    Return
                End If
                With Program.Session.ExecuteReader("exec shop_wio_clientreturnentry " & c_refid)
                    If .Read Then
                        ' The allowed quantity is indoc plus this item's "returnoffset" minus
                        ' returned, so indoc 10, offset 2 and returned 5 allow 7, and a count of 8
                        ' cancels. This case does not stop the loop, so later items can still add
                        ' their own errors.
                        If .Item("indoc") + CDbl(item.ExGet("returnoffset", 0)) - .Item("returned") < item.Count Then
                            .Close()
                            e.cancel = True
                            e.exceptions.Add(New Exception("Объем возвратов по товару превысел количество в документе"))
                        End If
                    End If
                    .Close()
                End With
            End If
        Next

    End Sub


End Class
