Imports System.Globalization

Namespace soldaro.device.client
    Public Class WeightScales
        ''' <summary>The weight on the scale in kg; -1 when the load is past the scale's range, 0 when it cannot be read.</summary>
        Public Shared Function GetWeight(scale As String) As Double
            Try
                Dim r = Wire.Request(scale, "weight")
                If Not Wire.IsOk(r) Then Return 0
                Dim w = Wire.Results(r)("weight")
                Return If(w = "overload", -1, Double.Parse(w, CultureInfo.InvariantCulture))
            Catch
                Return 0
            End Try
        End Function
    End Class
End Namespace
