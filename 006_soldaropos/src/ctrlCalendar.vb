''' <summary>
''' Calendar control plugged in through the ICtrl contract. Initialize takes a DeviceCommandReading
''' and copies the event's object, id, text, number, type and column fields from the first data row.
''' It then takes the shared program session and loads calendar data by querying with the event id.
''' The result is kept in the Sql field.
''' </summary>
Public Class ctrlCalendar
    Implements Contracts.ICtrl

    Private Sub ctrlCalendar_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ShowHelpTopic()
        ' Marking the request handled stops it from being passed on to parent controls.
        hlpevent.Handled = True
    End Sub

    Private Sub ShowHelpTopic()
    End Sub

    Private ObjID As Guid
    Private Eventid As Guid

    Private String1 As String
    Private String2 As String
    Private Int1 As Integer
    Private Decimal1 As Decimal
    Private Boolean1 As Boolean

    Dim TypeEvent As Integer
    Dim ColumnEvent As Integer

    Private Session As soldaro.services.SessionData
    Private Sql As soldaro.services.SQL.classSQLData



    Public Sub Initialize(o As Object) Implements Contracts.ICtrl.Initialize
        ' A Nothing argument skips reading the event fields, which keep their defaults. The
        ' session is still set and the calendar still loaded.
        If IsNothing(o) Then
        Else
            ' DirectCast throws if the argument is not a DeviceCommandReading.
            Dim s = DirectCast(o, Contracts.DeviceCommandReading)

            If IsNothing(o) Then
            Else
                ' Only the first row is read. An empty row set leaves every field unchanged.
                If s.Data.Count <> 0 Then
                    ObjID = s.Data.Item(0)("EventObj")
                    Eventid = s.Data.Item(0)("EventId")


                    String1 = s.Data.Item(0)("String1")
                    String2 = s.Data.Item(0)("String2")
                    Int1 = s.Data.Item(0)("Int1")
                    Decimal1 = s.Data.Item(0)("Decimal1")
                    TypeEvent = s.Data.Item(0)("EventType")
                    ColumnEvent = s.Data.Item(0)("EventCol")
                End If
            End If

        End If

        ' This must come before LoadCalendar, which calls LoadDataSQL on this session.
        Session = Program.Session
        LoadCalendar()

    End Sub

    Private Sub LoadCalendar()
        ' The event id is passed as text, so the query depends on Initialize having set Eventid
        ' first.
        Sql = Session.LoadDataSQL(SQLSelect(EnumTypeColumnEvent.TypePersonalId, SelectAll, Eventid.ToString))
    End Sub

    Public Event ObjectSelectedChanged(o As Object) Implements Contracts.ICtrl.ObjectSelectedChanged
    Public Event SQLChanged(sql As soldaro.services.SQL.classSQLCollection) Implements Contracts.ICtrl.SQLChanged
    Public Event Modified(value As Boolean) Implements Contracts.ICtrl.Modified

    Private Sub ctrlCalendar_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
    End Sub

End Class
