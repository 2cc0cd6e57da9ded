''' <summary>
''' Authority type with the fixed identifier 1 and a constant display name, supplied to callers
''' through the ID and Name overrides of AuthorityType.
''' </summary>
Public Class AuthorityTypeService
    Inherits AuthorityType

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 1
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Передача в сервис"
        End Get
    End Property

    Public Overrides Function Create() As Authority
        Throw New NotImplementedException()
    End Function
    Public Overrides Function Edit(ByVal au As Authority) As Boolean
        Throw New NotImplementedException()
    End Function
End Class
