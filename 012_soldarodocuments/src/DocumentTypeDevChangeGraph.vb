' Defines the document type with ID 24, which edits, describes and applies a change to a unit's
' work schedule. Opening a document hands it to its edit form. When a document of this type is
' accepted, the handler adds SQL to the event's list. That SQL first deactivates the selected
' posts' existing dated entries on the listed dates, then inserts new WorkTime rows for each post
' and date. The description text reads the same "data/items" elements plus the "selwh" and
' "reason" values.
Imports soldaro.documents.ext
Imports soldaro.pos
Imports System.Xml

Public Class DocumentTypeDevChangeGraph
	Inherits DocumentType
	Public Overrides Function Open(ByVal doc As ext.Documents) As Boolean
		Dim frm As New frmDocumentTypeDevChangeGraph
		Return frm.Edit(doc)
	End Function
	Sub New()
		' Every instance registers on the shared event, so the handler receives accepts of all
		' document types and must filter by ID.
		AddHandler ext.Documents.DocumentAccept, AddressOf DocumentTypeDevChangeGraph_DocumentAccept
	End Sub
	Private Sub DocumentTypeDevChangeGraph_DocumentAccept(ByVal e As ext.Documents.DocumentAcceptArgs)
		If e.doc.Type <> ID Then Return
		Dim dt As String = ""
		' Builds a quoted, comma-separated list of item dates with apostrophes doubled; with no
		' items it becomes NULL, and "in (NULL)" matches no row.
		For Each xn As Xml.XmlElement In e.doc.Ex.Item("data").Item("items")
			dt &= If(dt = "", "", ",") & "'" & xn.GetAttribute("date").Replace("'", "''") & "'"
		Next
		If dt = "" Then dt = "NULL"
		Dim posts As String = e.doc.GetEx("selected", "NULL")
		' Drops empty entries and converts each through CInt, so "5,,7" becomes "5,7"; a
		' non-numeric entry throws.
		If posts <> "NULL" Then posts = String.Join(",", posts.Split(","c).Where(Function(p) p <> "").Select(Function(p) CInt(p).ToString()))
		e.sqls.Add("update [dbo].[WorkTime] set [wrtActive] = 0, [wrtUnActiveReason] = 'Изменение графика №" & e.doc.ID & "' where [wrtScope] = 0 and [wrtPost] in (" & posts & ") and wrtDate is not null and wrtDate in (" & dt & ")")
		For Each s As String In e.doc.GetEx("selected", "").Split(","c)
			If s = "" Then Continue For
			For Each xn As Xml.XmlElement In e.doc.Ex.Item("data").Item("items")
				' A type "0" item gets one type-3 row carrying only the date, with no hours.
				If xn.GetAttribute("type") = "0" Then
					Dim wt As New WorkTime(0, Nothing)
					With wt
						.Type = 3
						.Scope = 0
						.Post = s
						.Active = True
						.Date = xn.GetAttribute("date")
						.Source = 1
						.Link = e.doc.GUID
						e.sqls.Add(.SaveSQL)
					End With
				ElseIf xn.GetAttribute("type") = "1" Then
					' Counts active undated template rows for this post on the item's weekday,
					' which decides between one or two intervals.
					Dim c As Integer = program.Session.ExecuteScalar("select count(*) from [dbo].[WorkTime] where [wrtDate] is null and [wrtScope] = 0 and [wrtPost] = " & CInt(s) & " and [wrtWeekDay] = datepart(WEEKDAY, '" & xn.GetAttribute("date").Replace("'", "''") & "') and wrtActive = 1", False, Nothing)
					' Zero or one template row gives a single 9:00–17:00 interval; two or more
					' give 9:00–13:00 and 14:00–17:00.
					If c <= 1 Then
						Dim wt As New WorkTime(0, Nothing)
						With wt
							.Type = 0
							.Scope = 0
							.Post = s
							.Active = True
							.Begin = New TimeSpan(9, 0, 0)
							.Ends = New TimeSpan(17, 0, 0)
							.Date = xn.GetAttribute("date")
							.Source = 1
							.Link = e.doc.GUID
							e.sqls.Add(.SaveSQL)
						End With
					Else
						Dim wt As New WorkTime(0, Nothing)
						With wt
							.Type = 0
							.Scope = 0
							.Post = s
							.Active = True
							.Begin = New TimeSpan(9, 0, 0)
							.Ends = New TimeSpan(13, 0, 0)
							.Date = xn.GetAttribute("date")
							.Source = 1
							.Link = e.doc.GUID
							e.sqls.Add(.SaveSQL)
						End With
						' Reuses the same object with new hours; the first SQL string was already
						' added, so this adds a second row.
						With wt
							.Begin = New TimeSpan(14, 0, 0)
							.Ends = New TimeSpan(17, 0, 0)
							e.sqls.Add(.SaveSQL)
						End With
					End If
				End If
			Next
		Next
	End Sub
	Public Overrides Function GetTaskDescription(ByVal doc As ext.Documents) As String
		Dim text As String = "Согласование изменения "
		If Not doc.Ex.Item("data").Item("items") Is Nothing Then
			Dim s As String = ""
			Dim s1 As String = ""
			For Each xn As Xml.XmlElement In doc.Ex.Item("data").Item("items").ChildNodes
				If xn.GetAttribute("type") = "0" Then
					s &= If(s = "", "", ", ") & xn.GetAttribute("date")
				ElseIf xn.GetAttribute("type") = "1" Then
					s1 &= If(s1 = "", "", ", ") & xn.GetAttribute("date")
				End If
			Next
			' With neither list filled, the shortened-days wording is used with an empty list.
			If s <> "" And s1 <> "" Then
				text &= "выходных " & s & " и сокращенных дней " & s1
			ElseIf s <> "" Then
				text &= "выходных " & s
			Else
				text &= "сокращенных дней " & s1
			End If
		End If
		text &= " в " & doc.GetEx("selwh", "")
		If doc.GetEx("reason", "") <> "" Then
			text &= " (" & doc.GetEx("reason", "") & ")"
		End If
		Return text
	End Function
	Public Overrides ReadOnly Property ID() As Integer
		Get
			Return 24
		End Get
	End Property
	Public Overrides ReadOnly Property Name() As String
		Get
			Return "Согласование графика работы подразделения"
		End Get
	End Property
End Class
