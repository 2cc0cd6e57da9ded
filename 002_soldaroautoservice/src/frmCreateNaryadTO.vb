''' <summary>
''' New maintenance order (type 1): the chosen TO step is recorded in the order, and the works the
''' regulation links to that step are added, mandatory ones locked and optional ones discardable.
''' </summary>
Public Class frmCreateNaryadTO
    Inherits frmCreateNaryadDefault

    Public Overloads Function CreateNaryad() As Boolean
        Return CreateNaryad(1)
    End Function

    Protected Overrides Function Prepare(n As WorkNaryad) As Boolean
        Dim ext = TryCast(c_extender, ctrlNaryadTypeTOExtender)
        If ext IsNot Nothing AndAlso ext.Apply(n) Then Return True
        taa.ui.UI.Warning("Укажите регламентное ТО", Nothing)
        Return False
    End Function

    Protected Overrides Sub Created(n As WorkNaryad)
        Dim [to] = CType(c_extender, ctrlNaryadTypeTOExtender).SelectedTO
        n.FillOrderings()
        Dim etap = n.Orderings.Cast(Of WorkNaryadOrdering).First.ID
        Dim works As New List(Of WorkNaryadEntry)
        Dim r = PublicData.Session.QueryReader("select * from [dbo].[WorkReglamentTOEntry] inner join [dbo].[WorkReglamentsLinks] on [wrtlEntry] = [wreID] where [wrtlTO] = @p0 order by [wreTitle]", [to].ID)
        While r.Read
            works.Add(New WorkNaryadEntry(0, Nothing) With {.Parent = n, .Etap = etap, .Type = 1, .Code = r("wreCode"), .Name = r("wreTitle"),
                      .Time = r("wreTime"), .Count = r("wreCount"), .FixedPrice = [to].Cost,
                      .Lock = If(CBool(r("wrtlOptional")), WorkNaryadEntry.LockLevel.discardable, WorkNaryadEntry.LockLevel.locked)})
        End While
        r.Close()
        For Each w In works
            If Not n.AddWork(w) Then taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
        Next
    End Sub
End Class
