''' <summary>
''' Exposes the program's shared session; each read forwards to Program.Session.
''' </summary>
Module Database
    Public ReadOnly Property Session As soldaro.services.Session
        Get
            Return soldaro.pos.Program.Session
        End Get
    End Property
End Module
