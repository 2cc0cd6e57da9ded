''' <summary>
''' Declares the frmExternalDocumentNalOtchet class; this part adds no members.
''' </summary>
Public Class frmExternalDocumentNalOtchet

End Class
