' Автосалоны, СЦ
Public Class PointTypeSalon
    Inherits PointType
    ''' <summary>
    ''' Each subclass returns a fixed ID constant; the four types here use 0 to 3 with no repeats,
    ''' so changing one value can clash with another.
    ''' </summary>
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 1
        End Get
    End Property
    Public Overrides ReadOnly Property [Name]() As String
        Get
            ' Name returns a fixed Russian label on every call.
            Return "Автосалон"
        End Get
    End Property
End Class
' АВТОСЕРВИСЫ
Public Class PointTypeService
    Inherits PointType
    Public Overrides ReadOnly Property ID() As Integer
        Get
            ' This service type takes 3 while the technical personnel type below takes 2, so IDs
            ' do not follow class order.
            Return 3
        End Get
    End Property
    Public Overrides ReadOnly Property [Name]() As String
        Get
            Return "Автосервис"
        End Get
    End Property
End Class
' Технический персонал
Public Class PointTypeTechPersonal
    Inherits PointType
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 2
        End Get
    End Property
    Public Overrides ReadOnly Property [Name]() As String
        Get
            Return "Технический"
        End Get
    End Property
End Class
' ТОРГОВЫЕ  ТОЧКИ
Public Class PointTypeSalePoint
    Inherits PointType
    Public Overrides ReadOnly Property ID() As Integer
        Get
            ' The sale point type uses 0, the lowest ID of the four.
            Return 0
        End Get
    End Property
    Public Overrides ReadOnly Property [Name]() As String
        Get
            Return "Торговая точка"
        End Get
    End Property
End Class
