Partial Public Module FinanceModule
    ''' <summary>Whether money movings are asked for posting or for unposting.</summary>
    Public Enum Modes
        Complete
        UnComplete
    End Enum
End Module
