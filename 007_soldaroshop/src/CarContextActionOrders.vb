''' <summary>
''' Context action for a single car that opens the orders journal as a child of the primary window,
''' filtered to orders whose carID equals the car's ID, with a null carID compared as 0. With
''' several cars selected, only the first is used; an empty list opens nothing.
''' </summary>
Public Class CarContextActionOrders
    Inherits soldaro.pos.CarContextAction

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 0
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Реализации по автомобилю"
        End Get
    End Property

    Public Overrides ReadOnly Property CanMultiple As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Sub DoAction(cars As List(Of soldaro.pos.Cars))
        If cars.Count > 0 Then DoAction(cars(0))
    End Sub

    Public Overrides Sub DoAction(ByVal car As soldaro.pos.Cars)
        With New frmOrdersJournal
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .SetOvverideFilter("isnull(carID, 0) = " & car.ID)
            .Show()
        End With
    End Sub
End Class
