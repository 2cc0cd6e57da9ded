''' <summary>
''' Abstract kind of work post with an integer ID and a display name; ToString returns that name so
''' instances display readably in lists. The shared PostTypes property fills a cached collection
''' from services.Plugin.GetPluginsByType on first access and returns that same collection
''' afterwards. PostTypeUniversal is one concrete kind, with ID 0.
''' </summary>
Public MustInherit Class PostType
#Region "Объявление переменных"
    Private Shared c_posts As Collection
#End Region
#Region "Свойства"
    Public MustOverride ReadOnly Property ID() As Integer
    Public MustOverride ReadOnly Property Name() As String
    Public Shared ReadOnly Property PostTypes() As Collection
        Get
            If (c_posts Is Nothing) Then
                c_posts = services.Plugin.GetPluginsByType(GetType(PostType))
            End If
            Return (c_posts)
        End Get
    End Property
#End Region
#Region "Методы"
    Public Overrides Function ToString() As String
        Return (Name)
    End Function
#End Region
End Class

Public Class PostTypeUniversal
    Inherits PostType
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return (0)
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return ("Универсальный")
        End Get
    End Property
End Class
