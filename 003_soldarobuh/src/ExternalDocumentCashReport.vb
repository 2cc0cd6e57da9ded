''' <summary>
''' Registers cash expense reports as an external document type with its own ID and display name,
''' and edits them through frmExternalDocumentCashReport's modal dialog.
''' </summary>
Public Class ExternalDocumentCashReport
    Inherits ExternalDocumentType

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 10
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Расходы (наличка)"
        End Get
    End Property

    Public Overrides Function EditInternal(ByVal ed As [ExternalDocuments]) As Boolean
        Return New frmExternalDocumentCashReport().Edit(ed)
    End Function
End Class
