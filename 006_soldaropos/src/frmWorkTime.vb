' Shows a modal dialog that edits one WorkTime record. A record applies either to one date or to a
' weekday with a week mode, and holds either a working-time interval or a weekend type from
' WorkTimeTypes. Edit keeps the record, fills the controls through LoadInfo, and returns True only
' when OK saves successfully. btnOK_Click writes the controls back into that same object before
' calling its Save, and the radio-button handlers enable only the controls for the chosen option.
Imports lordetra.ui

Public Class frmWorkTime
    ''' <summary>
    ''' Wraps one WorkTimeTypes row for the combo box, where ToString makes the title the displayed
    ''' text.
    ''' </summary>
    Private Class WeType
        Public id As Integer
        Public title As String
        Public Sub New(reader As soldaro.services.SessionReader)
            id = CInt(reader("wttID"))
            title = CStr(reader("wttTitle"))
        End Sub
        Public Overrides Function ToString() As String
            Return title
        End Function
    End Class
    Private c_wt As WorkTime
    Public Function Edit(wt As WorkTime) As Boolean
        c_wt = wt
        LoadInfo()

        Return Me.ShowDialog() = Windows.Forms.DialogResult.OK
    End Function
    Private Sub LoadTypes()
        ' Only ids above zero are listed, because Type 0 marks a working-time interval rather than
        ' a weekend type.
        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * from [dbo].[WorkTimeTypes] where wttID > 0 order by wttTitle", False, Nothing)
        While reader.Read
            Dim wt As New WeType(reader)
            cmbWeMode.Items.Add(wt)
            If wt.id = c_wt.Type Then cmbWeMode.SelectedItem = wt
        End While
        reader.Close()
    End Sub
    Private Sub LoadInfo()
        ' Items follow the system's first day of week, and WeekDay is stored as index plus one, so
        ' WeekDay 3 selects index 2 and 0 means no weekday.
        For i As Integer = 1 To 7
            cmbDays.Items.Add(WeekdayName(i, False, FirstDayOfWeek.System))
        Next

        ' DateTime.MinValue means the record has no specific date.
        If (c_wt.Date <> DateTime.MinValue) Then
            rbtDate.Checked = True
            calDate.Value = c_wt.Date
        ElseIf (c_wt.WeekDay > 0) Then
            cmbDays.SelectedIndex = c_wt.WeekDay - 1
            cmbWeek.SelectedIndex = c_wt.WeekMode

        End If

        ' Types load after the record is assigned, so the stored type can be preselected by id.
        LoadTypes()
        If (c_wt.Type > 0) Then
            rbtWeekend.Checked = True
        Else
            rbtWt.Checked = True
            timeBegin.EditValue = c_wt.Begin
            timeEnd.EditValue = c_wt.Ends
        End If
        chkActive.Checked = c_wt.Active

    End Sub

    Private Sub rbtDate_CheckedChanged(sender As Object, e As EventArgs) Handles rbtDate.CheckedChanged
        ' Both weekday controls follow rbtWeek while the calendar follows rbtDate.
        cmbDays.Enabled = rbtWeek.Checked
        cmbWeek.Enabled = rbtWeek.Checked
        calDate.Enabled = rbtDate.Checked


    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Date is written before the weekday checks, so a warning return leaves Date already
        ' changed on the object.
        With c_wt
            If rbtDate.Checked Then
                .Date = calDate.Value
            Else
                .Date = DateTime.MinValue
            End If
            If rbtWeek.Checked Then
                If cmbDays.SelectedIndex >= 0 Then
                    .WeekDay = cmbDays.SelectedIndex + 1
                Else
                    UI.Warning("Укажите день недели", Nothing)
                    Return

                End If
                If cmbWeek.SelectedIndex >= 0 Then
                    .WeekMode = cmbWeek.SelectedIndex
                Else
                    UI.Warning("Укажите для каких недель формируется график", Nothing)
                    Return
                End If
            Else
                .WeekDay = 0
            End If

            If rbtWt.Checked Then
                .Type = 0
                ' The editor value may be a DateTime or a TimeSpan, and only the time of day is
                ' kept, so a DateTime at 09:30 gives 09:30:00.
                If (TypeOf (timeBegin.EditValue) Is DateTime) Then
                    .Begin = CDate(timeBegin.EditValue).TimeOfDay
                Else
                    .Begin = CType(timeBegin.EditValue, TimeSpan)
                End If

                If (TypeOf (timeEnd.EditValue) Is DateTime) Then
                    .Ends = CDate(timeEnd.EditValue).TimeOfDay
                Else
                    .Ends = CType(timeEnd.EditValue, TimeSpan)
                End If
            Else
                ' SelectedItem is Object, so .ID binds late to the WeType id field.
                .Type = cmbWeMode.SelectedItem.ID
                .Begin = Nothing
                .Ends = Nothing
            End If
            .Active = chkActive.Checked
            If .Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                ' On a failed save the form stays open and adds the session's last error message
                ' when one exists.
                Dim str As String = ""
                If Program.Session.LastException IsNot Nothing Then
                    str = ": " + Program.Session.LastException.Message
                End If
                UI.Error("Не удалось сохранить элемент" + str, Nothing)
            End If

        End With
    End Sub

    Private Sub rbtWt_CheckedChanged(sender As Object, e As EventArgs) Handles rbtWt.CheckedChanged
        timeBegin.Enabled = rbtWt.Checked
        timeEnd.Enabled = rbtWt.Checked
    End Sub

    Private Sub rbtWeekend_CheckedChanged(sender As Object, e As EventArgs) Handles rbtWeekend.CheckedChanged
        cmbWeMode.Enabled = rbtWeekend.Checked
        ' Picks the first weekend type when none is selected.
        If rbtWeekend.Checked And cmbWeMode.SelectedIndex = -1 Then
            cmbWeMode.SelectedIndex = 0

        End If
    End Sub
End Class
