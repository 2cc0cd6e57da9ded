' Defines a document type whose fixed identifier is 11 and whose display name is "Авансовый отчет"
' (advance report), by overriding the read-only members of ExternalDocumentType.
Imports soldaro.pos
Imports soldaro.services
Imports taa.ui
Imports soldaro.shop

Public Class ExternalDocumentNalOtchet
    Inherits ExternalDocumentType




    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 11
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Авансовый отчет"
        End Get
    End Property


    ''' <summary>
    ''' An empty function body returns the Boolean default, False, on every call.
    ''' </summary>
    Public Overrides Function EditInternal(ed As ExternalDocuments) As Boolean
    End Function
End Class
