''' <summary>
''' Defines document type 1, which needs no contract; it creates new documents of this type and
''' shows existing ones in their own form.
''' </summary>
Public Class ActiveDocumentTypeDrop
    Inherits ActiveDocumentType

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 1
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Списание материалов"
        End Get
    End Property

    Public Overrides Sub CreateDocument()
        Dim doc As ActiveDocuments = New ActiveDocuments(0, Nothing)
        ' The type number must match the ID property above.
        doc.Type = 1
        ' The new document opens only if saving it succeeds.
        If doc.Save(Nothing) Then doc.Open()
    End Sub

    Public Overrides ReadOnly Property NeedContract As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Sub Open(doc As ActiveDocuments)
        Dim frm As frmActiveDocumentTypeDrop = New frmActiveDocumentTypeDrop
        frm.Open(doc)
    End Sub

End Class
