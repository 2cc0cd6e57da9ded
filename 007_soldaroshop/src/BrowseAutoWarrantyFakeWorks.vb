''' <summary>
''' Adds one unit of a fixed catalogue good to the given order as a service line. Browse builds an
''' OrderEntry from the GoodData record and copies its name, code and unit. It takes Price from
''' LowPrice and both SalePrice and DiscountedPrice from SalePrice, with no tax and no warehouse
''' movement.
''' </summary>
Public Class BrowseAutoWarrantyFakeWorks
    Inherits GoodBrowser
    Public Overrides ReadOnly Property ID() As String
        Get
            Return "autowar_fakeworks"
        End Get
    End Property

    Public Overrides ReadOnly Property Title() As String
        Get
            Return "Гарантия: Расширенный ремонт"
        End Get
    End Property

    Public Overrides Sub Browse(ByVal ord As Order)
        Dim gd As New GoodData(500006)
        Dim newentry As OrderEntry = Nothing

        If newentry Is Nothing Then
            newentry = New OrderEntry(0)
            With newentry
                .Order = ord.ID
                .Parent = ord
                .GoodData = gd
                .Name = gd.Name
                .Code = gd.Code
                .Art = ""
                .Count = 1
                .Ed = gd.Ed
                .Nalog = 0
                .PrintVisible = True
                .Visible = True
                .Price = gd.LowPrice
                .SalePrice = gd.SalePrice
                .DiscountedPrice = gd.SalePrice
                .PayCoeficent = 1
                .WHMove = False
            End With
            ' When CanAddItem refuses the entry, it is dropped and nothing is reported to the
            ' user.
            If ord.CanAddItem(newentry) Then ord.AddItem(newentry)
        End If
    End Sub
End Class
