''' <summary>
''' Adds one repair or service entry, built from the good loaded with code 500002, to the order. If
''' the order accepts the entry and it is not marked as new, the good's definition editor is opened
''' on it. When that editor returns False, the entry is removed again.
''' </summary>
Public Class BrowseRepair : Inherits GoodBrowser
    Public Sub New()
    End Sub

    Public Overrides Sub Browse(ByVal ord As Order)
        Dim goodRepair As New GoodData(500002)

        Dim item As OrderEntry = Nothing

        If item Is Nothing Then
            item = New OrderEntry(0, Nothing)
            With item
                .Order = ord.ID
                .Parent = ord
                .GoodData = goodRepair
                .Name = goodRepair.Name
                .Code = goodRepair.Code
                .Art = ""
                .Count = 1
                ' Unlike the grouping entry, this one takes its name and unit from the good
                ' record.
                .Ed = goodRepair.Ed
                .PrintVisible = True
                .Visible = True
                .Price = goodRepair.LowPrice

                .SalePrice = goodRepair.SalePrice
                .DiscountedPrice = goodRepair.SalePrice
                .PayCoeficent = 1
                ' Repair work is not flagged for warehouse movement.
                .WHMove = False
            End With
            If ord.CanAddItem(item) Then
                ord.AddItem(item)
                ' Editing runs only after the entry is already in the order, so a cancelled edit
                ' has to be undone by removing it.
                If Not item.IsNew Then

                    If Not item.GoodData.GetDefinition.EditEntry(item) Then
                        ord.RemoveItem(item)
                    End If
                End If
            End If
        End If
    End Sub

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "repair"
        End Get
    End Property

    Public Overrides ReadOnly Property Title() As String
        Get
            Return "Автосервис: Ремонтные работы / услуги"
        End Get
    End Property
End Class
