' Defines the document type for leave and day-off requests, with its identity, group, edit form
' and an approval task text built from the "mode", "begin" and "end" values. On any document
' acceptance, the handler checks the type and queues SQL in the event's sqls list. That SQL
' deactivates the owner's scope-1 WorkTime rows in the date range and inserts one row per day.
' Leave days draw down a free-leave count read from the database first.
Imports soldaro.documents.ext
Imports soldaro.services

Public Class DocumentTypePersonalRest
    Inherits DocumentType

    Public Sub New()
        ' Each new instance adds another handler to this shared event; the type check inside the
        ' handler ignores other document types.
        AddHandler ext.Documents.DocumentAccept, AddressOf Documents_DocumentAccept
    End Sub

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 21
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Заявление на отпуск/отгул"
        End Get
    End Property

    Public Overrides Function Open(doc As ext.Documents) As Boolean
        Dim editForm As New frmDocumentPersonalRest
        Return editForm.Edit(doc)
    End Function

    Public Overrides ReadOnly Property Group As String
        Get
            Return "Персонал"
        End Get
    End Property

    Public Overrides Function GetTaskDescription(doc As ext.Documents) As String
        Dim tmp As String = ""
        ' Mode "1" gives the day-off wording; any other value, including a missing one, gives the
        ' leave wording.
        If doc.GetEx("mode", "") = "1" Then
            tmp = "Согласование отгула "
        Else
            tmp = "Согласование отпуска "
        End If
        tmp &= pos.ManagersService.Managers.Item(doc.Owner).Name & " "

        ' Equal begin and end strings mean a single day, so only one date is shown.
        If doc.GetEx("begin", "") <> doc.GetEx("end", "") Then
            tmp &= "на период с " & doc.GetEx("begin", "") & " по " & doc.GetEx("end", "")
        Else
            tmp &= "на " & doc.GetEx("begin", "")
        End If
        Return tmp
    End Function

    Private Sub Documents_DocumentAccept(e As ext.Documents.DocumentAcceptArgs)
        If e.doc.Type = Me.ID Then
            Dim managerID As Integer = CInt(pos.ManagersService.Managers.Item(e.doc.Owner).ID)

            ' CDate throws if "begin" or "end" is empty or is not a date.
            Dim dateBeginT As Date = CDate(e.doc.GetEx("begin", ""))
            Dim dateEndT As Date = CDate(e.doc.GetEx("end", ""))
            ' The count is inclusive: begin on the 10th and end on the 12th gives DateDiff 2 plus
            ' 1, so 3 days. An end before the begin gives zero or less, and the loop adds nothing.
            Dim dayCount As Integer = CInt(DateDiff(DateInterval.Day, dateBeginT, dateEndT) + 1)

            ' The year is taken from the begin date only, so a range that crosses New Year uses
            ' the starting year's quota.
            Dim qtyFreeOtrpRest As Integer = CInt(program.Session.ExecuteScalar(String.Format("exec [dbo].[worktime_GetFreeOtpusk] '{0}', {1}", Replace(e.doc.Owner, "'", "''"), dateBeginT.Year), False, Nothing))

            ' This is queued ahead of the inserts, so the existing active rows for these days come
            ' before the new rows in the batch.
            e.sqls.Add(String.Format("update [dbo].[WorkTime] set wrtActive = 0 where wrtScope = 1 and wrtPost = " & CStr(managerID) & " and wrtDate is not null and wrtDate between '{0}' and '{1}'", dateBeginT.ToShortDateString, dateEndT.ToShortDateString))
            Dim dateT As Date = dateBeginT
            For i As Integer = 1 To dayCount
                Dim SQLCollection As New SQL.classSQLCollection
                With SQLCollection
                    .Add("[wrtPost]", managerID, False)
                    .Add("[wrtDate]", dateT, False)
                    .Add("[wrtWeek]", 0, False)
                    .Add("[wrtActive]", True, False)
                    .Add("[wrtScope]", 1, False)
                    .Add("[wrtSource]", 1, False)
                    .Add("[wrtLink]", e.doc.GUID, False)
                    If e.doc.GetEx("mode", "") = "0" Then
                        ' With mode "0", days take type 2 while the quota lasts and type 1 after
                        ' it. With a quota of 2 and three days, the first two days get 2 and the
                        ' third gets 1.
                        If qtyFreeOtrpRest > 0 Then
                            .Add("[wrtType]", 2, False)
                            qtyFreeOtrpRest = qtyFreeOtrpRest - 1
                        Else
                            .Add("[wrtType]", 1, False)
                        End If
                    Else
                        .Add("[wrtType]", 1, False)
                    End If
                    e.sqls.Add("insert into [dbo].[WorkTime] " & SQLCollection.InsertData())
                End With
                dateT = dateT.AddDays(1)
            Next
        End If
    End Sub

End Class
