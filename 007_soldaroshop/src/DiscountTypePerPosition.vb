''' <summary>
''' Applies a fixed per-unit amount as a discount on exactly one order line, identified by the
''' discount's Entry. The target line is matched by ID, and the stored sum is recalculated from the
''' "discount" value times that line's count. The sum is saved only when it changes, and then
''' control passes to the base class. New discounts are created through a form, and editing returns
''' False.
''' </summary>
Public Class DiscountTypePerPosition
    Inherits DiscountType


    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 4
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Суммовая скидка по позиции"
        End Get
    End Property

    ''' <summary>
    ''' Stops at the first match, so the result has at most one entry, or none if the line is gone.
    ''' </summary>
    Public Overrides Function GetApplicableList(ByVal order As Order, ByVal discount As OrderDiscounts) As System.Collections.Generic.List(Of OrderEntry)
        Dim res As New List(Of OrderEntry)
        For Each oe As OrderEntry In order.Items
            If oe.ID = discount.Entry Then
                res.Add(oe)
                Exit For
            End If
        Next
        Return res
    End Function

    Public Overrides Function UpdateDiscount(ByVal order As Order, ByVal discount As OrderDiscounts) As Boolean
        If order.Items.Contains(CStr(discount.Entry)) Then
            ' A missing "discount" value falls back to "0", which yields a zero sum.
            Dim sum As Double = CDbl(discount.GetEx("discount", "0"))
            Dim item As OrderEntry = DirectCast(order.Items(CStr(discount.Entry)), OrderEntry)
            ' Rounds to cents; for example 0.5625 × 2 = 1.125 becomes 1.13, since midpoints go
            ' away from zero.
            Dim s As Double = Math.Round(sum * item.Count, 2, MidpointRounding.AwayFromZero)
            ' Saving only on change avoids a write on every recalculation.
            If discount.Sum <> s Then
                With discount
                    .Sum = s
                    If Not .Save() Then
                        Throw New Exception("Не удалось обновить скидку из-за ошибки", Program.Session.LastException)
                    End If
                End With
            End If
        ElseIf discount.Sum <> 0 Then
            ' The line has left the order, so the discount is zeroed rather than kept.
            With discount
                .Sum = 0
                If Not .Save() Then
                    Throw New Exception("Не удалось обнулить скидку из-за ошибки", Program.Session.LastException)
                End If
            End With
        End If

        ' Base processing runs after Sum reflects the current order.
        Return MyBase.UpdateDiscount(order, discount)
    End Function

    Public Overrides Function CreateDiscount(ByVal order As Order) As OrderDiscounts
        Dim frm As New frmDiscountTypePerPosition()
        Return frm.CreateDiscount(order, ID, Nothing)
    End Function

    Public Overrides Function Edit(ByVal od As OrderDiscounts) As Boolean
        Return False
    End Function

    Public Overrides ReadOnly Property Priority() As Double
        Get
            Return 1000
        End Get
    End Property

End Class
