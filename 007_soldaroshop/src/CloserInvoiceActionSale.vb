''' <summary>
''' Handles shortages by building, for each check packet, one order of ordType 2 addressed to the
''' contract's client. DoAction looks for an earlier order tagged with the packet in sourcecheck,
''' and uncompletes and clears it if one exists. It then refills the header from the packet, the
''' contract and the source document, adds a return line for each linked item with a positive
''' shortfall, and completes the order. UnAction finds the same order and uncompletes and clears it,
''' throwing if either step fails. Because the lookup uses the sourcecheck tag, closing the packet
''' again reuses the same order.
''' </summary>
Public Class CloserInvoiceActionSale
    Inherits CloserInvoiceAction

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "backsale"
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Обратная реализация"
        End Get
    End Property

    Public Overrides Function IsMustBeMe(ByVal source As WareDocument, ByVal cont As Contract, ByVal we As WareCheckCloser.ApplyData) As Integer
        ' Rates 80 when Count minus CheckCount plus MaterialReturn is positive. Count 10,
        ' CheckCount 8 and MaterialReturn 0 give 2. Count 10, CheckCount 12 and MaterialReturn 3
        ' give 1, so a surplus line with a large enough return also qualifies.
        If we.Count - we.CheckCount + we.MaterialReturn > 0 Then
            Return 80
        Else
            Return 0
        End If
    End Function

    Public Overrides Function DoAction(ByVal source As WareDocument, ByVal cont As Contract, ByVal check As WareCheck, ByVal items As System.Collections.Generic.List(Of WareCheckCloser.ApplyData)) As Boolean
        'Обратная реализация в адрес покупателя по контракту
        Dim ordid As Integer = DatabaseServices.IsNull(Program.Session.ExecuteScalar("select ordID from [dbo].[Orders] where [ordType] = 2 and isnull(ordEx.value('(data/sourcecheck)[1]','int'),0) = " & check.ID), 0)
        ' orig and ro refer to the same object, so fields set through ro are saved with orig.
        Dim orig As New Order(ordid), ro As Order = orig
        ' An existing order has to be uncompleted before Clear. If uncompleting fails, the action
        ' returns False and nothing is rebuilt.
        If Not ro.IsNew Then
            If ro.Completed Then
                Dim ur As OrderType.CompleteResult = ro.GetDefinition().UncompleteDocument(orig, False)
                If ur.ResultCode = OrderType.CompleteResult.Results.ok Then
                    orig.QuickReload()
                Else
                    Return False
                End If
            End If
            If Not ro.Clear() Then Return False
        End If
        If check.Devision > 0 Then
            ro.Devision = check.Devision
        Else
            ' When the packet has no division, the division used by the most entries in the packet
            ' is taken. The current division is the fallback when the query yields 0.
            ro.Devision = Program.Session.ExecuteScalar("select top 1 wceDevision from  WareCheckEntry
                                                    where wceDocument = " & check.ID & " and wceDevision > 0
                                                    group by wceDevision
                                                    order by count(*) desc")
            If ro.Devision = 0 Then ro.Devision = DevisionServices.CurrentDevision.ID
        End If
        ' When the packet has been closed before, the order keeps the first close date, so
        ' reopening and closing again does not move it.
        If check.FirstClose = Nothing Then
            ro.Date = Now
        Else
            ro.Date = check.FirstClose
            ro.FirstComplete = check.FirstClose
        End If
        ro.Contract = cont.ID
        ro.Client = cont.Client
        ro.Getter = cont.Getter
        ro.Type = Order.OrderType.recall
        ro.Comment = "Возврат по приходу №" & source.ExternalNumber & " от " & source.Date.ToShortDateString & ", (рег №" & source.ID & "), пакет: " & check.ID
        If Not source.GetDefinition().ParceReturn(source, orig) Then Return False
        orig.SetEx("sourcecheck", check.ID)
        If Not orig.Save Then Return False
        orig.FillItems()
        source.FillItems()
        For Each ad As WareCheckCloser.ApplyData In items
            If ad.Link > 0 Then
                ' Uses the same quantity formula as IsMustBeMe, so only lines that would rate this
                ' action above 0 get a return. Lines without a Link are skipped.
                If ad.Count - ad.CheckCount + ad.MaterialReturn > 0 Then
                    ' A linked item missing from the source aborts the action with an exception.
                    ' The order saved above is left uncompleted.
                    If Not source.Items.Contains(CStr(ad.Link)) Then Throw New Exception("Не найден исходный складской документ: " & check.ID)
                    Dim wi As WareDocumentsEntry = source.Items(CStr(ad.Link))
                    If Not wi.GoodData.GetDefinition().CreateReturn(source, wi, ad.Count - ad.CheckCount + ad.MaterialReturn, orig) Then Throw New Exception("Не удалось сформировать возврат по позиции: " & wi.Name)
                End If
            Else
            End If
        Next
        Try
            ' A completion that throws is reported as False instead of being passed to the caller.
            orig.GetDefinition().CompleteDocument(orig, False)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    Public Overrides Function UnAction(check As WareCheck) As Boolean
        Dim ordid As Integer = DatabaseServices.IsNull(Program.Session.ExecuteScalar("select ordID from [dbo].[Orders] where [ordType] = 2 and isnull(ordEx.value('(data/sourcecheck)[1]','int'),0) = " & check.ID), 0)
        If ordid > 0 Then
            Dim ro As New Order(ordid)
            Dim ur As OrderType.CompleteResult = ro.GetDefinition().UncompleteDocument(ro, False)
            If ur.ResultCode <> OrderType.CompleteResult.Results.ok Then
                Dim ur1 As Exception = Nothing
                If ur.Exceptions.Count > 0 Then ur1 = ur.Exceptions.First
                ' The first exception from the uncomplete result, if there is one, becomes the
                ' inner exception, so its cause travels with the error.
                Throw New Exception("При снятии с проведения обратной реализации №" & ordid & " по пакету проверки №" & check.ID & " возникла проблема.", ur1)
            End If
            If Not ro.Clear Then Throw New Exception("Обратная реализация №" & ordid & " снята с проведения, но очистить ее от содержимого не удалось (пакет №" & check.ID & ").", Program.Session.LastException)
        End If
        Return True
    End Function

    Public Overrides ReadOnly Property Scope() As String
        Get
            Return "Недостача"
        End Get
    End Property
End Class
