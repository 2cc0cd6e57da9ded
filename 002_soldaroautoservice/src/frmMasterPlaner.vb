' Builds a one-day planning grid for service managers, with one row per time slot and an icon
' column plus a text column per manager. StartSheduler must run first, because InitResources fills
' the quoted id list that every later query and column lookup depends on. After that, c_loading is
' cleared so calendar changes can rebuild the grid. BuildDate reloads each manager's working
' intervals and the day's work orders, greys slots outside working time, and marks orders that
' begin or end exactly on a slot. Clicking a marked cell loads the order into the detail controls,
' and double-clicking opens it.
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.shop
Imports taa.ui
Imports Xceed.Grid

Public Class frmMasterPlaner
	''' <summary>
	''' Holds single-quoted manager UIDs joined by commas, such as 'A','B'. The list is pasted
	''' straight into SQL IN (...) clauses and split again to find the M&lt;uid&gt; and S&lt;uid&gt;
	''' columns.
	''' </summary>
	Private ids As String = ""
	''' <summary>
	''' Stays True until StartSheduler finishes, so calendar changes during setup, or after a start
	''' that found no managers, do not rebuild the grid.
	''' </summary>
	Private c_loading As Boolean = True

	Private c_selected As Date = Today
	''' <summary>
	''' Keyed by bare manager UID and refilled by RebuildWorkTimes for the selected date; IsWorkTime
	''' reads it when slots are shaded.
	''' </summary>
	Private c_worktimesmanagers As New Collection

	Private Class WorkTime
		Public Begins As Date, Ends As Date
		''' <summary>
		''' Joins the date's short text with the time text from the reader, then relies on implicit
		''' string-to-Date conversion under the current culture.
		''' </summary>
		Sub New(current As Date, reader As SessionReader)
			Begins = String.Format("{0} {1}", current.ToShortDateString, reader("wrtBegin").ToString)
			Ends = String.Format("{0} {1}", current.ToShortDateString, reader("wrtEnds").ToString)
		End Sub
	End Class

	Private Class ManagerWorkTime
		Public Manager As String
		Public WorkTimes As List(Of WorkTime)
		Public Sub New()
			WorkTimes = New List(Of WorkTime)
		End Sub
	End Class

	Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
		Close()
	End Sub
	Private Sub InitResources()
		' The first filter keeps managers whose role is 8 or 9. The second depends on the
		' wrk_shed_level right: "dev" limits to the current division, "shop" to its warehouse, and
		' any other value leaves it empty.
		Dim filters() As String = {"mngUID in (select [devmManager] from [dbo].[DevisionManagers] where [devmRole] in (8, 9))", ""}

		Select Case Rights.GetRight("wrk_shed_level")
			Case "dev"
				filters(1) = String.Format("otdID= {0}", DevisionServices.CurrentDevision.ID)
			Case "shop"
				filters(1) = String.Format("otdWarehouse = {0}", DevisionServices.CurrentDevision.Warehouse)
		End Select

		' The ORDER BY puts the current manager's column first, with the rest sorted by name.
		Dim reader = PublicData.Session.ExecuteReader(String.Format("select * from Managers 
inner join Devision on otdID = mngOtdel
{0}
order by case when mngID = {1} then 0 else 1 end, mngName", mdlSQL.GetFilter(filters), ManagersService.CurrentManager.ID), False, Nothing)
		While reader.Read
			' The first manager gives 'A' and the second turns it into 'A','B'.
			ids &= If(ids = "", "", ",") & "'" & reader("mngUID") & "'"

			Dim colImage As New Column("S" & reader("mngUID"), GetType(Image))
			With colImage
				.Width = 21
				.Title = ""
				.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
			End With
			grdItems.Columns.Add(colImage)

			Dim col As New Column("M" & reader("mngUID"), GetType(String))
			With col
				.Width = 200
				.Title = reader("mngName")
			End With
			grdItems.Columns.Add(col)

			' Handlers are attached to the row template's cells, so the rows BuildDate adds from
			' it react to clicks. The Tag holds the AnotherNZ that BuildDate placed there.
			With dataRowTemplate1.Cells(col.FieldName)
				AddHandler .DoubleClick, Sub(sender As Object, e As EventArgs)
											 If sender.Tag IsNot Nothing Then
												 Dim nz As AnotherNZ = CType(sender.Tag, AnotherNZ)
												 Dim naryad As WorkNaryad = New WorkNaryad(nz.ID, Nothing)
												 naryad.OpenMe()
											 End If
										 End Sub
			End With
			' A cell with no order in its Tag clears both detail controls, so selecting an empty
			' slot empties the panels.
			AddHandler dataRowTemplate1.Cells(col.FieldName).Click, Sub(sender As Object, e As EventArgs)
																		If sender.Tag IsNot Nothing Then
																			Dim nz As AnotherNZ = CType(sender.Tag, AnotherNZ)
																			Dim naryad As WorkNaryad = New WorkNaryad(nz.ID, Nothing)
																			naryad.FillOrderings()
																			naryad.FillWorksAndMaterials()
																			CtrlNaryadEntry1.SetNarayd(naryad)
																			CtrlNaryadRequest1.SetNaryad(naryad)
																			CtrlNaryadRequest1.LoadRequests()
																		Else
																			CtrlNaryadEntry1.SetNarayd(Nothing)
																			CtrlNaryadRequest1.SetNaryad(Nothing)
																		End If
																	End Sub
		End While
		reader.Close()
	End Sub
	Private Sub RebuildWorkTimes()
		c_worktimesmanagers.Clear()
		' Quotes are stripped because the collection keys and the ManagersService lookup use bare
		' UIDs.
		For Each m As String In Split(ids, ",")
			Dim wt As ManagerWorkTime = RebuildWorkTime(m.Replace("'", ""))
			c_worktimesmanagers.Add(wt, wt.Manager)
		Next
	End Sub

	Private Function RebuildWorkTime(m As String) As ManagerWorkTime
		Dim mgr As Manager = CType(ManagersService.Managers(m), Manager)

		Dim reader As SessionReader = PublicData.Session.ExecuteReader(String.Format("exec dbo.shop_GetWorkTime {0}, '{1}', '{2}'", mgr.Otdel, c_selected.ToShortDateString, m), False, Nothing)
		Dim wt As New ManagerWorkTime With {.Manager = m}

		While reader.Read
			' Rows with either bound null are skipped. A manager with no complete interval gets an
			' empty list, and all of their slots turn grey.
			If Not IsDBNull(reader("wrtBegin")) And Not IsDBNull(reader("wrtEnds")) Then
				wt.WorkTimes.Add(New WorkTime(c_selected, reader))
			End If

		End While
		reader.Close()
		Return wt
	End Function

	''' <summary>
	''' Intervals are half-open, so with 09:00–18:00 the 17:45 slot counts as work time and the
	''' 18:00 slot does not. An unknown manager counts as not working.
	''' </summary>
	Private Function IsWorkTime(src As Date, managerId As String) As Boolean
		If Not c_worktimesmanagers.Contains(managerId) Then Return False
		For Each t As WorkTime In c_worktimesmanagers(managerId).WorkTimes
			If src >= t.Begins And src < t.Ends Then Return True
		Next
		Return False
	End Function
	Public Sub StartSheduler()
		c_workat = DevisionServices.CurrentDevision.ID
		InitResources()

		' When no manager matches, it warns and returns with c_loading still True, so the calendar
		' never triggers a rebuild.
		If ids = "" Then
			UI.Warning("Нет мастеров-консультантов.", Nothing)
			Return
		End If

		LoadCurrents()
		BuildDate()
		c_loading = False
	End Sub

	Private Class AnotherNZ
		Public ID As Integer, DateIn As Date, DateOut As Date, CarModel As String, CarNumber As String, Client As String, Type As Integer, Comment As String, Manager As String
		Public Sub New(reader As SessionReader)
			ID = reader("wknID")
			Manager = reader("wknManager")
			DateIn = reader("wknDocBegin")
			DateOut = reader("wknDocEnds")
			CarModel = reader("cmkTitle") & " " & reader("cmdTitle")
			If Not IsDBNull(reader("carGosNumber")) Then
				CarNumber = reader("carGosNumber")
			End If
			Comment = reader("wknComment")
			Client = reader("clName")
			Type = reader("wknType")
		End Sub
	End Class
	Private c_workat As Integer

	Private c_currents As New List(Of AnotherNZ)
	Private Function GetNZByTime(time As Date) As AnotherNZ
		For Each cz As AnotherNZ In c_currents
			' Dates are compared as formatted text, so a slot matches only when an order begins or
			' ends exactly on that slot time, down to the second. An order starting between slot
			' times is never marked. Only the first matching order is returned.
			If cz.DateIn.ToString = time.ToString Or cz.DateOut.ToString = time.ToString Then Return cz
		Next
		Return Nothing
	End Function
	Private Sub LoadCurrents()
		' Loads non-discarded orders of the listed managers that begin or end on the selected
		' date. An order that spans the whole day without starting or ending on it is not loaded.
		Dim reader As SessionReader = PublicData.Session.ExecuteReader(String.Format("select * from [dbo].[works_Journal] 
where wknManager in ({0}) and wknDiscarded is null and (cast(wknDocBegin as date) = '{1}' or cast(wknDocEnds as date) = '{2}')", ids, c_selected.ToShortDateString, c_selected.ToShortDateString), False, Nothing)
		c_currents.Clear()
		Try
			While reader.Read
				c_currents.Add(New AnotherNZ(reader))
			End While
		Finally
			reader.Close()
		End Try
	End Sub
	Private Sub BuildDate()
		RebuildWorkTimes()
		LoadCurrents()

		grdItems.BeginInit()
		grdItems.DataRows.Clear()

		' Slots run from 08:00 to 20:45 inclusive on the selected date.
		Dim begins As Date = String.Format("{0} 08:00:00", c_selected.ToShortDateString)
		Dim endsat As Date = String.Format("{0} 20:45:00", c_selected.ToShortDateString)
		Dim workers() As String = Split(ids.Replace("'", ""), ",")

		Dim dr As Xceed.Grid.DataRow = Nothing
		While begins <= endsat
			dr = grdItems.DataRows.AddNew
			dr.Tag = begins

			For Each worker As String In workers
				If Not IsWorkTime(begins, worker) Then
					With dr.Cells(String.Format("M{0}", worker))
						.BackColor = Color.Gainsboro
					End With
				End If
			Next

			With dr.Cells("itmTime")
				.Value = begins
				' Whole-hour rows keep the column's own format, while other rows show only
				' minutes, so 08:15 appears as ":15".
				If begins.Minute <> 0 Then .FormatSpecifier = ":mm"
			End With

			For Each nz As AnotherNZ In c_currents
				' Matching compares formatted text, so only orders whose start or end falls
				' exactly on this slot time are shown.
				If nz.DateIn.ToString <> begins.ToString And nz.DateOut.ToString <> begins.ToString Then Continue For
				With dr.Cells(String.Format("M{0}", nz.Manager))
					.Tag = nz
					' If several orders of one manager hit the same slot, the last one in
					' c_currents overwrites the cell and its Tag.
					.Value = nz.CarNumber & " " & nz.CarModel & ", " & nz.Comment & ", " & WorkNaryadType.Types(CStr(nz.Type)).Name
				End With

				With dr.Cells(String.Format("S{0}", nz.Manager))
					If nz.DateIn.ToString = begins.ToString Then
						' Blue bullet marks the slot where an order starts, and the go bullet
						' marks where it ends; a start match takes precedence.
						.Value = My.Resources.bullet_valid_blue
					ElseIf nz.DateOut.ToString = begins.ToString Then
						.Value = My.Resources.bullet_go
					End If
				End With
			Next

			dr.EndEdit()
			' Steps by ctrlShedule.TimeCell minutes, so with 15 the 765-minute range gives 52
			' rows. A step of zero would keep the loop from ending.
			begins = begins.AddMinutes(ctrlShedule.TimeCell)
		End While

		grdItems.EndInit()
	End Sub
	Private Sub calMonth_DateTimeChanged(sender As Object, e As EventArgs) Handles calMonth.DateTimeChanged
		If c_loading Then Exit Sub
		' Round-trips through short date text to drop the time part, so later queries and slot
		' times start from midnight.
		c_selected = CDate(calMonth.DateTime.ToShortDateString)
		BuildDate()
	End Sub

	Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
		BuildDate()
	End Sub

	Private Sub frmMasterPlaner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		' Hides parts of both detail controls that the planner does not use.
		With Me.CtrlNaryadRequest1
			.toolPrimary.Visible = False
			.itmRegistred.Visible = False
			.itmAuthor.Visible = False
		End With
		With Me.CtrlNaryadEntry1
			.toolGoods.Visible = False
			.itmCode.Visible = False
			.itmType.Visible = False
			.itmNDS.Visible = False
			.itmStarted.Visible = False
			.itmEnded.Visible = False
			.itmUsers.Visible = False
		End With

	End Sub
End Class
