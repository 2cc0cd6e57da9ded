' A modal dialog edits a RadioTime schedule entry in place. Edit stores the entry, LoadInfo copies
' its fields into the controls and fills the content list, and the OK handler writes the controls
' back and saves. Which of three radio buttons is checked picks the schedule mode: a fixed date, a
' weekday, or always. If saving does not happen, the entry's earlier values are put back.
Imports lordetra.ui

Public Class frmRadioTime
    Private c_time As RadioTime

    ''' <summary>
    ''' Returns True only when the dialog closed with OK, which the OK handler sets only after a
    ''' successful Save.
    ''' </summary>
    Public Function Edit(ByVal rt As RadioTime) As Boolean
        c_time = rt
        LoadInfo()
        Return Me.ShowDialog(Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadContent()
        ' Lists the content of the entry's ad group, sorted by title, and preselects the item
        ' whose ID equals the stored Content. If none matches, nothing is selected and OK will
        ' refuse.
        Dim r As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * from dbo.radios_Content where [radsGroup] = " & c_time.GroupAds & " order by [radsTitle]", False, Nothing)
        While r.Read
            Dim rc As RadiosGroupAds = New RadiosGroupAds(r)
            cmbContent.Items.Add(rc)
            If rc.ID = c_time.Content Then cmbContent.SelectedItem = rc
        End While
    End Sub

    Private Sub LoadInfo()
        With c_time
            ' A set Date wins over WeekDay. WeekDay maps to a zero-based index, so 3 selects index
            ' 2. A value of zero or less means always.
            If .Date <> Nothing Then
                rbtDate.Checked = True
                calDate.Value = .Date
            Else
                If .WeekDay > 0 Then
                    rbtWeekDay.Checked = True
                    cmbWeekday.SelectedIndex = (.WeekDay - 1)
                Else
                    rbtAlways.Checked = True
                End If
            End If
            timeBegin.EditValue = .Time.ToString
            numCount.Value = .Count
            numInterval.Value = .Interval
            numPriority.Value = .Priority
        End With
        LoadContent()
    End Sub


    Private Sub rbtDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtDate.CheckedChanged, rbtWeekDay.CheckedChanged, rbtAlways.CheckedChanged
        ' A switch raises this event for both the cleared and the newly checked button, so only
        ' the checked one updates the enabled states.
        If sender.Checked = False Then Exit Sub
        calDate.Enabled = rbtDate.Checked
        cmbWeekday.Enabled = rbtWeekDay.Checked
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With c_time
            ' Snapshot of every field edited below, used to undo the changes.
            Dim oldWeekDay = .WeekDay, oldDate = .Date, oldTime = .Time, oldCount = .Count, oldInterval = .Interval, oldPriority = .Priority, oldContent = .Content
            If rbtAlways.Checked Then
                .WeekDay = 0
                .Date = Nothing
            ElseIf rbtWeekDay.Checked Then
                If cmbWeekday.SelectedIndex = -1 Then
                    UI.Warning("Не указан день недели", Nothing)
                    Exit Sub
                End If
                .WeekDay = (cmbWeekday.SelectedIndex + 1)
                .Date = Nothing
            ElseIf rbtDate.Checked Then
                .WeekDay = 0
                .Date = calDate.Value.ToShortDateString
            End If
            .Time = CDate(timeBegin.EditValue).TimeOfDay
            .Count = numCount.Value
            .Interval = numInterval.Value
            .Priority = numPriority.Value
            If cmbContent.SelectedIndex = -1 Then
                UI.Warning("Не выбран контент", Nothing)
            Else
                .Content = cmbContent.SelectedItem.ID
                If .Save(Nothing) Then
                    DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                Else
                    UI.Error(Program.Session.LastException, Nothing)
                End If
            End If
            ' When no content was chosen or Save failed, the snapshot is restored so the caller's
            ' object keeps its earlier values.
            If DialogResult <> Windows.Forms.DialogResult.OK Then .WeekDay = oldWeekDay : .Date = oldDate : .Time = oldTime : .Count = oldCount : .Interval = oldInterval : .Priority = oldPriority : .Content = oldContent
        End With
    End Sub
End Class
