''' <summary>
''' Exposes the shared pos session and the task ID base constant.
''' </summary>
Module program
    Public Const TaskBaseID As Integer = 1200

    ReadOnly Property Session As services.Session
        Get
            Return pos.Program.Session
        End Get
    End Property

End Module
