' Describes the Launch X431 PRO scanner as a diagnostic source, giving it ID 0 and a fixed display
' name.
Imports soldaro.services

''' <summary>
''' Поддержка сканера Launch X431 PRO
''' </summary>
''' <remarks>Диагностика электронных систем сканером</remarks>
Public Class DiagnosticSourceX431
    Inherits DiagnosticSource
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 0
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Диагностика электронных систем сканером LAUNCH X431 PRO"
        End Get
    End Property
    ''' <summary>
    ''' Returns False here, replacing the base class default of True, so this source reports that
    ''' manual diagnostics are not supported.
    ''' </summary>
    Public Overrides ReadOnly Property CanManual As Boolean
        Get
            Return False
        End Get
    End Property

End Class
