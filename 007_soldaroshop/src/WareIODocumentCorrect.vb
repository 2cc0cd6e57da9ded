''' <summary>
''' Document kind with type code 2: CreateNew saves a fresh WareDocument tagged with that code
''' before showing it in frmWareIODocumentCorrect, and Open shows an existing document in the same
''' form.
''' </summary>
Public Class WareIODocumentCorrect
    Inherits WareIODocument
    Public Overrides Sub CreateNew()
        Dim w As WareDocument = New WareDocument
        w.Type = ID
        ' The form opens only when Save returns True, so a failed save shows nothing.
        If w.Save Then
            Dim fm As frmWareIODocumentCorrect = New frmWareIODocumentCorrect()
            fm.OpenDocument(w)
        End If
    End Sub
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 2
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Корректировка остатков"
        End Get
    End Property
    Public Overrides Sub Open(doc As WareDocument)
        Dim fm As frmWareIODocumentCorrect = New frmWareIODocumentCorrect()
        fm.OpenDocument(doc)
    End Sub

End Class
