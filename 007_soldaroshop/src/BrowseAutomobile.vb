''' <summary>
''' Содержимое → Добавить on a new-car sale: the showroom car picked in frmAutoSelect goes on the sale as a line of
''' good 500003 at its trim's catalogue price and is reserved for the sale (GoodAutomobile.RemoveOrderEntry releases it).
''' </summary>
Public Class BrowseAutomobile
    Inherits GoodBrowser

    Public Overrides ReadOnly Property ID As String
        Get
            Return "automobile"
        End Get
    End Property

    Public Overrides ReadOnly Property Title As String
        Get
            Return "Автомобиль из автосалона"
        End Get
    End Property

    Public Overrides Function Applicable(ord As Order) As Boolean
        ' Offered only when the base check passes and the order's contract has type 32.
        Return MyBase.Applicable(ord) AndAlso New Contract(ord.Contract, Nothing).Type = 32
    End Function

    Public Overrides Sub Browse(ord As Order)
        Dim auto As Autos
        ' The picker form is disposed once a car is chosen; no choice leaves the order unchanged.
        Using f As New frmAutoSelect
            auto = f.SelectAuto(ord)
        End Using
        If auto Is Nothing Then Return
        Dim cp As New AutoComplects(auto.Complect, Nothing)
        Dim md As New AutoModels(cp.Model, Nothing)
        ' The line carries the car's own price, while the lowest and sale prices, including the
        ' discounted price, come from its complectation.
        Dim oe As New OrderEntry(0, Nothing) With {.Code = 500003, .GoodData = New GoodData(.Code), .Art = String.Empty, .Count = 1,
            .Name = "Автомобиль " & New AutoMarks(md.Mark, Nothing).Title & " " & md.Title & " " & md.Number, .Price = auto.Price,
            .NaturalLowPrice = cp.MinPrice, .SalePrice = cp.SalePrice, .DiscountedPrice = cp.SalePrice, .PayCoeficent = 1, .Nalog = 20,
            .EntryType = OrderEntry.EntryTypes.Goods}
        ' The car's id, VIN, full title with trim, engine and color are kept in the line's extra
        ' data.
        oe.SetEx("autoid", CStr(auto.ID))
        oe.SetEx("VIN", auto.VIN)
        oe.SetEx("title", oe.Name & " " & cp.Title)
        oe.SetEx("engine", auto.Engine)
        oe.SetEx("color", New AutoColors(auto.Color, Nothing).ToString)
        ' When the line cannot be added, the error is shown and the car is not reserved.
        If Not ord.AddItem(oe) Then
            lordetra.ui.UI.Error(Program.Session.LastException)
            Return
        End If
        ' The car is reserved for this order only after its line is on it; a failed save shows the
        ' error, but the line stays on the order.
        auto.Reserved = ord.ID
        If Not auto.Save() Then lordetra.ui.UI.Error(Program.Session.LastException)
    End Sub
End Class
