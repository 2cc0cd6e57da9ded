''' <summary>
''' The other vendors: a line typed in by hand (BrowseAnother), source 2.
''' </summary>
Public Class GoodBrowserAnother
    Inherits GoodVendor

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 2
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Другие поставщики"
        End Get
    End Property

    Public Overrides Function CreateBrowser(mo As MemoryOrder, xml As shop.DatabaseServices.DynamicDatabaseCollection.CollectionItem) As Control
        Return New BrowseAnother With {.Order = mo}
    End Function
End Class
