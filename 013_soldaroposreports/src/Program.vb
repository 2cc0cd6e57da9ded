' Gives this assembly's code read-only access to the POS program's current session.
Imports DevExpress.XtraEditors.Repository
Imports soldaro.pos
Imports soldaro.services
Module Program

    Public ReadOnly Property Session() As soldaro.services.Session
        Get
            Return pos.Program.Session
        End Get
    End Property
End Module
