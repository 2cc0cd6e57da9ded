''' <summary>
''' Exposes the program-wide session from pos.Program to code in this assembly.
''' </summary>
Friend Module PublicData
    Public ReadOnly Property Session As soldaro.services.Session
        Get
            Return pos.Program.Session
        End Get
    End Property
End Module
