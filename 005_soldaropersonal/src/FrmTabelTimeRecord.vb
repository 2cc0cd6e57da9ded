''' <summary>
''' Edits one attendance record in a modal dialog. Edit stores the record, fills the time editors,
''' end checkbox, discard flag and device list, then shows the dialog and returns whether it ended
''' with OK. On OK, the editor times are combined with the record's existing date, durations are
''' computed, and the record is saved; the dialog closes only after a successful save.
''' </summary>
Public Class frmTabelTimeRecord

    Private c_entry As TabelAttendant

    Public Function Edit(ta As TabelAttendant) As Boolean
        c_entry = ta

        LoadInfo()

        Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub LoadDevs()
        Dim rdr As soldaro.services.SessionReader = PublicData.Session.ExecuteReader("select * from [dbo].[TabelDevice] order by [tdvTitle]", False, Nothing)

        While rdr.Read()
            Dim dev As New TabelDevice(rdr)
            cmbDev.Items.Add(dev)
            ' Preselects the device whose ID matches the record being edited.
            If c_entry.DeviceID = dev.ID Then cmbDev.SelectedItem = dev
        End While
        rdr.Close()

        ' With no matching device, the first one in title order is chosen.
        If cmbDev.SelectedIndex = -1 Then cmbDev.SelectedIndex = 0
    End Sub

    Private Sub LoadInfo()
        timeBegin.EditValue = c_entry.TimeIn
        ' A zero TimeOut equals Nothing, so the end time stays unchecked.
        If c_entry.TimeOut <> Nothing Then
            chkEnd.Checked = True
            timeEnd.EditValue = c_entry.TimeOut
        End If
        chkDisc.Checked = c_entry.Discarded
        LoadDevs()
    End Sub

    ''' <summary>
    ''' Returns text that TimeSpan.Parse accepts, whatever type the editor holds.
    ''' </summary>
    Private Function GetTime(t As DevExpress.XtraEditors.TimeEdit) As String
        If TypeOf t.EditValue Is Date Then
            Return CDate(t.EditValue).ToLongTimeString()
        ElseIf TypeOf t.EditValue Is TimeSpan Then
            Return CType(t.EditValue, TimeSpan).ToString()
        End If
        Return t.EditValue.ToString()
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim tms As String = GetTime(timeBegin)
        Dim tme As String = GetTime(timeEnd)

        With c_entry
            .DateIn = .DateIn.ToShortDateString() & " " & tms
            .TimeIn = TimeSpan.Parse(tms)
            If chkEnd.Checked Then
                ' The end is placed on the same calendar day as the start.
                .DateOut = .DateIn.ToShortDateString() & " " & tme
                .TimeOut = TimeSpan.Parse(tme)
                .Duration = .TimeOut - .TimeIn
                ' For example, 08:00 to 17:30 gives a Duration of 9:30:00 and a DurationSec of
                ' 34200.
                .DurationSec = CInt(DateDiff(DateInterval.Second, .DateIn, .DateOut))
            Else
                .DateOut = DateTime.MinValue
                .TimeOut = Nothing
                .Duration = Nothing
                .DurationSec = 0
            End If
            .DeviceID = cmbDev.SelectedItem.ID
            .Discarded = chkDisc.Checked

            ' On failure the dialog stays open and shows the session's last exception.
            If .Save(Nothing) Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
            End If
        End With
    End Sub

    Private Sub chkEnd_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnd.CheckedChanged
        timeEnd.Enabled = chkEnd.Checked
    End Sub
End Class
