''' <summary>
''' Defines a fixed shop.Good with ID 2010 and the display name "Покупные материалы" whose name
''' stays locked. NameEditMode is none, AllowEditName returns False for every order entry, and
''' AllowUsePriceName is False, so the price name is not used either.
''' </summary>
Public Class GoodTypeBuyedInService
    Inherits shop.Good
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 2010
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Покупные материалы"
        End Get
    End Property
    Public Overrides ReadOnly Property NameEditMode As shop.Good.NameEditModes
        Get
            Return shop.Good.NameEditModes.none
        End Get
    End Property
    Public Overrides Function AllowEditName(ByVal ore As shop.OrderEntry) As Boolean
        Return False
    End Function
    Public Overrides ReadOnly Property AllowUsePriceName As Boolean
        Get
            Return False
        End Get
    End Property
End Class
