' Moves a chosen sum from the current division into a payroll fund contract for a chosen financial
' period, through a wizard dialog. CreateExport fills the period grid and shows the dialog only if
' at least one period qualifies. Going forward from the first page, or double-clicking a period
' cell, stores the period and loads the fund contracts; going forward from the fund page stores
' the chosen contract. On Finish, two records sharing one new Guid are built and passed to the
' session in a single ExecuteCollection call. The two private fields carry the choices from the
' pages to Finish.
Imports taa.ui

Public Class frmCashExZPExport

    ''' <summary>
    ''' Set only in LoadFounds and still 0 until a period has been chosen.
    ''' </summary>
    Private c_selectedperiod As Integer = 0
    Private c_selectedfound As Integer = 0

    ''' <summary>
    ''' Returns False without showing the form when no period qualifies; otherwise True only if the
    ''' dialog closes with OK, which Finish sets only after a successful save.
    ''' </summary>
    Public Function CreateExport() As Boolean
        LoadPeriods()
        If grdPeriods.DataRows.Count = 0 Then
            UI.Warning("На данный момент не финансовых периодов готовых к формированию фонда заработной платы", Nothing)
            Return False
        End If
        Return ShowDialog() = Windows.Forms.DialogResult.OK
    End Function

    Public Class PeriodData

        Public Period As Integer
        Public Found As Double

        Public Balance As Double

    End Class

    Private Sub LoadPeriods()
        ' Lists only periods that are locked but not closed; the callback clears the grid, keeps
        ' each FinancePeriod in the row Tag and shows the month as a name.
        PublicData.Session.ExecuteReader("select * from [dbo].[FinancePeriod] where [perLocked] = 1 and [perClosed] = 0", _
                              Sub(sqlRead)
                                  grdPeriods.DataRows.Clear()
                                  While sqlRead.Read
                                      Dim r As Xceed.Grid.DataRow = grdPeriods.DataRows.AddNew
                                      Dim pp As New pos.FinancePeriod(sqlRead)
                                      r.Tag = pp
                                      r.Cells("perID").Value = CInt(sqlRead.Values("perID"))
                                      r.Cells("perYear").Value = CInt(sqlRead.Values("perYear"))
                                      r.Cells("perMonth").Value = MonthName(CInt(sqlRead.Values("perMonth")))
                                      r.EndEdit()
                                  End While
                              End Sub, 60)
    End Sub

    Private Sub LoadFounds(per As Integer)
        c_selectedperiod = per
        ' The outer join keeps type 90 contracts that have no balance row, so their pioBalance is
        ' DBNull; only contracts assigned to the division's ID or its warehouse are listed.
        Dim read = PublicData.Session.ExecuteReader("select * from [dbo].[Contract] left outer join [dbo].[shop_ContractBalance] on [pioContract] = contID where contType = 90 and contAssign in (" & shop.DevisionServices.CurrentDevision.ID & ", " & shop.DevisionServices.CurrentDevision.Warehouse & ") order by contTitle", False, Nothing)
        grdContracts.DataRows.Clear()
        While read.Read
            Dim r As Xceed.Grid.DataRow = grdContracts.DataRows.AddNew
            r.Tag = read.Item("contID")
            r.Cells("contID").Value = CInt(read.Item("contID"))
            r.Cells("contName").Value = CStr(read.Item("contTitle"))
            ' The balance cell stays empty both when there is no balance row and when the balance
            ' is exactly 0.
            If Not IsDBNull(read("pioBalance")) AndAlso read("pioBalance") <> 0 Then
                r.Cells("contBalance").Value = CDbl(read.Item("pioBalance"))
            End If
            r.EndEdit()
        End While
        read.Close()
    End Sub

    ''' <summary>
    ''' Reloads the fund list for the double-clicked row's perID but does not change the wizard
    ''' page.
    ''' </summary>
    Private Sub SelectPeriod(sender As Object, e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick
        LoadFounds(sender.ParentRow.Cells("perID").Value)
    End Sub

    Private Sub wipBegin_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipBegin.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            ' Only forward moves are checked, so going back is never blocked.
            If grdPeriods.CurrentRow Is Nothing OrElse Not TypeOf grdPeriods.CurrentRow Is Xceed.Grid.DataRow Then
                e.ErrorText = "Укажите расчетный период"
                e.ErrorIconType = MessageBoxIcon.Exclamation
                e.Valid = False
                Exit Sub
            End If
            ' The fund list is reloaded each time this page is left, so picking another period
            ' after going back refreshes it.
            LoadFounds(CInt(CType(grdPeriods.CurrentRow, Xceed.Grid.DataRow).Cells("perID").Value))
        End If
    End Sub

    Private Sub wipFound_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipFound.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            If grdContracts.CurrentRow Is Nothing OrElse Not TypeOf grdContracts.CurrentRow Is Xceed.Grid.DataRow Then
                e.ErrorText = "Укажите фонд"
                e.ErrorIconType = MessageBoxIcon.Exclamation
                e.Valid = False
                Exit Sub
            End If
            c_selectedfound = CInt(CType(grdContracts.CurrentRow, Xceed.Grid.DataRow).Cells("contID").Value)
        End If
    End Sub

    Private Sub WizardControl1_FinishClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles WizardControl1.FinishClick
        ' A sum of zero or less cancels Finish and keeps the dialog open.
        If numSumm.Value <= 0 Then
            UI.Alert("Укажите необходимую сумму", Nothing)
            e.Cancel = True
            Exit Sub
        End If
        Dim per As New pos.FinancePeriod(c_selectedperiod)
        Dim cont As New shop.Contract(c_selectedfound, Nothing)
        Dim sql As New Specialized.StringCollection
        Dim io As New shop.MoneyIO(0, Nothing)
        ' This Guid is the Link of the payment and the GUID of the cash output, tying the two
        ' records together.
        Dim g As Guid = Guid.NewGuid
        ' For example, 1500.456 becomes 1500.46, saved as +1500.46 on the payment and −1500.46 on
        ' the cash output.
        Dim sm As Double = Math.Round(numSumm.Value, 2)
        With io
            .Devision = shop.DevisionServices.CurrentDevision.ID
            .Link = g
            .IsManual = False
            .IsInput = True
            .Contract = cont.ID
            .Description = "Передача в фонд зарабоной платы за " & MonthName(per.Month) & " " & per.Year
            .Sum = sm
            .State = shop.MoneyIO.States.Executed
            .Type = shop.MoneyIO.Types.Payment
        End With
        sql.Add(io.SaveSQL)
        Dim mv As New shop.CashOutputs(0, Nothing)
        With mv
            .Devision = shop.DevisionServices.CurrentDevision.ID
            .GUID = g
            ' The cash output is linked to the period through the period's GUID.
            .Link = per.GUID
            .Contract = cont.ID
            .Comment = MonthName(per.Month) & " " & per.Year
            .Summ = -sm
            .Type = 53
            .Locked = True
        End With
        sql.Add(mv.SaveSQL)
        ' On failure the dialog stays open and shows the session's last exception message.
        If Not PublicData.Session.ExecuteCollection(sql, False) Then
            UI.Error("Ошибка: " & PublicData.Session.LastException.Message, Nothing)
        Else
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub

End Class
