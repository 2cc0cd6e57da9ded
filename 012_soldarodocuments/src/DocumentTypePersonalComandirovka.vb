' Defines a document type with ID 23 that is edited through its own form and described for
' approval by its begin, end and reason fields and its owner's name. On acceptance it queues SQL
' that deactivates the owner's existing scope-1 WorkTime rows in the date range, then inserts one
' active row per day linked to the document.
Imports soldaro.documents.ext
Imports soldaro.services
Imports soldaro.shop
Imports soldaro.pos

Public Class DocumentTypePersonalComandirovka
    Inherits ext.DocumentType

#Region "ovverides Description"
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 23
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Рабочая командировка"
        End Get
    End Property

    Public Sub New
        ' The accept event is shared, so this handler sees documents of every type and filters
        ' them by ID.
        AddHandler ext.Documents.DocumentAccept, New ext.Documents.DocumentAcceptEventHandler(AddressOf DocumentAccept)
    End Sub
#End Region

#Region ""
    Public Overrides Function Open(ByVal doc As ext.Documents) As Boolean
        Dim frm As New frmDocumentTypePersonalComandirovka
        Return frm.Edit(doc)
    End Function

    Public Overrides Function GetTaskDescription(ByVal doc As ext.Documents) As String
        Dim aDate As String = doc.GetEx("begin", "")
        ' A one-day entry shows only its begin value; otherwise " - " and the end value are
        ' appended.
        If doc.GetEx("begin", "") <> doc.GetEx("end", "") Then aDate &= " - " & doc.GetEx("end", "")
        Return "Согласование рабочей командировки " & aDate & " для " & ManagersService.Managers(doc.Owner).Name & " (" & doc.GetEx("reason", "") & ")"
    End Function

    Private Sub DocumentAccept(ByVal e As ext.Documents.DocumentAcceptArgs)
        If e.doc.Type = ID Then
            ' The owner's manager ID is used as the WorkTime post key.
            Dim iPost As Integer = ManagersService.Managers(e.doc.Owner).ID
            ' Stored values convert implicitly to Date, so an empty or unparsable field throws
            ' here.
            Dim aBegin As Date = e.doc.GetEx("begin", "")
            Dim aEnd As Date = e.doc.GetEx("end", "")
            ' Inclusive day count: begin on day 1 and end on day 3 gives 2 + 1 = 3; an end before
            ' begin gives zero or less, so nothing is inserted.
            Dim count As Integer = (DateDiff(DateInterval.Day, aBegin, aEnd, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)) + 1

            ' Statements are only queued in e.sqls here; the deactivation is queued before the
            ' inserts, so the new rows replace the active scope-1 rows for the range.
            e.sqls.Add(String.Format("update [dbo].[WorkTime] set wrtActive = 0 where wrtScope = 1 and wrtPost = " & iPost & " and wrtDate is not null and wrtDate between '{0}' and '{1}'", aBegin.ToShortDateString, aEnd.ToShortDateString))
            Dim aDateIteration As Date = aBegin
            For i = 1 To count
                With New SQL.classSQLCollection
                    .Add("[wrtPost]", iPost, False)
                    .Add("[wrtDate]", aDateIteration, False)
                    .Add("[wrtWeek]", 0, False)
                    .Add("[wrtActive]", True, False)
                    .Add("[wrtScope]", 1, False)
                    .Add("[wrtSource]", 1, False)
                    .Add("[wrtLink]", e.doc.GUID, False)
                    .Add("[wrtType]", 4, False)
                    e.sqls.Add("insert into [dbo].[WorkTime] " & .InsertData)

                End With
                aDateIteration = aDateIteration.AddDays(1)
            Next

        End If


    End Sub
#End Region

End Class
