''' <summary>
''' Its body here declares no members, fields or event handlers.
''' </summary>
Public Class ctrlContractPolitics

End Class
