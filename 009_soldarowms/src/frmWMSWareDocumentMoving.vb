''' <summary>Window of an internal move made by the queue (type 2000): the shop's moving-document window.</summary>
Public Class frmWMSWareDocumentMoving
    Inherits shop.frmWareIODocumentMoving
End Class
