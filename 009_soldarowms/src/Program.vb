''' <summary>
''' Exposes the host application's current session to this project's code.
''' </summary>
Module Program
    Public ReadOnly Property Session As services.Session
        Get
            Return soldaro.pos.Program.Session
        End Get
    End Property
End Module
