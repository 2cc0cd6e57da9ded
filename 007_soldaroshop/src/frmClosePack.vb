''' <summary>
''' Declares the frmClosePack class with no members in this file.
''' </summary>
Public Class frmClosePack
End Class
