''' <summary>
''' Defines the monthly staffing schedule document type: it supplies its identity, group and task
''' text, and fills in year and month before opening its editor form. The constructor subscribes to
''' the shared DocumentAccept event, so the handler runs for every accepted document and acts only
''' on this type's ID. On acceptance it queues a delete of WorkTime rows generated by documents of
''' type 20 for that month and the listed posts. It then queues one insert per holiday node in the
''' document's XML, adding the delete to e.sqls ahead of the inserts.
''' </summary>
Public Class DocumentTypePersonalShatRasp
    Inherits soldaro.documents.ext.DocumentType

    Public Overrides ReadOnly Property FirmSource As FirmSources
        Get
            Return DocumentType.FirmSources.SubordinationGroup
        End Get
    End Property

    Public Overrides Function GetTaskDescription(ByVal doc As ext.Documents) As String
        ' A missing month falls back to the current month before MonthName turns it into a name,
        ' while missing warehouses or year leave empty text.
        Return "Согласование штатного расписания по " + doc.GetEx("warehouses", "") + " на " + MonthName(CInt(doc.GetEx("month", Today.Month))) + " " + doc.GetEx("year", "")
    End Function
    Private Class NotifyEntry
        Public dest As Integer
        Public data As String
        Public Sub Append(ByVal txt As String)
            data += If(data = "", "", ", ") + txt
        End Sub
    End Class
    Public Sub New()
        ' Each construction adds one more subscription, so the handler runs once per created
        ' instance.
        AddHandler ext.Documents.DocumentAccept, AddressOf DocumentAccept
    End Sub
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 20
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Штатное расписание на месяц"
        End Get
    End Property

    Public Overrides ReadOnly Property NeedChain As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property Group As String
        Get
            Return "Персонал"
        End Get
    End Property
    Public Overrides Function Open(ByVal doc As ext.Documents) As Boolean
        ' Storing the defaults lets the form and GetTaskDescription read year and month as already
        ' set.
        If doc.GetEx("year", "") = "" Then doc.SetEx("year", Today.Year)
        If doc.GetEx("month", "") = "" Then doc.SetEx("month", Today.Month)
        Dim frm As New frmDocumentPersonalShatRasp
        frm.Open(doc)
        Return True
    End Function
    Private Sub DocumentAccept(ByVal e As ext.Documents.DocumentAcceptArgs)
        If e.doc.Type = ID Then
            Dim managers As String = e.doc.GetEx("managers", "NULL")
            Dim managerIds As New List(Of String)
            ' Non-numeric entries are dropped, so "12, x,7" becomes "12,7".
            For Each item As String In If(managers, "").Split(","c)
                Dim managerId As Integer
                If Integer.TryParse(item.Trim(), managerId) Then managerIds.Add(managerId.ToString())
            Next
            ' With no valid IDs the list becomes NULL, and IN (NULL) matches no rows, so nothing
            ' is deleted.
            managers = If(managerIds.Count = 0, "NULL", String.Join(",", managerIds))
            ' CInt raises on an empty string, so acceptance relies on year and month being set, as
            ' Open does.
            Dim iYear = CInt(e.doc.GetEx("year", ""))
            Dim iMonth = CInt(e.doc.GetEx("month", ""))
            e.sqls.Add(String.Format("delete from [dbo].[WorkTime] where [wrtSource] = 1 and wrtLink in (select docGUID from Documents where docType = 20) and [wrtDate] is not null and year([wrtDate]) = {0} and month([wrtDate]) = {1} and [wrtPost] in ({2})", iYear, iMonth, managers))
            If Not e.doc.Ex("data")("holydays") Is Nothing Then
                For Each node As Xml.XmlElement In e.doc.Ex("data")("holydays").ChildNodes
                    ' The date text is day, month and year joined by dots, e.g. day 8 and month 3
                    ' give "8.3." plus the year, parsed by CDate under the current culture.
                    Dim dtDate = CDate(node.GetAttribute("day") & "." & e.doc.GetEx("month", "") & "." & e.doc.GetEx("year", ""))
                    Dim cms As New services.SQL.classSQLCollection
                    With cms
                        .Add("[wrtPost]", CInt(node.GetAttribute("manager")), False)
                        .Add("[wrtDate]", dtDate, False)
                        .Add("[wrtWeek]", 0, False)
                        .Add("[wrtActive]", True, False)
                        .Add("[wrtScope]", 1, False)
                        ' Source 1 matches the delete filter, so a later acceptance for the same
                        ' month clears these rows.
                        .Add("[wrtSource]", 1, False)
                        .Add("[wrtLink]", e.doc.GUID, False)
                        .Add("[wrtType]", 3, False)
                    End With
                    e.sqls.Add("insert into [dbo].[WorkTime]" + cms.InsertData())
                Next
            End If
        End If
    End Sub
End Class
