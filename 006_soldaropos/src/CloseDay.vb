' Closes the working day for one division and returns whether the close succeeded. First a
' database pre-check gathers messages, and any serious one vetoes the close. A database function
' then picks the day to close; if that day is today, closing is refused until the schedule's end
' time has passed. CloseDayRequest subscribers then get the args and may add SQL or messages, or
' set Cancel. Unless cancelled, their statements, an update call and a ReportDay save run as one
' collection, and any messages are shown in frmCompleteErrors.
Imports soldaro.services
Imports lordetra.ui

Public Module CloseDay
    ''' <summary>
    ''' Shared with CloseDayRequest handlers: SQLs collects statements that run together at the end,
    ''' Exceptions collects messages for the user, and Cancel stops the close.
    ''' </summary>
    Public Class CloseDayArgs
        Public Devision As Integer = 0
        Public [Date] As Date = Today
        Public SQLs As New Collections.Specialized.StringCollection()
        Public Cancel As Boolean = False
        Public Exceptions As New List(Of Exception)
    End Class
    Public Event CloseDayRequest(ByVal e As CloseDayArgs)

    Public Function DoDayClose(ByVal devid As Integer) As Boolean
        Dim CDA As New CloseDayArgs
        With CDA
            .Devision = devid
        End With

        ' Each pre-check row becomes a message; a row with prLevel above 0 also sets Cancel, while
        ' level 0 rows are only shown. Handlers still run afterwards and can see or change Cancel.
        Dim SR As SessionReader = Program.Session.ExecuteReader("exec dbo.closeday_preclosecheck " & devid, False, Nothing)
        While SR.Read
            CDA.Exceptions.Add(New Exception(SR("prDesc")))
            If SR("prLevel") > 0 Then
                CDA.Cancel = True
            End If
        End While
        SR.Close()
        ' Replaces the Today default with the day the database says is next to close.
        CDA.Date = Program.Session.ExecuteScalar(String.Format("select dbo.closeday_tocloseday({0})", devid), False, Nothing)

        ' Если день - это сегодняшний день, то...
        If CDA.Date.ToShortDateString = Today.ToShortDateString Then
            ' узнаём в какое время заканчивается смена
            Dim dayend As Object = Program.Session.ExecuteScalar(String.Format("select dbo.worktime_dayend({0}, getdate())", devid), False, Nothing)
            ' A null end time means no schedule today, so the close is allowed at any hour.
            ' Example: end 18:00, now 17:30, so the user sees an error and False is returned
            ' before any handler runs.
            If Not IsDBNull(dayend) Then
                ' проверяем, чтобы закрывать день можно было только после окончания рабочего дня (если он таков имеется)
                If Now.TimeOfDay < CType(dayend, TimeSpan) Then
                    UI.Error(String.Format("Согласно графику работы выбранное подразделение работает до <b>{0:hh\:mm}</b>. " & _
                                                       "Формирование дневного отчета до завершения рабочего дня не допустимо.", dayend), Nothing)
                    Return False
                End If
            End If
        End If

        RaiseEvent CloseDayRequest(CDA)
        If Not CDA.Cancel Then
            ' Messages are shown even when the close goes ahead.
            If CDA.Exceptions.Count > 0 Then frmCompleteErrors.ShowErrors(CDA.Exceptions)
            ' The date text uses the culture-independent yyyyMMdd format.
            CDA.SQLs.Add(String.Format("exec dbo.closeday_autoUPD {0}, '{1}'", devid, CDA.Date.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)))


            Dim rDay As New ReportDay(0, Nothing)
            With rDay
                .Devision = devid
                .Day = CDA.Date
                CDA.SQLs.Add(.SaveSQL)
            End With
            ' Handler statements run first, then closeday_autoUPD, then the report save, all in
            ' one ExecuteCollection call.
            If Program.Session.ExecuteCollection(CDA.SQLs, False) Then
                Return True
            Else
                ' On failure, the session's last exception joins the messages shown below.
                CDA.Exceptions.Add(Program.Session.LastException)
            End If
        End If

        frmCompleteErrors.ShowErrors(CDA.Exceptions)
        Return False
    End Function

End Module
