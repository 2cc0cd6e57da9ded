''' <summary>
''' Class body is empty: it declares no fields, properties or methods.
''' </summary>
Public Class ctrlNaryadSchedule

End Class
