''' <summary>
''' A fixed price of a catalogue work for one car class ([WorksFixedPrices]).
''' </summary>
Public Class WorksFixedPrices
    Public ReadOnly Property Work As Integer
    Public ReadOnly Property [Class] As Integer
    Public ReadOnly Property Price As Double

    Public Sub New(r As SessionReader)
        _Work = r("mwpWork") : _Class = r("mwpClass") : _Price = r("mwpPrice")
    End Sub
End Class
