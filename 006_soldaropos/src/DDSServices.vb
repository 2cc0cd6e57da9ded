Public Module DDSServices

    Public Event OnSourceReques(ByVal e As RequestArgs)

    ''' <summary>
    ''' Handlers set handled to True to claim the request. If none does, the user sees an error
    ''' message.
    ''' </summary>
    Friend Sub RequestSource(ByVal d As DDS)
        Dim args As New RequestArgs
        With args
            .entry = d
        End With
        RaiseEvent OnSourceReques(args)
        If Not args.handled Then
            lordetra.ui.UI.Error("Для данного движения не доступна детализация", Nothing)
        End If
    End Sub

    Public Class RequestArgs
        Public handled As Boolean = False
        Public entry As DDS
    End Class

End Module
