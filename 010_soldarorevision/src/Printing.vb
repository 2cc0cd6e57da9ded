' Builds a label from an item code, name, login and copy count, then queues it. PrintLabel drains
' the shared queue at once on the calling thread.
Imports soldaro.device.client

Module Printing
    Private c_printqueue As New Queue

    Public Sub PrintLabel(ByVal code As Integer, ByVal Name As String, login As String, ByVal count As Integer) 'Печать этикетки
        ' A count of zero or less prints nothing and queues nothing.
        If count <= 0 Then Exit Sub
        Dim cLabel As New Label
        With cLabel
            .AddParam("count", count)
            .AddParam("code", code)
            .AddParam("name", Name)
            .AddParam("invoice", login)
            .AddParam("date", Format(Today, "yMMdd"))
        End With
        c_printqueue.Enqueue(cLabel)
        PrintThread()
    End Sub

    Private Sub PrintThread()
        Dim cLabel As Label
        ' Each label is printed as many times as its own "count" parameter says.
        While c_printqueue.Count > 0
            SyncLock c_printqueue
                cLabel = c_printqueue.Dequeue
            End SyncLock
            cLabel.Print(cLabel.GetParam("count"), False)
        End While
    End Sub


End Module
