''' <summary>
''' Works out the bonus points per unit that each work and material of a work order earns, from
''' the card scheme of the order's contract type (goods type 2000 for works).
''' </summary>
Public Class BonusHelper
    Private ReadOnly c_settings As New List(Of Tuple(Of Integer, Integer, Double))
    Private ReadOnly c_conttype As Integer

    Public Sub New(n As WorkNaryad)
        c_conttype = New Contract(n.Contract).Type
        Dim r = PublicData.Session.QueryReader("exec dbo.card_GetNaryadBonusScheme @p0", n.ID)
        While r.Read
            c_settings.Add(Tuple.Create(CInt(r("casgGoodType")), CInt(r("casgContractType")), CDbl(r("casgValue"))))
        End While
        r.Close()
    End Sub

    Private Function GetPercent(goodtype As Integer) As Double
        Dim s = c_settings.FirstOrDefault(Function(v) v.Item1 = goodtype AndAlso v.Item2 = c_conttype)
        Return If(s Is Nothing, 0, Math.Round(s.Item3 / 100, 4))
    End Function

    Public Function GetBonuses(we As WorkNaryadEntry) As Double
        If we.IsDiscarded Then Return 0
        Return Math.Round((we.FixedPrice * If(we.Time > 0, we.Time, 1) - we.Discount) * GetPercent(2000), 2)
    End Function

    ''' <summary>Mode 0: scheme percent of the pay price, 1: the good's fixed value, 2: the good's own percent.</summary>
    Public Function GetBonuses(m As WorkNaryadMaterials) As Double
        If m.Client Then Return 0
        Dim g As New GoodData(m.Code)
        Select Case g.BonusMode
            Case 0 : Return Math.Round(m.PayPrice * GetPercent(g.Type), 2)
            Case 1 : Return g.BonusValue
            Case 2 : Return Math.Round(m.PayPrice * g.BonusValue / 100, 2)
        End Select
        Return 0
    End Function
End Class
