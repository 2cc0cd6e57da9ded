''' <summary>
''' Describes document type 25: its task description is a fixed approval phrase followed by the
''' document's Comment, and opening a document edits it in a new frmDocumentTypeCallback, returning
''' Edit's result.
''' </summary>
Public Class DocumentTypeCallback
    Inherits ext.DocumentType


    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 25
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Вызов сотрудника"
        End Get
    End Property

    Public Overrides Function GetTaskDescription(doc As ext.Documents) As String
        Return "Согласование вызова с выходного (отпуска) " + doc.Comment
    End Function

    Public Overrides Function Open(doc As ext.Documents) As Boolean
        Dim frm As New frmDocumentTypeCallback
        Return frm.Edit(doc)
    End Function

End Class
