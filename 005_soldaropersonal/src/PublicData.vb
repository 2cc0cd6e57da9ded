Module PublicData

    ''' <summary>
    ''' Every database call in this namespace goes through this property, which returns the session
    ''' held by soldaro.pos.Program.
    ''' </summary>
    Public ReadOnly Property Session() As soldaro.services.Session
        Get
            Return soldaro.pos.Program.Session
        End Get
    End Property

End Module
