' Defines the goods-movement document type (ID 1): it creates one through a destination-picker
' dialog, opens it in an MDI child form, and hooks global document events. On acceptance, the
' accept handler appends SQL to e.sql. When source and destination share a warehouse it adds
' direct WareIO rows; otherwise it adds the statements produced by WMSPackageMoving. Before
' un-acceptance it refuses if linked WMS queue tasks are already being processed, and on
' un-acceptance it queues deletion of those tasks. Each handler ignores documents whose Type
' differs from this ID.
Imports soldaro.services
Imports soldaro.pos
Imports soldaro.robot.command
Imports soldaro.device.client
Imports GemBox.Spreadsheet
Imports System.ComponentModel

Public Class WareIODocumentMoving
    Inherits WareIODocument

#Region "Реализация"

    ''' <summary>
    ''' Shows the destination picker modally; only on OK is a new WareDocument (ID 0) built for the
    ''' current division with type 1, the chosen division's ID stored as the "destination" extended
    ''' value, then saved and opened. Cancelling creates nothing.
    ''' </summary>
    Public Overrides Sub CreateNew()
        Dim frm As New frmWareIODocumentMovingCreate
        If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim Doc As New WareDocument(0, Nothing)
            Doc.Devision = DevisionServices.CurrentDevision.ID
            Doc.Type = ID
            Doc.SetEx("destination", frm.SelectedDevision.ID)
            frm = Nothing
            Doc.Save(Nothing)
            Me.Open(Doc)
        End If
    End Sub

    ''' <summary>
    ''' Document type code; CreateNew stamps new documents with it and every event handler below
    ''' compares e.document.Type against it.
    ''' </summary>
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 1
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Перемещение ТМЦ"
        End Get
    End Property

    Public Overrides ReadOnly Property QuickAccess As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property Description As String
        Get
            Return "Перемещение ТМЦ в пределах торговой сети"
        End Get
    End Property

    Public Overrides ReadOnly Property LargeImage As Image
        Get
            Return My.Resources.table_refresh_32
        End Get
    End Property

    ''' <summary>
    ''' Opens the document in a new editing form made an MDI child of the program's primary window.
    ''' </summary>
    Public Overrides Sub Open(ByVal doc As WareDocument)
        Dim frm As New frmWareIODocumentMoving
        With frm
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .OpenDocument(doc)
        End With
    End Sub

    ''' <summary>
    ''' Attaches the three global event handlers; each constructed instance adds its own set, and
    ''' each handler returns early for documents of other types.
    ''' </summary>
    Sub New()
        AddHandler GlobalEvents.WareDocumentCompleteAccept, Sub(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
                                                                If e.document.Type <> ID Then Return
                                                                e.sql.Add("print 'Перемещение: Проводки по складу'")
                                                                Dim sqlInsert As String = ""

                                                                ' A missing "destination" falls back to "0", so CInt
                                                                ' gives 0 and acceptance is aborted by the exception
                                                                ' below, just as it is for a document with no items.
                                                                Dim deviso As Integer = CInt(e.document.GetEx("destination", "0"))

                                                                If deviso = 0 Then
                                                                    Throw New Exception("Не указан склад получатель проведение не возможно")
                                                                End If
                                                                If e.document.Items.Count = 0 Then Throw New Exception("Перемещение пустое")
                                                                'проверим склад документа и получателя, если разные то формируем заявку на перевозку  
                                                                Dim cnt As Integer = 0
                                                                Dim deviSource As Integer
                                                                ' The source division is read from the item at index
                                                                ' 1 alone, and that single value decides the branch
                                                                ' for the whole document.
                                                                deviSource = CType(e.document.Items(1), WareDocumentsEntry).Devision
                                                                Dim dSource As Devision = Devisions(deviSource)
                                                                ' Both divisions come from the Devisions lookup; if
                                                                ' their warehouses match, stock is booked with
                                                                ' direct WareIO rows, otherwise the move goes
                                                                ' through WMSPackageMoving.
                                                                Dim dTarget As Devision = Devisions(deviso)
                                                                '*** WMS start
                                                                If dSource.Warehouse = dTarget.Warehouse Then
                                                                    '*** WMS end
                                                                    For Each defrow As WareDocumentsEntry In e.document.Items
                                                                        ' Only items whose good type is Good are booked;
                                                                        ' other types get no WareIO row.
                                                                        If defrow.GoodData.Type <> Good.Types.Good Then Continue For
                                                                        Dim row As New SQL.classSQLCollection
                                                                        With row
                                                                            .Add("wioLink", e.document.GUID, False)
                                                                            .Add("wioDirectLink", defrow.GUID, False)
                                                                            .Add("wioDate", e.document.Date, False)
                                                                            .Add("wioGood", defrow.Code, False)
                                                                            ' Each row books the negated item count at the item
                                                                            ' price against the destination division, linked to
                                                                            ' both the document GUID and the item GUID.
                                                                            .Add("wioCount", -defrow.Count, False)
                                                                            .Add("wioPrice", defrow.Price, False)
                                                                            .Add("wioDevision", deviso, False)
                                                                            .Add("wioActive", True, False)
                                                                        End With
                                                                        ' Rows are joined into one multi-row INSERT: the
                                                                        ' first row uses InsertData, and later ones use
                                                                        ' InsertData(True) after a comma and line break.
                                                                        If sqlInsert = "" Then
                                                                            sqlInsert = "INSERT INTO WareIO " & row.InsertData
                                                                        Else
                                                                            sqlInsert += ", " & vbCrLf & row.InsertData(True)
                                                                        End If
                                                                        ' cnt is checked before it is incremented, so it
                                                                        ' reaches 500 on the 501st row and each flushed
                                                                        ' statement holds 501 rows; for example, 1200 goods
                                                                        ' rows give statements of 501, 501 and 198 rows.
                                                                        If cnt = 500 Then
                                                                            e.sql.Add(sqlInsert)
                                                                            cnt = 0
                                                                            sqlInsert = ""
                                                                        Else
                                                                            cnt += 1
                                                                        End If
                                                                    Next
                                                                    ' Sends the remainder that never filled a batch; it
                                                                    ' is skipped when no goods were found or the row
                                                                    ' count was an exact multiple of 501.
                                                                    If sqlInsert <> "" Then
                                                                        e.sql.Add(sqlInsert)
                                                                    End If
                                                                    '*** WMS statrt
                                                                Else
                                                                    ' Across warehouses the document is handed to
                                                                    ' WMSPackageMoving, and every statement from its
                                                                    ' SaveSQL is appended to e.sql in order.
                                                                    Dim packagemoving As New WMSPackageMoving(e.document)
                                                                    For Each sqlq In packagemoving.SaveSQL
                                                                        e.sql.Add(sqlq)
                                                                    Next
                                                                End If
                                                                '*** WMS end
                                                            End Sub
        ' Blocks un-acceptance while any WMS queue task linked to this document's GUID has no
        ' completion mark and a status other than 1; the task count goes into the error message,
        ' and e.cancel stops the operation.
        AddHandler GlobalEvents.WareDocumentBeforeUnComplete, Sub(ByRef e As GlobalEvents.WareDocumentEventArgs)
                                                                  If ID <> e.document.Type Then Return
                                                                  Dim cnt As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[WMSQueueIO] where [queueLink] = '" & e.document.GUID.ToString & "' and [queueCompleted] is null and [queueStatus] <> 1", False, Nothing)
                                                                  If cnt > 0 Then
                                                                      e.cancel = True
                                                                      e.exceptions.Add(New Exception(String.Format("{0} задач по логистике сформированных по данному перемещению уже в обработке. Для возврата перемещения необходимо сбросить статуст обработки в ""необработано"".", cnt)))
                                                                  End If
                                                              End Sub
        AddHandler GlobalEvents.WareDocumentCompleteUnAccept, Sub(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
                                                                  If ID <> e.document.Type Then Return
                                                                  ' Once un-acceptance proceeds, every WMS queue task
                                                                  ' linked to the document's GUID is removed, whatever
                                                                  ' its status.
                                                                  e.sql.Add("delete from [dbo].[WMSQueueIO] where [queueLink] = '" & e.document.GUID.ToString & "'")
                                                              End Sub
    End Sub

#End Region
End Class
