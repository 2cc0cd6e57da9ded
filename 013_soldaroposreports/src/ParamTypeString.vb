''' <summary>
''' Describes the string report parameter type, which has ID 3. It gives a ParamTypeStringControl
''' for entering the value and, because CanConfig is True, lets the parameter's settings be edited
''' through frmParamTypeString.
''' </summary>
Public Class ParamTypeString
    Inherits DataReportParamType

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 3
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Строка"
        End Get
    End Property

    Public Overrides Function CreateControl() As System.Windows.Forms.Control
        Return New ParamTypeStringControl()
    End Function

    Public Overrides ReadOnly Property CanConfig() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function Config(ByVal p As DataReportsParams) As Boolean
        With New frmParamTypeString()
            ' This is True only when the dialog closed with OK, which happens only after a
            ' successful save.
            Return .Edit(p)
        End With
    End Function

End Class
