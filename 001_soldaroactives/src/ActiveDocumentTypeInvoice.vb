' Describes the invoice document kind with ID 0, which creates, saves and opens new documents of
' this kind and shows existing ones in their own form.
Imports taa.ui

Public Class ActiveDocumentTypeInvoice
    Inherits ActiveDocumentType
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 0
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Приходная накладная"
        End Get
    End Property

    Public Overrides Sub CreateDocument()
        ' Type is set to 0, the same value as ID.
        Dim newdoc As New ActiveDocuments(0, Nothing) With {.Type = 0}
        ' Opens the document only when Save returns True.
        If (newdoc.Save()) Then
            newdoc.Open()
        End If
    End Sub

    Public Overrides Sub Open(ByVal doc As ActiveDocuments)
        Dim form = New frmActiveDocumentTypeInvoice
        form.Open(doc)

    End Sub
End Class
