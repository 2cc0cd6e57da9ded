' Implements ware document type 8, an inventory sheet built on WareIODocumentCorrect, and links it
' to money records. The constructor subscribes to three GlobalEvents, and each handler ignores
' documents of any other type. Before completion, a document is cancelled if it has no lines or if
' any of its divisions lacks an "inventarisations" contract. On accept, each division's Count ×
' Price total becomes an executed input MoneyIO linked by the document GUID. On unaccept, those
' rows are deleted. The handlers only queue SQL in e.sql.
Imports lordetra.ui
Imports soldaro.services.SQL
Imports soldaro.services
Imports soldaro.services.Reporting

Public Class WareIODocumentRevision
    Inherits WareIODocumentCorrect

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 8
        End Get
    End Property


    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Инвентаризационная ведомость"
        End Get
    End Property

    ''' <summary>
    ''' The correction type's form is reused; only its title changes to show the document ID.
    ''' </summary>
    Public Overrides Sub Open(ByVal doc As soldaro.shop.WareDocument)
        Dim frm As New frmWareIODocumentCorrect
        frm.Text = "Инвентаризация №" & doc.ID
        frm.OpenDocument(doc)
    End Sub

    ''' <summary>
    ''' Each constructed instance attaches its own handlers to these shared events.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        AddHandler GlobalEvents.WareDocumentBeforeComplete, AddressOf ValidWareDocumentBeforeComplete
        AddHandler GlobalEvents.WareDocumentCompleteAccept, AddressOf CompleteAccept
        AddHandler GlobalEvents.WareDocumentCompleteUnAccept, AddressOf CompleteUnAccept

    End Sub

    ''' <summary>
    ''' Errors are reported by setting e.cancel and adding to e.exceptions, not by throwing. An
    ''' empty document stops at once, while a missing contract is reported for every division.
    ''' </summary>
    Private Sub ValidWareDocumentBeforeComplete(ByRef e As GlobalEvents.WareDocumentEventArgs)
        If e.document.Type = Me.ID Then
            If e.document.Items.Count = 0 Then
                e.cancel = True
                e.exceptions.Add(New Exception("Документ пуст"))
                Exit Sub
            End If
            Dim coll As Collection
            coll = New Collection
            Dim wde As WareDocumentsEntry
            For Each wde In e.document.Items
                ' The Collection is keyed by the division number as text, so each division is kept
                ' once; for example, lines in divisions 3, 5, 3 yield 3 and 5.
                If Not coll.Contains(wde.Devision) Then
                    coll.Add(wde.Devision, wde.Devision)
                End If
            Next
            Dim i As Integer
            For Each i In coll
                Dim d As Devision
                d = New Devision(i)
                ' A division counts as lacking a contract when GetEx yields "", the same value
                ' passed as its second argument.
                If d.GetEx("inventarisations", "") = "" Then
                    e.cancel = True
                    e.exceptions.Add(New Exception("Для отдела " & d.Name & " не определен договор результатов инвентаризаций"))
                End If
            Next
        End If
    End Sub

    Private Sub CompleteUnAccept(ByRef e As soldaro.shop.GlobalEvents.WareDocumentAcceptArgs)
        If e.document.Type = Me.ID Then
            ' This deletes every row that CompleteAccept wrote, matched on pioLink equal to the
            ' document GUID.
            e.sql.Add("delete from MoneyIO where pioLink = '" & e.document.GUID.ToString & "'")
        End If
    End Sub

    Private Sub CompleteAccept(ByRef e As soldaro.shop.GlobalEvents.WareDocumentAcceptArgs)
        If e.document.Type = Me.ID Then
            Dim coll As Collection
            coll = New Collection
            Dim wde As WareDocumentsEntry
            For Each wde In e.document.Items
                If Not coll.Contains(wde.Devision) Then
                    coll.Add(wde.Devision, wde.Devision)
                End If
            Next
            Dim i As Integer
            For Each i In coll
                Dim d As Devision
                d = New Devision(i)
                Dim sm As MoneyIO
                sm = New MoneyIO(0, Nothing)
                Dim sum As Double = 0
                ' Only this division's lines are summed; for example, 2 × 10.5 and -1 × 4 give 17.
                For Each wde In e.document.Items
                    If wde.Devision = i Then
                        sum += (wde.Count * wde.Price)
                    End If
                Next
                ' A division totalling exactly zero gets no MoneyIO row but still sets the
                ' warehouse below. A negative total is saved as an input with a negative Sum.
                If sum <> 0 Then
                    With sm
                        .Link = e.document.GUID
                        .Contract = d.GetEx("inventarisations", "")
                        .Date = e.document.Date
                        .PayDate = e.document.Date
                        .IsInput = True
                        .IsManual = False
                        .State = MoneyIO.States.Executed
                        .Type = 1
                        ' Halves round away from zero, so 2.125 becomes 2.13 and -2.125 becomes
                        ' -2.13.
                        .Sum = Math.Round(sum, 2, MidpointRounding.AwayFromZero)
                        ' ", comment" is appended only when a comment exists; for example,
                        ' document 42 with comment X gives "Инвентаризационная ведомость №42, X".
                        .Description = Me.Name & " №" & e.document.ID & If(e.document.Comment = "", "", ", ") & e.document.Comment
                    End With
                    e.sql.Add(sm.SaveSQL)
                End If
                ' This is overwritten on each pass, so with several divisions the warehouse of the
                ' last division enumerated wins.
                e.document.Warehouse = d.Warehouse
            Next
            ' A single division is copied to the document, while mixed divisions leave it at 0.
            ' coll(1) is the first item because Collection indexes from 1.
            If coll.Count = 1 Then
                e.document.Devision = coll(1)
            Else
                e.document.Devision = 0
            End If
            Dim ssq As New soldaro.services.SQL.classSQLCollection
            With ssq
                .Add("wdcWarehouse", e.document.Warehouse, False)
                .Add("wdcDevision", e.document.Devision, False)
            End With
            ' Only wdcWarehouse and wdcDevision are written back, and this update is queued after
            ' the MoneyIO saves.
            e.sql.Add("update WareDocuments " & ssq.UpdateData & " where wdcID = " & e.document.ID)
        End If
    End Sub

End Class
