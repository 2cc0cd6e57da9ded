''' <summary>
''' Document type with ID 2 that needs no contract; its constructor subscribes to the shared
''' ActiveDocuments completion event and checks completed documents against its own ID, while
''' CreateDocument and Open do nothing.
''' </summary>
Public Class ActiveDocumentTypeMove
    Inherits ActiveDocumentType
    Public Overrides ReadOnly Property ID As Integer
        Get
            ' The constructor's completion handler compares each completed document's Type with
            ' this value.
            Return 2
        End Get
    End Property

    Public Overrides ReadOnly Property NeedContract As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Перемещение"
        End Get
    End Property

    Public Sub New()
        ' The event is shared, so every instance constructed adds one more handler.
        AddHandler ActiveDocuments.OnComplete, New ActiveDocuments.OnCompleteEventHandler(Sub(e As ActiveDocuments.CompleteArgs)
                                                                                              If e.document.Type = ID Then
                                                                                              End If
                                                                                          End Sub)
    End Sub


    Public Overrides Sub CreateDocument()
    End Sub

    Public Overrides Sub Open(ByVal doc As ActiveDocuments)
    End Sub
End Class
