''' <summary>
''' Registers pay component 101 for managers, with external editing and cross-division use enabled.
''' Its editor reuses ctrlZPFoundKPI but hides cmbCorrect and Label3 before binding. The stored
''' "correct" value is still loaded into the hidden combo, but it cannot be changed from this
''' editor.
''' </summary>
Public Class ZPFound101KPINoTable
    Inherits ZPFound

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 101
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "KPI без табеля"
        End Get
    End Property

    Public Overrides ReadOnly Property Destination As Destinations
        Get
            Return Destinations.Manager
        End Get
    End Property

    Public Overrides ReadOnly Property EditMode As EditModes
        Get
            Return EditModes.External
        End Get
    End Property

    Public Overrides ReadOnly Property CrossDevision As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function CreateEditor(ByRef zpi As FinanceZP) As Control
        Dim ctrl As New ctrlZPFoundKPI
        ctrl.cmbCorrect.Hide()
        ctrl.Label3.Hide()
        ctrl.SetZPI(zpi)
        Return ctrl

    End Function
End Class
