''' <summary>
''' Declares the class with an empty body, so it adds no behavior here.
''' </summary>
Public Class frmCardIOManual

End Class
