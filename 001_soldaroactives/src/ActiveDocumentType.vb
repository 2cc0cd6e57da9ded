''' <summary>
''' Abstract base for document types found through the plugin service: each subclass supplies an ID,
''' a name, create and open behaviour and a contract requirement, and Types lists them.
''' </summary>
Public MustInherit Class ActiveDocumentType
    Private Shared c_types As Collection
    Public Shared ReadOnly Property Types As Collection
        Get
            If c_types Is Nothing Then
                ' Queried only on the first read; later reads return this same cached collection.
                c_types = services.Plugin.GetPluginsByType(GetType(ActiveDocumentType))
            End If
            Return c_types
        End Get
    End Property
    Public MustOverride ReadOnly Property ID As Integer
    Public MustOverride ReadOnly Property Name As String


    Public MustOverride Sub CreateDocument()
    Public MustOverride Sub Open(ByVal doc As ActiveDocuments)

    ''' <summary>
    ''' Defaults to True; subclasses override it to say no contract is needed.
    ''' </summary>
    Public Overridable ReadOnly Property NeedContract As Boolean
        Get
            Return True
        End Get
    End Property

End Class
