''' <summary>
''' Material type 0: goods from the warehouse's stock, picked in frmMaterialBrowserGoods, which writes
''' its lines with this type.
''' </summary>
Public Class MaterialTypeGoods
    Inherits MaterialType
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 0
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Материалы со склада"
        End Get
    End Property
    Public Overrides Function DoBrowse(n As WorkNaryad, work As WorkNaryadEntry) As Boolean
        Using f As New frmMaterialBrowserGoods()
            Return f.BrowseMaterials(n, work)
        End Using
    End Function
End Class
