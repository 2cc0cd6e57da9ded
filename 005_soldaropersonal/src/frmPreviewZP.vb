Imports taa.ui

''' <summary>What the payroll engine would accrue one employee for a period, by fund, before anything is fixed.</summary>
Public Class frmPreviewZP
    Public Sub ShowPreview(period As FinancePeriod, manager As Integer)
        Dim res As ZPCalculator.CalculationResult
        Try
            ' The calculation runs for this one manager, with the ID passed as a string; any
            ' exception is reported and no window opens.
            res = ZPCalculator.DoZPCalculation(period.ID, CStr(manager))
        Catch ex As Exception
            UI.Error("Не удалось получить расчет: " & ex.Message, Nothing)
            Return
        End Try
        Text = "Расчет за " & MonthName(period.Month) & " " & period.Year
        ' One grid row per fund result, shown with the fund's name, or its number when it is not
        ' in ZPFounds, and a division name only for a positive division.
        For Each ent In res.Results.Where(Function(x) x.User = manager)
            For Each fr In ent.Results
                Dim fnd = ZPFoundsModule.ZPFounds.Cast(Of ZPFound).FirstOrDefault(Function(f) f.ID = fr.Found)
                grdItems.Rows.Add(If(fnd Is Nothing, CStr(fr.Found), fnd.Name), If(fr.Devision > 0, New shop.Devision(fr.Devision).Name, ""), fr.SumIn, fr.SumOut)
            Next
            ' The label is overwritten for each entry, so with several entries the last one's
            ' total shows.
            lblTotal.Text = "Итого к начислению: " & ent.GetSumm.ToString("n2")
        Next
        ShowDialog()
    End Sub
End Class
