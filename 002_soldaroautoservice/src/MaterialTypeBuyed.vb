''' <summary>
''' Defines a MaterialType with ID 2 and the same display name. DoBrowse creates a
''' frmMaterialTypeBuyed, returns what its BrowseMaterials gives for the naryad and work entry, and
''' disposes the form through Using. CanEditCount is False.
''' </summary>
Public Class MaterialTypeBuyed
    Inherits MaterialType
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 2
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Покупные материалы"
        End Get
    End Property
    Public Overrides Function DoBrowse(ByVal n As WorkNaryad, work As WorkNaryadEntry) As Boolean
        Using f = New frmMaterialTypeBuyed()
            Return f.BrowseMaterials(n, work)
        End Using
    End Function
    Public Overrides ReadOnly Property CanEditCount As Boolean
        Get
            Return False
        End Get
    End Property
End Class
