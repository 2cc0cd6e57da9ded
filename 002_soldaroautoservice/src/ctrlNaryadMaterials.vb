''' <summary>
''' All materials of a work order, work by work, with their issue state.
''' </summary>
Public Class ctrlNaryadMaterials
    Public Sub SetNaryad(n As WorkNaryad)
        If grdItems.Columns.Count = 0 Then
            For Each c In {"Работа", "Код", "Артикул", "Наименование", "Кол-во", "Цена", "Сумма", "Выдан"}
                grdItems.Columns.Add(c, c)
            Next
        End If
        grdItems.Rows.Clear()
        For Each w As WorkNaryadEntry In n.Works
            For Each m As WorkNaryadMaterials In w.Materials
                grdItems.Rows.Add(w.Name, m.Code, m.Art, m.Name, m.Count, m.PayPrice, m.Sum, If(m.IsOutputed, m.Outputed.ToString("g"), ""))
            Next
        Next
    End Sub
End Class
