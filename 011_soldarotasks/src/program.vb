''' <summary>
''' Keeps one shared session for the process. SetSession closes and drops any held session, stores a
''' clone of the given one, hands it to ext.Connector, then sets the task owner from its login and
''' starts monitoring. CloseSession stops monitoring before closing, and expects a session to be
''' set.
''' </summary>
Module program

    Private c_session As services.Session

    ReadOnly Property Session() As services.Session
        Get
            Return c_session
        End Get
    End Property


    Public Sub SetSession(s As services.Session)
        If c_session IsNot Nothing Then
            c_session.Close()
            c_session = Nothing
        End If
        c_session = s.Clone("", False)
        ext.Connector.Session = c_session
        ext.TaskController.SetOwner(c_session.CurrentLogin.Login)
        ext.TaskController.StartMonitoring()
    End Sub


    Public Sub CloseSession()
        ext.TaskController.StopMonitoring()
        c_session.Close()
        c_session = Nothing
    End Sub



End Module
