''' <summary>The signing tasks of documents (source 1200): they open in the signing window.</summary>
Public Class TaskTypeSignDocument
    Inherits tasks.ext.TaskType

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return program.TaskBaseID
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Согласование документа"
        End Get
    End Property

    Public Overrides Sub Edit(task As tasks.ext.Tasks)
        Call New frmTaskSignDocument().Open(task)
    End Sub
End Class
