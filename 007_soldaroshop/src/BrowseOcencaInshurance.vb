' Adds one cost-agreement service line to an order. Browse builds an OrderEntry from the GoodData
' for Consts.good_cocenca_inshur and asks the order whether it may be added. If so, it adds the
' entry and may open frmGoodInsuranceBalance on it; Applicable simply returns the GoodBrowser
' result.
Imports soldaro.core
Imports soldaro.device

Public Class BrowseOcencaInshurance
    Inherits GoodBrowser

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "browse_cocenca_inshur"
        End Get
    End Property

    Public Overrides ReadOnly Property Title() As String
        Get
            Return "Оценка: Согласование стоимости"
        End Get
    End Property


    Public Overrides Function Applicable(ByVal ord As Order) As Boolean
        If MyBase.Applicable(ord) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Overrides Sub Browse(ByVal ord As Order)
        Dim gd As GoodData = New GoodData(Consts.good_cocenca_inshur)
        Dim ent As OrderEntry = Nothing
        If (ent Is Nothing) Then
            ent = New OrderEntry(0, Nothing)
            With ent
                .Order = ord.ID
                .Parent = ord
                .GoodData = gd

                .Name = ("Согласование стоимости ремонта")

                .Code = gd.Code
                .Art = ""

                .Count = 1
                .Ed = gd.Ed
                .PrintVisible = True
                .Visible = True
                ' The cost price comes from the good's LowPrice, while the sale and discounted
                ' prices both start at its SalePrice, so no discount is applied when the line is
                ' created.
                .Price = gd.LowPrice
                .SalePrice = gd.SalePrice
                .DiscountedPrice = gd.SalePrice
                .PayCoeficent = 1
                .WHMove = False
            End With
            If (ord.CanAddItem(ent)) Then
                ord.AddItem(ent)
                ' The balance form opens only when the entry no longer reports IsNew after
                ' AddItem.
                If Not ent.IsNew Then
                    Dim frm As New frmGoodInsuranceBalance
                    frm.Edit(ent)
                End If
            End If
        End If
    End Sub

End Class
