' Opens the job order journal as a child window of the main program window, filtered to the chosen
' car. CanMultiple returns False, so the action is offered for a single car.
Imports soldaro.pos

Public Class CarContextActionNaryads
    Inherits CarContextAction

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 1
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Заказ-наряды по автомобилю"
        End Get
    End Property
    Public Overrides ReadOnly Property CanMultiple As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides Sub DoAction(car As Cars)
        With New frmJournal
            .MdiParent = Program.PrimaryWindow
            ' The condition embeds the car's numeric ID, so car ID 42 yields the filter "wknCar =
            ' 42".
            .SetCondition($"wknCar = {car.ID}")
            .Show()
        End With
    End Sub
    Public Overrides Sub DoAction(cars As List(Of Cars))
    End Sub

End Class
