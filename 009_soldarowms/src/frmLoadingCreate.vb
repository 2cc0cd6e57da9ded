''' <summary>
''' Declares the class with no members, so it adds no fields, handlers or logic.
''' </summary>
Public Class frmLoadingCreate

End Class
