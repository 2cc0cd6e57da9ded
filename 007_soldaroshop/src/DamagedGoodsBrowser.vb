''' <summary>
''' Registers damaged goods with the GoodBrowser scheme under the key "damaged", and its Browse
''' opens a frmDamagedGoodsBrowser for the given order, passing 0 as the second argument.
''' </summary>
Public Class DamagedGoodsBrowser
    Inherits GoodBrowser

    Public Sub New()
    End Sub

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "damaged"
        End Get
    End Property
    Public Overrides ReadOnly Property Title() As String
        Get
            Return "Уцененные товары"
        End Get
    End Property
    Public Overrides Sub Browse(ByVal ord As Order)
        Dim _form As New frmDamagedGoodsBrowser
        _form.Browse(ord, 0)
    End Sub

End Class
