''' <summary>
''' Holds a process-wide calendar whose weekend days start as Saturday and Sunday. InitCalendar
''' loads holiday dates from CalendarHolidays once, as short-date strings. AddWorkDays passes both
''' lists and the offset on to soldaro.services.WorkingDays.AddWorkDays, so the holiday list it
''' receives is empty until InitCalendar has run.
''' </summary>
Public Module WorkDays
	Private c_weekends As New List(Of DayOfWeek)({DayOfWeek.Sunday, DayOfWeek.Saturday})
	Private c_holydays As New List(Of String)
	Public ReadOnly Property Weekends As List(Of DayOfWeek)
		Get
			Return c_weekends
		End Get
	End Property

	Public ReadOnly Property Holydays As List(Of String)
		Get
			Return c_holydays
		End Get
	End Property
	Public Function AddWorkDays(ByVal src As Date, ByVal offset As Integer) As Date
		Return soldaro.services.WorkingDays.AddWorkDays(src, c_weekends, c_holydays, offset)
	End Function
	Private c_inited As Boolean = False
	Public Sub InitCalendar()
		If (c_inited) Then Return
		Dim cal = Program.Session.ExecuteReader("select * from CalendarHolidays", False, Nothing)
		Do While cal.Read
			c_holydays.Add(CDate(cal("hldDate")).ToShortDateString)
		Loop
		cal.Close()
		c_inited = True
	End Sub

End Module
