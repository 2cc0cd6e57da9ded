''' <summary>
''' Date parameter type (ID 0). ReportParamTypeDate creates ParamTypeDate, whose calDate picker is
''' preset from the parameter's Last value and read back as a short date string.
''' </summary>
Public Class ParamTypeDate
    Inherits System.Windows.Forms.UserControl

    Dim c_value As DataReportsParams

    Sub SetValue(ByVal v As DataReportsParams)
        c_value = v

        If c_value.Last <> "" Then
            ' A Last value that CDate cannot parse is ignored silently, so the picker keeps its
            ' current date.
            Try
                calDate.Value = CDate(c_value.Last)
            Catch e As Exception

            End Try
        End If
    End Sub

    Function GetValue() As String
        ' The current culture's short date format is used, so the same culture must be in effect
        ' when CDate reads it back in SetValue.
        Return calDate.Value.ToShortDateString
    End Function
End Class

Public Class ReportParamTypeDate : Inherits DataReportParamType

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 0
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Дата"
        End Get
    End Property

    Public Overrides Function CreateControl() As System.Windows.Forms.Control
        Return New ParamTypeDate
    End Function
End Class
