''' <summary>
''' Modal calendar dialog for picking dates no earlier than a given minimum; SelectDates shows it,
''' disposes it, then returns the dates the OK handler expanded from the selected ranges, or Nothing
''' when the dialog was not confirmed.
''' </summary>
Public Class frmSelectDate
    Public Sub New()
        InitializeComponent()

    End Sub

    Public Function SelectDates(mindate As Date) As List(Of Date)
        calDates.MinValue = mindate

        Dim ok = ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK
        ' The form is disposed after one use, so each SelectDates call needs a new instance.
        Dispose()
        If ok Then
            Return c_dates
        Else
            Return Nothing
        End If

    End Function

    ' ***************************************************************************
    ' Выбранные даты
    ' ***************************************************************************
    Private c_dates As New List(Of Date)

    ' ***************************************************************************
    ' Нажатие кнопки "Ок"
    ' ***************************************************************************
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click


        c_dates.Clear()
        For Each range As DevExpress.XtraEditors.Controls.DateRange In calDates.SelectedRanges
            ' EndDate is treated as exclusive: stepping back one minute gives the last selected
            ' day, so a range from the 5th to the 6th adds only the 5th.
            If range.StartDate.ToShortDateString = range.EndDate.AddMinutes(-1).ToShortDateString Then
                c_dates.Add(range.StartDate)
            Else
                Dim dt As Date = range.StartDate
                Do While dt <= range.EndDate.AddMinutes(-1)
                    c_dates.Add(dt)
                    dt = dt.AddDays(1)
                Loop
            End If
        Next

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub
End Class
