' Adds a "material from warehouse" line to an order and opens frmGoodWareMaterial for it. Browse
' builds a one-unit OrderEntry from a fixed good, with a fixed name and prices from the good, and
' adds it when the order allows.
Imports soldaro.pos
Imports soldaro.services

Public Class GoodBrowseWareMaterial
    Inherits GoodBrowser

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "ware_material"
        End Get
    End Property

    Public Overrides ReadOnly Property Title() As String
        Get
            Return "Материалы со склада"
        End Get
    End Property

    Public Overrides Sub Browse(ByVal ord As Order)
        Dim gd As New GoodData(500011)
        Dim newentry As OrderEntry = Nothing

        If newentry Is Nothing Then
            newentry = New OrderEntry(0)
            With newentry
                .Order = ord.ID
                .Parent = ord
                .GoodData = gd
                .Name = "Материал со склада"
                .Code = gd.Code
                .Art = ""
                .Count = 1
                .Ed = gd.Ed
                .PrintVisible = True
                .Visible = True
                .Price = gd.LowPrice
                .SalePrice = gd.SalePrice
                .DiscountedPrice = gd.SalePrice
                .PayCoeficent = 1
                .WHMove = False
            End With
            If ord.CanAddItem(newentry) Then
                ord.AddItem(newentry)
                ' The form opens only when AddItem leaves IsNew False; otherwise the line stays in
                ' the order without being edited.
                If newentry.IsNew = False Then
                    'Приступаем к редактированию и добавлению товара.
                    Dim frm As New frmGoodWareMaterial
                    frm.Edit(newentry)
                End If
            End If
        End If
    End Sub
End Class
