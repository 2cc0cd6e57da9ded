' Creates an inspection request line in an order and opens its editing form. Browse first gets a
' new request number for the order's date from the database procedure ocenca_getnewid. It then
' builds a one-unit OrderEntry from a fixed good, names it with that number and the current time,
' and stores the number and today's date as the extra values "ocencaid" and "ocencadate". After
' AddItem, the edit form opens only when the entry is no longer marked new.
Imports soldaro.pos
Imports soldaro.services

Public Class BrowseOcenca
    Inherits GoodBrowser
    Public Overrides ReadOnly Property ID() As String
        Get
            Return "browse_cocenca"

        End Get
    End Property

    Public Overrides ReadOnly Property Title() As String
        Get
            Return "Оценка: Заявка на осмотр"

        End Get
    End Property

    Public Overrides Function Applicable(ord As Order) As Boolean
        Return MyBase.Applicable(ord)
    End Function

    Public Overrides Sub Browse(ByVal ord As Order)
        Dim gd As New GoodData(500005)
        Dim newentry As OrderEntry = Nothing

        ' The number is fetched before the entry exists, so one is taken even when CanAddItem
        ' later refuses the entry.
        Dim ocencaid As Integer = Session.ExecuteScalar("exec ocenca_getnewid '" & ord.Date.ToShortDateString & "'")

        If newentry Is Nothing Then
            newentry = New OrderEntry(0)
            With newentry
                .Order = ord.ID
                .Parent = ord
                .GoodData = gd
                .Name = "Заявка на осмотр №" & ocencaid & " от " & Now
                .SetEx("ocencaid", ocencaid)
                .SetEx("ocencadate", Now.ToShortDateString)
                .Code = gd.Code
                .Art = ""
                .Count = 1
                .Ed = gd.Ed
                .PrintVisible = True
                .Visible = True
                .Price = gd.LowPrice
                .SalePrice = gd.SalePrice
                .DiscountedPrice = gd.SalePrice
                .PayCoeficent = 1
                .WHMove = False
            End With

            If ord.CanAddItem(newentry) Then
                ord.AddItem(newentry)

                If newentry.IsNew = False Then
                    'Приступаем к редактированию и добавлению товара.
                    Dim frm As New frmGoodOcencaEntryEdit
                    frm.Edit(newentry)
                End If
            End If
        End If
    End Sub
End Class
