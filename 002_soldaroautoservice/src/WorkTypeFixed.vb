''' <summary>
''' Works of type 2 are the fixed works of the price list, edited in frmWorkTypeFixed.
''' </summary>
Public Class WorkTypeFixed
    Inherits WorkType

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 2
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Фиксированная работа"
        End Get
    End Property

    Public Overrides Function Edit(ByVal w As Works) As Boolean
        Dim f As New frmWorkTypeFixed
        Return f.Edit(w)
    End Function
End Class
