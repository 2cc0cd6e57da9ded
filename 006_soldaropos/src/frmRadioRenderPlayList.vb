''' <summary>
''' Shows one radio group's playlist for the date picked in calDate, and reloads it whenever that
''' date changes. TestIt stores the group, fills the grid and opens the form modally. LoadPlayList
''' reads c_group, so the group must be set before it runs. Between consecutive items, LoadPlayList
''' inserts a row that describes the background-music gap.
''' </summary>
Public Class frmRadioRenderPlayList
    Private c_group As RadiosGroups

    Public Sub TestIt(ByVal grp As RadiosGroups)
        c_group = grp
        LoadPlayList()

        ShowDialog(Program.PrimaryWindow)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub calDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calDate.ValueChanged
        LoadPlayList()
    End Sub

    Private Sub LoadPlayList()
        ' Group ID and the short date string are formatted straight into the stored-procedure call
        ' text.
        Dim vReader = Program.Session.ExecuteReader(String.Format("exec dbo.web_radio_GetConfigPlaylistByGroup {0}, '{1}', 0", c_group.ID, calDate.Value.ToShortDateString), False, Nothing)

        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        ' MinValue means no previous item yet, so no gap row appears before the first item.
        Dim vPrevTime = Date.MinValue

        While vReader.Read
            ' Only the time of day matters here, because both begin and end are joined to today's
            ' date.
            Dim vTime = CDate(CStr(Today) + " " + vReader.Item("begin").ToString)

            ' вставляем разрыв, если не можем точно усадить музыку по разрыву
            If vPrevTime <> Date.MinValue Then
                ' Example: previous end 10:00:00, next begin 10:01:25 gives 85 seconds, shown as
                ' "1 мин. 25 сек.". A zero or negative gap adds no row.
                Dim vSecDiff = CInt(DateDiff(DateInterval.Second, vPrevTime, vTime))

                If vSecDiff > 0 Then
                    Dim vTimeStrO = ""
                    ' Integer division peels off hours, then minutes. For example, 3725 s becomes
                    ' 1 h, leaving 125 s, which becomes 2 min and 5 s.
                    Dim vTimeHourO As Double = vSecDiff \ 3600

                    ' разрыв менее 10 секунд - это плохо
                    Dim vIsBadTimeFill = vSecDiff <= 10

                    If vTimeHourO > 0 Then
                        vTimeStrO = vTimeStrO & vTimeHourO & " ч. "
                        vSecDiff = CInt(vSecDiff - vTimeHourO * 3600)
                    End If

                    Dim vTimeMinO As Double = vSecDiff \ 60

                    If vTimeMinO > 0 Then
                        vTimeStrO = vTimeStrO & vTimeMinO & " мин. "
                        vSecDiff = CInt(vSecDiff - vTimeMinO * 60)
                    End If

                    If vSecDiff > 0 Then
                        vTimeStrO = vTimeStrO & vSecDiff & " сек. "
                    End If

                    With grdItems.DataRows.AddNew
                        .Cells("itmContent").Value = "Фоновая музыка в течении " & vTimeStrO

                        If vIsBadTimeFill Then
                            .BackColor = Color.Khaki
                            .Cells("itmContent").Value &= " Лучше увеличить разрыв или убрать полностью."
                        Else
                            .ForeColor = Color.Gray
                        End If

                        .EndEdit()
                    End With
                End If
            End If


            With grdItems.DataRows.AddNew
                .Cells("itmTime").Value = vTime
                .Cells("itmEnd").Value = CDate(CStr(Today) + " " + vReader.Item("end").ToString)
                ' The next gap is measured from this item's end to the next item's begin.
                vPrevTime = CDate(.Cells("itmEnd").Value)
                .Cells("itmContent").Value = CStr(vReader.Item("title"))
                .EndEdit()
            End With
        End While

        vReader.Close()

        grdItems.EndInit()
    End Sub
End Class
