Imports System.Data.SqlClient

''' <summary>A gift card (GoodPresentCards row): its value, its sale and its redemption (division and order of each).</summary>
Public Class GoodPresentCard
    Public Property ID As Integer
    Public Property GUID As Guid = Guid.NewGuid()
    Public Property SalePrice As Double
    ''' <summary>
    ''' A null Saled or Returned date means the card has not been sold or redeemed yet. Each date
    ''' goes with its division and order.
    ''' </summary>
    Public Property Saled As Date?
    Public Property SaledDevision As Integer?
    Public Property SaledOrder As Integer?
    Public Property Returned As Date?
    Public Property ReturnedDevision As Integer?
    Public Property ReturnedOrder As Integer?

    Public Sub New(id As Integer, Optional connection As SqlConnection = Nothing)
        ' Reads the card at once. When no row matches, ID stays 0 and the other fields keep their
        ' defaults.
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [GoodPresentCards] where gpcID = " & id, False, connection)
        If r Is Nothing Then Return
        If r.Read Then
            ' n gives Nothing for DBNull, which leaves the nullable properties without a value.
            Dim n = Function(c As String) If(IsDBNull(r(c)), Nothing, r(c))
            Me.ID = r("gpcID") : GUID = r("gpcGUID") : SalePrice = r("gpcSalePrice")
            Saled = n("gpcSaled") : SaledDevision = n("gpcSaledDevision") : SaledOrder = n("gpcSaledOrder")
            Returned = n("gpcReturned") : ReturnedDevision = n("gpcReturnedDevision") : ReturnedOrder = n("gpcReturnedOrder")
        End If
        r.Close()
    End Sub

    ''' <summary>
    ''' Updates only the sale and redemption columns of an existing row; SalePrice and GUID are not
    ''' written. CObj makes each If yield Object, so an empty value is passed as Nothing rather than
    ''' as a default Date or 0.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim v As New soldaro.services.SQL.classSQLCollection
        v.Add("gpcSaled", If(Saled.HasValue, CObj(Saled.Value), Nothing))
        v.Add("gpcSaledDevision", If(SaledDevision.HasValue, CObj(SaledDevision.Value), Nothing))
        v.Add("gpcSaledOrder", If(SaledOrder.HasValue, CObj(SaledOrder.Value), Nothing))
        v.Add("gpcReturned", If(Returned.HasValue, CObj(Returned.Value), Nothing))
        v.Add("gpcReturnedDevision", If(ReturnedDevision.HasValue, CObj(ReturnedDevision.Value), Nothing))
        v.Add("gpcReturnedOrder", If(ReturnedOrder.HasValue, CObj(ReturnedOrder.Value), Nothing))
        Return "UPDATE [GoodPresentCards] " & v.UpdateData() & " WHERE gpcID = " & ID
    End Function
End Class
