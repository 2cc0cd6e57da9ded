' Part of the warehouse check form, holding its nested data classes. CountData reads one
' count-history row, and CheckEntry represents one checked good, whose AddCount records a signed
' change in counted quantity. When the change is marked reduced, AddCount loads the WMS queue
' package linked to the entry's guid. It compares each destination's Moved quantity with what is
' already queued, then grows, creates or discards logistics tasks to match before saving the
' package. It then inserts a WareCheckCounts row, notifies the parent check of the new history id,
' and adds the change to counted only when the session records no error.
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.services.SQL
Imports soldaro.wms.ext
Imports lordetra.ui
Imports lordetra.services

Partial Public Class frmWareCheck
    Inherits System.Windows.Forms.Form

    Private Delegate Sub OnBarcodeCallback(ByVal bd As GlobalBarcode.BarcodeDataEventArgs)

#Region "Форма перемещения товара"

    Private Class PrintTask

        Public wh As QuickWarehouse
        Public need As Double = 0


    End Class

#End Region


#Region "История."
    ''' <summary>
    ''' One row of dbo.warecheck_history, built either from an open reader or by loading it by
    ''' wccID.
    ''' </summary>
    Private Class CountData

        Public ID As Integer
        Public Code As Integer
        Public Name As String
        Public Source As Integer
        Public SourceData As String
        Public Computer As String
        Public Author As String
        Public DateTime As DateTime
        Public Count As Double

        ''' <summary>
        ''' The entry's own name wceName wins; tvName is used only when it is empty.
        ''' </summary>
        Private Sub LoadInfo(ByVal reader As SessionReader)
            ID = reader.Item("wccID")
            Code = reader.Item("wceCode")
            Name = reader.Item("wceName")
            If Name = "" Then Name = reader.Item("tvName")
            Source = reader.Item("wccSource")
            SourceData = reader.Item("wccSourceData")
            Computer = reader.Item("wccComputer")
            Author = reader.Item("mngName")
            DateTime = reader.Item("wccDate")
            Count = reader.Item("wccCount")
        End Sub


        ''' <summary>
        ''' Reads the current row without advancing or closing the reader, which stays with the
        ''' caller.
        ''' </summary>
        Public Sub New(ByVal reader As SessionReader)
            LoadInfo(reader)
        End Sub

        ''' <summary>
        ''' If no row matches, the fields keep their defaults, for example ID 0 and Name Nothing.
        ''' </summary>
        Public Sub New(ByVal id As Integer)
            Dim reader As SessionReader = Session.ExecuteReader("select * from dbo.warecheck_history where wccID = " & id)
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End Sub

    End Class


#End Region

#Region "Модель товарной номенклатуры. Запись о проверке."
    Partial Private Class CheckEntry

        Public ReadOnly id As Integer
        ''' <summary>
        ''' Link key of this entry's WMS queue package, used together with IOSource.CheckMove.
        ''' </summary>
        Public ReadOnly guid As Guid
        ''' <summary>
        ''' Running total for the entry; AddCount adds each accepted change to it, and a reduced
        ''' change may not take it below zero.
        ''' </summary>
        Public counted As Double
        Public ReadOnly goodcode As Integer
        Public ReadOnly goodname As String
        ''' <summary>
        ''' devision is the source for new tasks on goods of type Good; checkdevision gives the
        ''' warehouse that destinations are compared against and is the source for other types.
        ''' </summary>
        Public ReadOnly devision As Integer
        Public ReadOnly checkdevision As Integer
        Public ReadOnly ParentCheck As WareCheck


#Region "Класс - результат поиска по складу"
        ''' <summary>
        ''' One destination row for the entry. Count and destination are fixed when it is read,
        ''' while Moved starts at 0 and is writable; AddCount treats Moved as the quantity that
        ''' should be queued for that destination.
        ''' </summary>
        Private Class DistributeInfo
            Public ID As Integer
            Public ReadOnly Count As Double = 0
            Public ReadOnly DestinationWH As Integer
            Public ReadOnly DestinationDev As Integer
            Public Moved As Double = 0

            Public Sub New(ByVal reader As SessionReader)
                ID = reader.Item("wcerID")
                Count = reader.Item("wcerCount")
                ' The destination warehouse is derived from the division. A row without
                ' destDevision closes the reader and throws with the name of the wcerDestination
                ' warehouse, so the caller's reader cannot be used afterwards.
                If Not IsDBNull(reader.Item("destDevision")) Then
                    DestinationDev = reader.Item("destDevision")
                    Dim dev As Devision = Devisions(DestinationDev)
                    DestinationWH = dev.Warehouse
                    dev = Nothing
                Else
                    Dim destwarehouse As Integer = reader.Item("wcerDestination")
                    reader.Close()
                    Dim wh As New Warehouse(destwarehouse)
                    Throw New Exception("Не удалось определить отдел приходывания товара для подразделения " & wh.Name)
                End If


            End Sub
        End Class
#End Region


#Region "Управление количеством"

        ''' <summary>
        ''' Example: items of 2 and 3 going to division 7 and one of 5 going to division 8 give 5
        ''' for destid 7.
        ''' </summary>
        Private Function GetCountByDest(ByVal pack As WMSQueuePackage, ByVal destid As Integer) As Double
            Return pack.Items.Where(Function(i) i.ResultDestination = destid).Select(Function(i) i.Count).Sum
        End Function

        ''' <summary>
        ''' Totals every item in the package, whatever its destination or status.
        ''' </summary>
        Private Function GetCountSend(ByVal pack As WMSQueuePackage) As Double
            Return pack.Items.Select(Function(i) i.Count).Sum
        End Function


        ''' <summary>
        ''' count is a signed change; source and sourcedata go into the history row, isReduced turns
        ''' on the WMS queue adjustment, and GUI decides whether errors are shown. Returns True only
        ''' after a history insert with no session error.
        ''' </summary>
        Public Function AddCount(ByVal count As Double, ByVal source As Integer, ByVal sourcedata As String, ByVal isReduced As Boolean, Optional ByVal GUI As Boolean = True) As Boolean
            'Добавляем количество. Делаем запись в истории WMS
            'Вносим изменения в суммарное количество (счетчик, будучи обновленным карточкой должен сохраняться изменения счетчика)
            'Делаем запись в истории
            If isReduced Then

                'Формируем пакет
                Dim pack As New WMSQueuePackage
                pack.LoadByLink(Me.guid, IOSource.CheckMove)

                Dim listreduce As List(Of frmWareCheck.CheckEntry.DistributeInfo)
                Dim destdevision As Devision

                ' needreduce is the total after the change. For example, counted 5 with count -7
                ' gives -2, and the call stops before anything is written.
                Dim needreduce As Double = counted + count
                If needreduce < 0 Then Return False
                listreduce = Me.GetReduce(Me.id, needreduce)
                destdevision = Devisions(Me.checkdevision)

                ' In this branch cntremoved snapshots the queued total, so the amount this call
                ' adds can be measured after the loop.
                If count > 0 Then
                    'При добавлении товара, обрабатываем наличие в пакете. Добавляем количество при необходимости.
                    Dim cntremoved As Double = GetCountSend(pack)

                    For Each ldistribute In listreduce

                        ' Destinations on the check division's own warehouse are skipped, so only
                        ' transfers to other warehouses are queued.
                        If ldistribute.DestinationWH <> destdevision.Warehouse Then
                            Dim curcount As Double = GetCountByDest(pack, ldistribute.DestinationDev)
                            ' needcount is the shortfall: Moved 10 with 6 already queued to that
                            ' division gives 4.
                            Dim needcount As Double = ldistribute.Moved - curcount
                            If needcount > 0 Then
                                'Добавляем товар в начатую задачу отдела
                                For Each i In pack.Items.Where(Function(ii) ii.ResultDestination = ldistribute.DestinationDev)
                                    ' The whole shortfall goes into the first matching item with
                                    ' status 1 or 2; any later matching items get 0 added.
                                    If i.Status = 1 Or i.Status = 2 Then
                                        i.Count += needcount
                                        needcount = 0
                                    End If
                                Next

                                'Досоздаем задачу логистики
                                If needcount > 0 Then
                                    'Необходимо создать новую задачу на логистику. Расчет что товар вернется на склад.
                                    Dim lio As New WMSQueueIO(0)
                                    With lio
                                        .Source = IOSource.CheckMove
                                        .SourceEx = "Пакет " & ParentCheck.ID
                                        .Status = 2 'Необходимо обновить счетчик товар "уже" может быть возвращен
                                        .Link = Me.guid

                                        'Выбираем с какой точки перебрасывать товар
                                        Dim sdevision As Devision 'Отдел откуда списываеться товар
                                        Dim gd As New GoodData(Me.goodcode)
                                        ' Only goods of type Good carry large flag, weight, volume
                                        ' and priority 350, and they are sourced from devision.
                                        ' Other types come from checkdevision and get priority 100
                                        ' below.
                                        If gd.Type = Good.Types.Good Then
                                            .Code = gd.Code
                                            .IsLarge = gd.IsLarge
                                            .Weight = gd.Weight
                                            .Volume = gd.VolumeM3
                                            .Priority = 350
                                            sdevision = Devisions(devision) 'Значение отдела где работает кладовщик это передача остатков. Со склада забираем товар туда же. В лом пилить колонку привязку кладовщика к складу
                                        Else
                                            sdevision = Devisions(checkdevision)
                                        End If

                                        'Сохраняем новый пакет
                                        .Name = goodname
                                        .Count = needcount
                                        If gd.Type <> Good.Types.Good Then .Priority = 100

                                        ' The destination warehouse and division of the new task
                                        ' both come from the distribution row's division.
                                        Dim destdev As Devision = Devisions(ldistribute.DestinationDev)
                                        .SourceDevision = sdevision.ID
                                        .SourceWH = sdevision.Warehouse
                                        .DestinationWH = destdev.Warehouse
                                        .DestinationDevision = destdev.ID
                                    End With
                                    pack.Add(lio)
                                End If

                            End If
                        End If

                    Next
                    ' realcount is what this call actually queued, rounded to 4 places. For
                    ' example, 12 queued before and 15 after gives 3.
                    Dim realcount As Double = Math.Round(GetCountSend(pack) - cntremoved, 4, MidpointRounding.AwayFromZero)

                    ' Queuing more than count fails the call before the package is saved or any
                    ' history row is written.
                    If realcount > count Then
                        If GUI Then
                            UI.Error("Добавленное количество не соответствует сформированной очереди! Срочно обратитесь к разработчику.")
                        End If
                        Return False
                    End If

                ElseIf count < 0 Then
                    'Для начала удаляем товар необработанной очереди
                    listreduce.Reverse()
                    ' Destinations are visited in reverse list order, and needcount is the queued
                    ' excess over Moved. For example, 8 queued with Moved 5 gives 3 to remove.
                    For Each ldistribute In listreduce
                        Dim curcount As Double = GetCountByDest(pack, ldistribute.DestinationDev)
                        Dim needcount As Double = curcount - ldistribute.Moved
                        If needcount > 0 Then
                            'Уменьшаем необработанные задачи (задачу отдела) в начатой задачи отдела
                            For Each i In pack.Items.Where(Function(ii) ii.ResultDestination = ldistribute.DestinationDev And (ii.Status = 1 Or ii.Status = 2))
                                If i.Count <= needcount Then
                                    i.Discard("Правка пакета")
                                    needcount -= i.Count
                                ElseIf i.Count > needcount Then
                                    i.Count -= needcount
                                    needcount = 0
                                End If
                                If needcount = 0 Then Exit For
                            Next
                            ' Any excess left means the remaining queued items are in other
                            ' statuses. The call fails without saving the package or writing
                            ' history.
                            If needcount > 0 Then
                                If GUI Then
                                    Dim d As Devision = Devisions(ldistribute.DestinationDev)
                                    Dim wh As New Warehouse(d.Warehouse)
                                    UI.Error(String.Format("Не удалось аннулировать задачу логистики для поствки {0} ед. по направлению: {1} / {2}. Если начата обработка очереди - необходимо сбросить статус задачи до не обработанной.", needcount, wh.Name, d.Name))
                                End If
                                Return False
                            End If
                        End If
                    Next
                End If
                ' The package is saved only when it holds items, and a failed save throws the
                ' session's last exception instead of returning False.
                If pack.Items.Count > 0 Then
                    If pack.Save = False Then
                        Throw Session.LastException
                    Else
                        Debug.Print("SAVED OK")
                    End If
                End If

            End If

            ' The history row cuts the computer name and source data to 20 characters and stores
            ' the count rounded to 4 places.
            Dim sql As New classSQLCollection
            With sql
                .Add("[wccComputer]", Mid(CompName, 1, 20))
                .Add("[wccEntry]", id)
                .Add("[wccCount]", Math.Round(count, 4, MidpointRounding.AwayFromZero))
                .Add("[wccSource]", source)
                .Add("[wccSourceData]", Mid(sourcedata, 1, 20))
            End With

            Dim history As Integer
            ' The batch ends with select @@identity, so the scalar result is the id of the
            ' inserted history row.
            history = CType(Session.ExecuteScalar("insert into [dbo].[WareCheckCounts] " & sql.InsertData() & vbCrLf & "select @@identity"), Integer)
            'созданная запись в истории будет доступна для последующего отката после закрытия формы проверки, т.к. проверка сохраняет все изменения
            If history > 0 AndAlso Session.LastException Is Nothing Then ParentCheck.OnNewHistoryItem(history)
            ' counted changes only when the session reports no error. A failed insert therefore
            ' leaves the total as it was, even after a WMS package was already saved.
            If Session.LastException Is Nothing Then
                counted += count
                Return True
            Else
                If GUI Then
                    UI.Error("Не удалось добавить в пакет")
                End If
                Return False
            End If
        End Function


#End Region

    End Class
#End Region

End Class
