' Watches registered files for changes and schedules an application restart once any of them is
' rewritten. AddModule snapshots each file's last write time when it is registered. After
' UpdateCheckerStart, a ten-second timer compares each file's current write time against its
' snapshot. The first newer file stops checking, raises UpdateRestartTimerStart and starts a
' one-second countdown from 600. That countdown raises UpdateRestartTimerTick each second and
' restarts the application when it reaches zero.
Imports System.IO

Namespace Updates
Public Module UpdateController
    Dim c_moduleinfo As New List(Of LoadedModule)

    Public Class LoadedModule
        Public file As String
        Public info As FileInfo
        Public Sub New(ByVal cfile As String)
            file = cfile
            info = New FileInfo(file)
        End Sub
    End Class

    Public Event UpdateRestartTimerStart()
    Public Event UpdateRestartTimerTick(ByVal elapsed As String)

    Dim WithEvents c_check As New System.Timers.Timer(10000)

    Dim c_countdownsecs As Integer = 0
    Dim WithEvents c_countdown As New Timers.Timer(1000)
    Dim c_HaveUpdate As Boolean = False

    Public Sub AddModule(ByVal f As String)
        c_moduleinfo.Add(New LoadedModule(f))
    End Sub

    Public Sub UpdateCheckerStart()
        c_check.Start()
    End Sub

    Private Sub RunCountdown()
        c_countdownsecs = 600
        c_countdown.Start()
        c_HaveUpdate = True
    End Sub

    Private Sub c_countdown_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles c_countdown.Elapsed
        c_countdownsecs = c_countdownsecs - 1
        If c_countdownsecs <= 0 Then
            c_countdown.Stop()
            Application.Restart()
        Else
            ' The Integer count goes to a String parameter, so handlers receive text such as "599"
            ' after the first tick.
            RaiseEvent UpdateRestartTimerTick(c_countdownsecs)
        End If
    End Sub

    Public ReadOnly Property HaveUpdate() As Boolean
        Get
            Return c_HaveUpdate
        End Get
    End Property

    Public ReadOnly Property Countdown() As Integer
        Get
            Return c_countdownsecs
        End Get
    End Property


    Private Sub c_check_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles c_check.Elapsed
        For Each info As LoadedModule In c_moduleinfo
            Dim newfinf As New FileInfo(info.file)
            If newfinf.LastWriteTime > info.info.LastWriteTime Then
                RaiseEvent UpdateRestartTimerStart()
                ' Checking stops as soon as one change is seen, so the countdown is started only
                ' once.
                c_check.Stop()
                RunCountdown()
                Return
            End If
        Next
    End Sub

End Module
End Namespace
