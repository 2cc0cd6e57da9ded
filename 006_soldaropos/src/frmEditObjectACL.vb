''' <summary>
''' Declares the frmEditObjectACL class; its body here adds no fields or methods.
''' </summary>
Public Class frmEditObjectACL

End Class
