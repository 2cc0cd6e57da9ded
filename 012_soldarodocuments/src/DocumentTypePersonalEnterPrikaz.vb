' Registers a document kind with the fixed identifier 1 that needs no signing chain, and opens
' each document of that kind in a new frmDocumentPersonalEnterPrikaz form.
Imports soldaro.documents.ext
Imports System.Data.SqlClient
''' <summary>
''' Приказ о приеме на работу
''' </summary>
Public Class DocumentTypePersonalEnterPrikaz
    Inherits ext.DocumentType

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 1
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Приказ о приеме на работу"
        End Get
    End Property

    Public Overrides ReadOnly Property NeedChain() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Function Open(ByVal doc As ext.Documents) As Boolean
        Dim frm As New frmDocumentPersonalEnterPrikaz

        ' The form's Open result is returned unchanged as this method's result.
        Return frm.Open(doc)
    End Function

End Class
