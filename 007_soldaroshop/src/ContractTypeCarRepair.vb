''' <summary>
''' Defines a works-contract type by overriding base properties with constants: ID 404, a fixed
''' display name, AllowSwithGetter turned on and UseLimit turned off; everything else is inherited
''' from ContractForWorks.
''' </summary>
Public Class ContractTypeCarRepair
    Inherits ContractForWorks


    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 404
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Восстановительный ремонт"
        End Get
    End Property
    Public Overrides ReadOnly Property AllowSwithGetter() As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides ReadOnly Property UseLimit() As Boolean
        Get
            Return False
        End Get
    End Property
End Class
