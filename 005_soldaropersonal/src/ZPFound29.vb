' Declares pay component 29 for managers, edited externally. CreateEditor builds a ctrlZPFound29
' and binds it to the FinanceZP, which then holds a percentage in Value and the chosen division ID
' under "bydevision".
Imports soldaro.shop
Imports soldaro.pos

Public Class ZPFound29
    Inherits ZPFound


    Public Overrides Function CreateEditor(ByRef zpi As FinanceZP) As Control
        ' SetZP loads the record's values and enables write-back before the control is returned,
        ' so the caller receives an editor already showing this record.
        Dim ctrl As New ctrlZPFound29
        ctrl.SetZP(zpi)
        Return ctrl

    End Function


    Public Overrides ReadOnly Property Destination As ZPFound.Destinations
        Get
            Return Destinations.Manager
        End Get
    End Property

    Public Overrides ReadOnly Property EditMode As ZPFound.EditModes
        Get
            Return EditModes.External
        End Get
    End Property

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 29
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Запчасти: Процент маржинальной прибыли по произвольному отделу"
        End Get
    End Property


End Class
