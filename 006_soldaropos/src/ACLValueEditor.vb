''' <summary>
''' Declares the ACLValueEditor class; its body here adds no fields or methods.
''' </summary>
Public Class ACLValueEditor

End Class
