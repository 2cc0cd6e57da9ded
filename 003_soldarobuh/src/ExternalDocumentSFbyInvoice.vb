' Registers an external-document type for invoices tied to a goods receipt, and hooks its
' behaviour into the global completion events. Every handler acts only when the event's document
' has this type's ID. Before completion, it checks the document's fields. On accept, it queues SQL
' into the shared e.sqls list: it deletes the rows linked by the document GUID, then inserts a
' MoneyIO row and possibly a MoneyIOInternal correction. On un-complete, it queues deletes for
' those rows and for linked Tasks.
Imports System.Data.SqlClient
Imports DevExpress.Utils.Design
Imports soldaro.device.client
Imports soldaro.exceed
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.services.SQL
Imports soldaro.shop
Imports soldaro.store
Imports soldaro.tasks.ext
Imports taa.ui

Public Class ExternalDocumentSFbyInvoice
    Inherits ExternalDocumentType

    ''' <summary>
    ''' Handlers are attached per instance and never removed, so each constructed instance handles
    ''' every matching event again.
    ''' </summary>
    Public Sub New()
        AddHandler GlobalEvents.ExternalBeforeComplete, AddressOf GlobalEvents_ExternalBeforeComplete
        AddHandler GlobalEvents.ExternalCompleteAccept, AddressOf GlobalEvents_ExternalCompleteAccept
        AddHandler GlobalEvents.ExternalUnCompleteAccept, AddressOf GlobalEvents_ExternalUnCompleteAccept
    End Sub

    ''' <summary>
    ''' The event handlers compare e.doc.Type against this value to claim their documents.
    ''' </summary>
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 0
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Счет-фактура по приходу"
        End Get
    End Property

    Public Overrides Function EditInternal(ed As ExternalDocuments) As Boolean
        Return New frmExternalByInvoice().Edit(ed)
    End Function

    Public Overrides ReadOnly Property QuickAccess As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Document numbers are checked for duplicates within one year rather than globally.
    ''' </summary>
    Public Overrides ReadOnly Property CheckNumberDublicates As CheckDublicatesMode
        Get
            Return CheckDublicatesMode.cdPerYear
        End Get
    End Property

    Public Overrides ReadOnly Property Hint As String
        Get
            Return "Ввод счет-фактуры связанной с приходами"
        End Get
    End Property

    Public Overrides ReadOnly Property Icon As Image
        Get
            Return My.Resources.page_sf_pack
        End Get
    End Property

    ''' <summary>
    ''' All three checks run independently, so a document with several problems reports every
    ''' exception at once, not just the first.
    ''' </summary>
    Private Sub GlobalEvents_ExternalBeforeComplete(ByRef e As GlobalEvents.ExternalBeforeArgs)
        If e.doc.Type = ID Then
            If e.doc.Number = "" Then
                e.cancel = True
                e.exceptions.Add(New Exception("Не корректный номер документа"))
            End If
            If e.doc.Contract = 0 Then
                e.cancel = True
                e.exceptions.Add(New Exception("Не указан договор, по которому получена с/ф"))
            End If
            If e.doc.Link = Guid.Empty Then
                e.cancel = True
                e.exceptions.Add(New Exception("Не указана приходная накладная, по которой выдана с/ф"))
            End If
        End If
    End Sub

    Private Sub GlobalEvents_ExternalCompleteAccept(ByRef e As GlobalEvents.ExternalAcceptArgs)
        If e.doc.Type = ID Then
            ' Deleting rows with this GUID before inserting makes repeated acceptance replace,
            ' rather than duplicate, the money records.
            e.sqls.Add("delete from MoneyIO where pioLink = '" & e.doc.GUID.ToString & "'")
            e.sqls.Add("delete from [dbo].[MoneyIOInternal] where [iioLink] = '" & e.doc.GUID.ToString & "'")

            Dim w As New WareDocument(e.doc.Link)
            Dim c As New Contract(e.doc.Contract)

            ' The receipt's number and date are appended only when the linked WareDocument has a
            ' non-empty ExternalNumber.
            Dim fn As String = "Счет-фактура (поступление) №" & e.doc.Number & " от " & e.doc.Date.ToShortDateString & " (рег. №" & e.doc.ID & ")"
            If w.ExternalNumber <> "" Then fn += ", накладная " & w.ExternalNumber & " от " & w.Date.ToShortDateString

            Dim sc As New classSQLCollection
            With sc
                .Add("pioLink", e.doc.GUID)
                ' ApplyDate, when set, overrides the document date as the base. The pay date is
                ' that base plus the contract's PayProsrochka days.
                If e.doc.ApplyDate <> Date.MinValue Then
                    .Add("pioDate", e.doc.ApplyDate)
                    .Add("pioPayDate", DateAdd(DateInterval.Day, c.PayProsrochka, e.doc.ApplyDate))
                Else
                    .Add("pioDate", e.doc.Date)
                    .Add("pioPayDate", DateAdd(DateInterval.Day, c.PayProsrochka, e.doc.Date))
                End If
                .Add("pioContract", e.doc.Contract)
                .Add("pioSum", e.doc.Summ)
                .Add("pioDevision", DevisionServices.CurrentDevision.ID)
                .Add("pioType", 1)
                .Add("pioDescription", fn)
                .Add("pioIsInput", True)
                .Add("pioState", 1)
            End With
            e.sqls.Add("insert into MoneyIO " & sc.InsertData())

            ' srzn is the invoice sum minus the receipt sum, each rounded to 2 places first. For
            ' example, 900 against 1000.5 gives -100.5.
            Dim srzn As Double = Math.Round(Math.Round(e.doc.Summ, 2, MidpointRounding.AwayFromZero) - Math.Round(w.Summ, 2, MidpointRounding.AwayFromZero), 2, MidpointRounding.AwayFromZero)
            ' The correction row is queued only for contracts whose definition allows internal
            ' balance. Its sum is the signed difference srzn.
            If c.GetDefinition.CanInternalBalance Then
                Dim inrn As New MoneyIOInternal(0, Nothing)
                With inrn
                    .Contract = e.doc.Contract
                    .Date = e.doc.Date
                    .Description = "Корректировка расхождения суммы " & e.doc.GetDefinition.Name & " №" & e.doc.ID & " с счет-фактурой №" & w.ID
                    .Devision = DevisionServices.CurrentDevision.ID
                    .Link = e.doc.GUID
                    .Manual = False
                    .Summ = srzn
                    e.sqls.Add(.SaveSQL)
                End With
            End If

            ' A difference of 100 or more in either direction raises a task. With the -100.5
            ' above, Abs gives 100.5, so a task is created, while 50.00 would not be.
            If Math.Abs(srzn) >= 100 Then
                Dim t As New soldaro.tasks.ext.Tasks
                With t
                    .Owner = "auditor"
                    .Source = 0
                    .Group = "Расхождение в сумме прихода"
                    .Title = "Проверить расхождение по приходу №" & w.ID & " и вх. документу №" & e.doc.ID & " в сумме " & FormatNumber(srzn, 2)
                    .AddLink("auditor")
                    .Link = e.doc.GUID
                    ' The task is saved directly rather than queued in e.sqls, so it is written
                    ' even if the queued batch later fails. It is only reloaded and started after
                    ' a successful save.
                    If .Save() Then
                        .Reload()
                        .ReloadLinks()
                        If Not .RunInWork() Then
                            UI.Error(Database.Session.LastException)
                        End If
                    End If
                End With
            End If
        End If
    End Sub

    Private Sub GlobalEvents_ExternalUnCompleteAccept(ByRef e As GlobalEvents.ExternalAcceptArgs)
        If e.doc.Type = ID Then
            e.sqls.Add("delete from MoneyIO where pioLink = '" & e.doc.GUID.ToString & "'")
            e.sqls.Add("delete from [dbo].[MoneyIOInternal] where [iioLink] = '" & e.doc.GUID.ToString & "'")
            ' This removes the auditor task created on accept, which carries the document GUID as
            ' its Link, together with the money rows.
            e.sqls.Add("delete from [dbo].[Tasks] where [taskLink] is not null and [taskLink] = '" & e.doc.GUID.ToString & "'")

        End If
    End Sub
End Class
