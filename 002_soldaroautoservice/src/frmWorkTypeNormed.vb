''' <summary>
''' Form class that declares no members or handlers here.
''' </summary>
Public Class frmWorkTypeNormed

End Class
