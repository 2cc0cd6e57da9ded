' Gives module code unqualified access to the program-wide Session.
Imports soldaro.pos

Module publicdata
    Public ReadOnly Property Session() As soldaro.services.Session
        Get
            Return Program.Session
        End Get
    End Property
End Module
