''' <summary>
''' Carries one flag marking a good as additional, false by default.
''' </summary>
Public Class ExtInsertGoodInformation
    Public isAdditionalGood As Boolean

    Public Sub New()
        isAdditionalGood = False
    End Sub
End Class
