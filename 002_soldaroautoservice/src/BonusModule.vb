''' <summary>
''' Declares a module holding a single public initialization routine, which currently performs no
''' work.
''' </summary>
Module BonusModule

    Public Sub InitBonusHandler()
    End Sub

End Module
