''' <summary>
''' Authority type with identifier 0: Create builds a new Authority whose Type is also 0, and Edit
''' hands the authority to a new frmClientAuthprity form and returns that form's result.
''' </summary>
Public Class AuthorityTypeUL
    Inherits AuthorityType

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 0
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "На выдачу ТМЦ"
        End Get
    End Property

    Public Overrides Function Create() As Authority
        Return New Authority(0, Nothing) With {.Type = 0}
    End Function
    Public Overrides Function Edit(ByVal au As Authority) As Boolean
        Dim f As New frmClientAuthprity
        Return f.Edit(au)
    End Function
End Class
