' Adds a paid duplicate of a valuation report to an order. Browse first lets the user pick a
' report in frmBrowseReportSelect and returns without changes if nothing comes back. Otherwise it
' builds an OrderEntry for Consts.good_cocenca_dublikat at a fixed price of 500 for the cost, sale
' and discounted prices. When the selection's ore is positive, its number, date and client go into
' the name and dub* extra values. Otherwise a placeholder name is used, and
' frmGoodOcencaReportDublicateEntryEdit opens after the entry is added.
Imports soldaro.core
Imports soldaro.device

Public Class BrowseOcencaReportDublicate
    Inherits GoodBrowser

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "browse_cocenca_reports_dublicate"
        End Get
    End Property

    Public Overrides ReadOnly Property Title() As String
        Get
            Return "Оценка: Дублика отчета"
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
        Dim frm As New frmBrowseReportSelect
        Dim rep As frmBrowseReportSelect.SelectedReport = frm.SelectReport
        If rep Is Nothing Then Return
        Dim gd As GoodData = New GoodData(Consts.good_cocenca_dublikat)
        Dim ent As OrderEntry = Nothing
        If (ent Is Nothing) Then
            ent = New OrderEntry(0, Nothing)
            With ent
                .Order = ord.ID
                .Parent = ord
                .GoodData = gd


                ' A positive ore fills the name and the dubentry, dubreportid, dubdate and dubdata
                ' extras. For example, repid 12 gives a name ending in "№12 от <date>, <client>".
                ' Zero or a negative ore gets the placeholder name and no dub* values.
                If rep.ore > 0 Then
                    .Name = "Дубликат отчета оценки №" & rep.repid & " от " & rep.repdate & ", " & rep.client
                    .SetEx("dubentry", rep.ore)
                    .SetEx("dubreportid", rep.repid)
                    .SetEx("dubdate", rep.repdate.ToShortDateString)
                    .SetEx("dubdata", rep.client)
                Else
                    .Name = "Дубликат отчета оценки (не указан номер и дата)"
                End If


                .Code = gd.Code
                .Art = ""

                .Count = 1
                .Ed = gd.Ed
                .PrintVisible = True
                .Visible = True
                .Price = 500
                .SalePrice = 500
                .DiscountedPrice = 500
                .PayCoeficent = 1
                .WHMove = False
            End With
            If (ord.CanAddItem(ent)) Then
                ord.AddItem(ent)
                ' Only an ore of exactly zero opens the edit form, so a negative ore gets the
                ' placeholder name but no form.
                If rep.ore = 0 Then
                    Dim f As New frmGoodOcencaReportDublicateEntryEdit
                    f.Edit(ent)
                End If
            End If
        End If
    End Sub

End Class
