''' <summary>
''' Adds one fixed grouping entry, built from the good loaded with code 500001, straight into the
''' order instead of opening a catalogue. The entry gets a quantity of one and a fixed display name,
''' and it is shown both on screen and in print. It is added only when the order accepts it.
''' </summary>
Public Class BrowseGoodGrouping : Inherits GoodBrowser
    Public Sub New()
    End Sub

    Public Overrides Sub Browse(ByVal ord As Order)
        Dim goodGrouping As New GoodData(500001)

        Dim item As OrderEntry = Nothing

        If item Is Nothing Then
            item = New OrderEntry(0, Nothing)
            With item
                .Order = ord.ID
                .Parent = ord
                .GoodData = goodGrouping
                .Name = "Группировка позиций"
                .Code = goodGrouping.Code
                .Art = ""
                .Count = 1
                .PrintVisible = True
                .Visible = True
                ' The list price comes from LowPrice, while the sale and discounted prices both
                ' come from SalePrice, so the entry starts with no discount.
                .Price = goodGrouping.LowPrice
                .SalePrice = goodGrouping.SalePrice
                .DiscountedPrice = goodGrouping.SalePrice
                .PayCoeficent = 1
                ' The entry is flagged for warehouse movement, unlike the repair entry, which sets
                ' this to False.
                .WHMove = True
            End With
            ' When the order rejects the entry, it is dropped without any message.
            If ord.CanAddItem(item) Then
                ord.AddItem(item)
            End If
        End If
    End Sub

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "goodgrouping"
        End Get
    End Property

    Public Overrides ReadOnly Property Title() As String
        Get
            Return "Группировка позиций"
        End Get
    End Property

    Public Overrides ReadOnly Property Icon() As Drawing.Image
        Get
            Return My.Resources.shape_group
        End Get
    End Property
End Class
