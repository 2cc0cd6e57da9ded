''' <summary>
''' Form class that declares no members of its own.
''' </summary>
Public Class frmCarEntrys

End Class
