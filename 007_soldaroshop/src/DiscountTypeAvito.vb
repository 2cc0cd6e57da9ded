''' <summary>
''' Per-position discount type 10, labelled "Авито". CreateDiscount collects the codes of order
''' items whose good type is Good and asks the database which of them carry marker 18 in
''' GoodMarkersAssign. It then hands those codes to frmDiscountTypePerPosition together with this
''' type's ID. Applicability takes the base rule and also requires a retail contract, and editing is
''' refused.
''' </summary>
Public Class DiscountTypeAvito
    Inherits DiscountTypePerPosition

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 10
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Авито"
        End Get
    End Property

    Public Overrides Function CreateDiscount(ByVal order As Order) As OrderDiscounts
        Dim frm As New frmDiscountTypePerPosition
        frm.Text = "Скидка магазина в Авито"

        Dim addSQL As String = ""
        For Each entry As OrderEntry In order.Items
            If entry.GoodData.Type = Good.Types.Good Then
                ' Builds a comma-separated code list. Items with codes 12 and 34 give "12,34".
                addSQL = addSQL & If(addSQL = "", "", ",") & CStr(entry.Code)
            End If
        Next

        Dim lstGoods As New System.Collections.Generic.List(Of Integer)
        ' With no Good items, the query is skipped and the form receives an empty list.
        If addSQL <> "" Then
            Dim sr As soldaro.services.SessionReader = Session.ExecuteReader("select gmaGood from [dbo].[GoodMarkersAssign] where gmaMarker = 18 and gmaGood in (" & addSQL & ")")

            While sr.Read
                lstGoods.Add(sr.Item("gmaGood"))
            End While

            sr.Close()
        End If

        frm.txtComment.Text = "Интернет-магазин Авито"

        Return frm.CreateDiscount(order, Me.ID, lstGoods)
    End Function

    Public Overrides Function Edit(ByVal od As OrderDiscounts) As Boolean
        Return False
    End Function

    Public Overrides Function Applicable(ByVal order As Order) As Boolean
        ' The base result can only be narrowed here. A non-retail contract forces False.
        Dim ap As Boolean = MyBase.Applicable(order)

        Dim cnt As Contract = New Contract(order.Contract)
        If cnt.Type <> Contract.Types.Retail Then
            ap = False
        End If

        Return ap
    End Function
End Class
