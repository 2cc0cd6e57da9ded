' Declares calculation type 42 by overriding the ZPFound members with fixed values: identifier 42,
' a display name, the Manager destination, the External edit mode and a cross-division flag of
' True. CreateEditor builds the matching ZPFound42Edit control and binds it to the given
' FinanceZP, so the caller receives an editor that is already loaded.
Imports soldaro.pos

Public Class ZPFound42
    Inherits ZPFound
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 42
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Сервис: выработка по прогрессивной шкале"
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

    ''' <summary>
    ''' zpi is only read here and never reassigned, despite being ByRef.
    ''' </summary>
    Public Overrides Function CreateEditor(ByRef zpi As FinanceZP) As System.Windows.Forms.Control
        ' Dock Fill makes the editor take the whole host area it is placed in.
        Dim c As New ZPFound42Edit() With {.Dock = System.Windows.Forms.DockStyle.Fill}
        c.SetZPI(zpi)
        Return c
    End Function
End Class
