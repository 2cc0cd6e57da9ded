''' <summary>
''' Registers the KPI pay component, ID 100, for managers, with cross-division use and external
''' editing. CreateEditor builds a ctrlZPFoundKPI and binds the FinanceZP through SetZPI, which
''' fills the controls from the record. Unlike component 101, it leaves the correction combo
''' visible.
''' </summary>
Public Class ZPFoundKPI
    Inherits ZPFound

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 100
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "KPI"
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
        Dim ctrl As ctrlZPFoundKPI = New ctrlZPFoundKPI
        ctrl.SetZPI(zpi)
        Return ctrl
    End Function
End Class
