''' <summary>
''' Number parameter type with ID 2: CreateControl supplies a ParamTypeNumber input, and Config
''' opens a frmParamTypeNumber dialog on the parameter and returns whether the edit was confirmed.
''' </summary>
Public Class ReportParamTypeNumber
    Inherits DataReportParamType

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 2
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Число"
        End Get
    End Property

    Public Overrides Function CreateControl() As Control
        Return New ParamTypeNumber
    End Function

    Public Overrides Function Config(p As DataReportsParams) As Boolean
        Dim c As New frmParamTypeNumber
        Return c.Edit(p)
    End Function
End Class
