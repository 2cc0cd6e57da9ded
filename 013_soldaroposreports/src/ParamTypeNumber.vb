''' <summary>
''' Numeric input for a report parameter: SetValue applies the stored min, max and decimal settings
''' (defaulting to 0, 100 and 2) and restores the last value, which GetValue returns with a dot
''' separator.
''' </summary>
Public Class ParamTypeNumber
    Private c_value As DataReportsParams

    Public Sub SetValue(ByVal p As DataReportsParams)
        c_value = p
        numValue.Minimum = CInt(p.GetEx("min", "0"))
        numValue.Maximum = CInt(p.GetEx("max", "100"))
        numValue.DecimalPlaces = CInt(p.GetEx("dec", "2"))

        Try
            If p.Last <> "" Then numValue.Value = Val(p.Last)
        Catch ex As Exception
        End Try
    End Sub

    Public Function GetValue() As String
        Return CStr(numValue.Value).Replace(",", ".")
    End Function
End Class
