' Adds a numbered line to an order in the same way as BrowseOcencaReport. Browse gets the next
' number from the ocenca_spravkanewid procedure for the order's date and builds a zero-priced
' OrderEntry for Consts.good_cocenca_spravki. That entry carries the number and the current date
' in its name and in the spravkaid and spravkadate extras. It is added if the order allows, and
' frmGoodOcencaSpravkaEntryEdit may then open on it.
Imports soldaro.core
Imports soldaro.device

Public Class BrowseOcencaSpravka
    Inherits GoodBrowser

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "browse_cocenca_spravki"
        End Get
    End Property

    Public Overrides ReadOnly Property Title() As String
        Get
            Return "Оценка: Справки"
        End Get
    End Property


    Public Overrides Function Applicable(ByVal ord As Order) As Boolean
        If MyBase.Applicable(ord) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Overrides Sub Browse(ByVal ord As Order)
        Dim gd As GoodData = New GoodData(Consts.good_cocenca_spravki)
        Dim ent As OrderEntry = Nothing
        Dim v As Integer = 0
        ' As in the report browser, the number is fetched before CanAddItem, so it is requested
        ' even if the entry is refused.
        v = Session.ExecuteScalar("exec ocenca_spravkanewid '" & ord.Date.ToShortDateString & "'", False, Nothing)
        If (ent Is Nothing) Then
            ent = New OrderEntry(0, Nothing)
            With ent
                .Order = ord.ID
                .Parent = ord
                .GoodData = gd

                ' Now.ToShortDateString is read twice, so around midnight the name and spravkadate
                ' could show different dates. Both may also differ from the order date passed to
                ' the procedure.
                .Name = "Справка №" & v & " от " & Now.ToShortDateString
                .SetEx("spravkaid", v)
                .SetEx("spravkadate", Now.ToShortDateString)

                .Code = gd.Code
                .Art = ""

                .Count = 1
                .Ed = gd.Ed
                .PrintVisible = True
                .Visible = True
                .Price = 0
                .SalePrice = 0
                .DiscountedPrice = 0
                .PayCoeficent = 1
                .WHMove = False
            End With
            If (ord.CanAddItem(ent)) Then
                ord.AddItem(ent)
                If Not ent.IsNew Then
                    Dim frm As New frmGoodOcencaSpravkaEntryEdit
                    frm.Edit(ent)
                End If
            End If
        End If
    End Sub

End Class
