' A form that lists the departments where the user must close daily reports, lets them close the
' day for a selected department and refreshes the list afterwards. LoadItems fills the grid from
' the stored procedure dbo.closeday_status. Each row records the department id in its Tag.
' btnCloseDay_Click reads that id and passes it to CloseDay.DoDayClose, then reloads the grid when
' that call returns True. CloseDays loads the rows first and opens the form as a modal dialog only
' if at least one row exists.
Imports soldaro.services
Imports taa.ui
Imports Xceed.Grid

Public Class frmCloseDayStatus

    Public Sub CloseDays()
        If LoadItems() = False Then
            Return
        End If
        If grdItems.DataRows.Count = 0 Then
            UI.Warning("Нет ни одного подразделения в котором вы " + _
                           "ответственны за формирование дневных отчетов.", Nothing)
            Return
        End If
        ShowDialog(Program.PrimaryWindow)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    ''' <summary>
    ''' Dates are compared as short date strings, so the time of day is ignored. Today, yesterday
    ''' and tomorrow get a fixed word in place of a date pattern, and any other date gets the short
    ''' date pattern "d".
    ''' </summary>
    Private Function GetFormat(ByVal d As Date) As String
        If d.ToShortDateString = Today.ToShortDateString Then
            Return "Сегодня"
        End If
        If d.ToShortDateString = Today.AddDays(-1).ToShortDateString Then
            Return "Вчера"
        End If
        If d.ToShortDateString = Today.AddDays(1).ToShortDateString Then
            Return "Завтра"
        End If
        Return "d"
    End Function

    Private Function LoadItems() As Boolean
        ' The procedure gets 1 only when the "dayclose_all" right reads exactly "True". Any other
        ' value gives 0.
        Dim allowShowAll As Integer = 0
        If Rights.GetRight("dayclose_all") = "True" Then
            allowShowAll = 1
        End If

        Dim rdr As SessionReader = Program.Session.ExecuteReader( _
                "exec dbo.closeday_status " + allowShowAll.ToString, False, Nothing)

        ' The grid is cleared before filling, so a refresh replaces the rows instead of appending
        ' to them.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Dim dr As DataRow
        Do While rdr.Read
            dr = grdItems.DataRows.AddNew
            ' btnCloseDay_Click later reads this Tag with CInt to get the department id.
            dr.Tag = rdr.Item("otdID")
            dr.Cells("itmTown").Value = CStr(rdr("townTitle"))
            ' When the department and warehouse names match, only one is shown, so the cell reads
            ' "A" rather than "A / A".
            If rdr.Item("otdName") = rdr.Item("whName") Then
                dr.Cells("itmWh").Value = CStr(rdr.Item("whName"))
            Else
                dr.Cells("itmWh").Value = CStr(rdr.Item("whName") & " / " & rdr.Item("otdName"))
            End If
            With dr.Cells("itmLastReport")
                .Value = CDate(rdr.Item("lastReport"))
                .FormatSpecifier = GetFormat(CDate(.Value))
            End With
            If Not IsDBNull(rdr.Item("mngName")) Then
                dr.Cells("itmAuthor").Value = CStr(rdr("mngName"))
            End If
            With dr.Cells("itmToClose")
                .Value = CDate(rdr("toclose"))
                ' For a deadline that falls today, the status is valid only while the current time
                ' is before the row's time. With time 18:00, 17:30 gives the valid bullet and
                ' 18:30 gives the error bullet. A null time always gives the error bullet.
                If CDate(.Value).ToShortDateString = Today.ToShortDateString Then
                    If Not IsDBNull(rdr.Item("time")) Then
                        .FormatSpecifier = String.Format("Сегодня, после {0:hh\:mm}", _
                                                            rdr.Item("time"))
                    End If

                    If Not IsDBNull(rdr.Item("time")) AndAlso Now.TimeOfDay < CType(rdr.Item("time"), TimeSpan) Then
                        .ParentRow.Cells("itmStatus").Value = My.Resources.bullet_valid_cent
                    Else
                        .ParentRow.Cells("itmStatus").Value = My.Resources.bullet_error
                    End If

                Else
                    ' For other days, the full deadline is compared with Now, so any deadline in
                    ' the past shows the error bullet.
                    .FormatSpecifier = GetFormat(CDate(.Value))
                    If .Value > Now() Then
                        .ParentRow.Cells("itmStatus").Value = My.Resources.bullet_valid_cent
                    Else
                        .ParentRow.Cells("itmStatus").Value = My.Resources.bullet_error
                    End If
                End If
            End With
            dr.EndEdit()
            dr = Nothing
        Loop
        rdr.Close()
        grdItems.EndInit()

        Return True
    End Function

    Private Sub btnCloseDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseDay.Click
        Dim otdID As Integer = 0
        If grdItems.SelectedRows.Count = 0 Then
            UI.Warning("Не выбран отдел по которому формируется дневной отчет", Nothing)
            Return
        End If
        Dim dr As DataRow
        dr = TryCast(grdItems.SelectedRows(0), DataRow)
        Dim mustReloadData As Boolean = False
        ' This guards the case where the first selected row isn't a DataRow.
        If dr Is Nothing Then
            UI.Warning("Не выбран отдел по которому формируется дневной отчет", Nothing)
            Return
        End If
        otdID = CInt(dr.Tag)
        ' The grid is reloaded only when DoDayClose returns True.
        mustReloadData = CloseDay.DoDayClose(otdID)

        If mustReloadData Then
            LoadItems()
        End If
    End Sub

End Class
