''' <summary>
''' Defines a catch-all device type with ID 13 and the name "Прочее". It may sit at the root or
''' under another device, and may appear more than once; the remaining base defaults stay unchanged.
''' </summary>
Public Class DeviceOther
    Inherits DeviceType

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 13
        End Get
    End Property

    Public Overrides ReadOnly Property DevicePosition As DeviceType.DevicePositions
        Get
            Return DevicePositions.posBoth
        End Get
    End Property

    Public Overrides ReadOnly Property CanMultiple As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Прочее"
        End Get
    End Property
End Class
