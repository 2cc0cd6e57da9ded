''' <summary>
''' A goods browser that, when invoked on an order, builds a single-quantity entry for the fixed
''' policy good, filling name, code, unit and prices from that good's data, then adds it to the
''' order only after the order accepts it and the good's definition edit step succeeds.
''' </summary>
Public Class BrowseInsurancePolis
Inherits GoodBrowser

Public Const POLICY_GOOD As Integer = 500020

Public Overrides ReadOnly Property ID As String
    Get
        Return "insurance_polis"
    End Get
End Property

Public Overrides Sub Browse(ord As Order)
    Dim gd As New GoodData(BrowseInsurancePolis.POLICY_GOOD)
    Dim entry As OrderEntry = Nothing
    If entry Is Nothing Then
        entry = New OrderEntry(0, Nothing)

        With entry
            .Order = ord.ID
            .Parent = ord
            .GoodData = gd
            .Name = gd.Name
            .Code = gd.Code
            .Art = ""
            .Count = 1
            .Ed = gd.Ed
            .PrintVisible = True
            .Visible = True
            .Price = gd.LowPrice
            .SalePrice = gd.SalePrice
            .DiscountedPrice = .SalePrice
            .PayCoeficent = 1
            .WHMove = False
        End With

        If ord.CanAddItem(entry) = False Then Exit Sub

        ' A False result from the editing step drops the entry without adding it to the order.
        If entry.GoodData.GetDefinition.EditEntry(entry) = False Then Exit Sub

        ord.AddItem(entry)
    End If
End Sub

Public Overrides ReadOnly Property Title As String
    Get
        Return "Полис страхования"
    End Get
End Property

End Class
