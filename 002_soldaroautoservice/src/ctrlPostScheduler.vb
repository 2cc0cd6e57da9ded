''' <summary>
''' Empty class body, declaring no fields, properties, methods or event handlers.
''' </summary>
Public Class ctrlPostScheduler

End Class
