' A modal dialog for editing one cash-out order entry: its document name and article, unit of
' measure, payout account, amount and closing amount. Edit copies the entry into the controls with
' c_loading set, which stops the combo handlers from writing back or recomputing during setup. The
' closing amount is the entered amount grossed up by the selected account's DirectOut percentage,
' then rounded up to the next 10. On OK the entry is validated and saved through its parent. The
' matching CashOutputs and MoneyIO rows are then updated, and the dialog closes with OK only when
' both steps succeed.
Imports lordetra.ui

Public Class frmOutput
    ''' <summary>
    ''' The entry being edited. Controls and combo handlers write its fields and "bonus" extras
    ''' directly, before OK is pressed.
    ''' </summary>
    Private c_oe As OrderEntry
    ''' <summary>
    ''' True until LoadInfo and BuildEds finish, so initial combo selections are not treated as user
    ''' edits.
    ''' </summary>
    Private c_loading As Boolean = True


    ''' <summary>
    ''' Returns True only when btnOK_Click saved everything and set DialogResult to OK.
    ''' </summary>
    Public Function Edit(ByVal oe As OrderEntry) As Boolean
        c_oe = oe
        LoadInfo()
        BuildEds()
        c_loading = False

        Return (Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK)
    End Function
    Private Sub BuildEds()
        ' Selects the unit whose ID equals the entry's Ed. With c_loading still True, that
        ' selection does not write back to Ed.
        Program.Session.ExecuteReader("select * from Edinica", Sub(sqlRead)
                                                                   While sqlRead.Read
                                                                       Dim ed As New Edinica(sqlRead)
                                                                       cmbEd.Items.Add(ed)
                                                                       If ed.ID = c_oe.Ed Then cmbEd.SelectedItem = ed
                                                                   End While
                                                               End Sub, 60)
    End Sub
    Private Sub LoadInfo()
        With c_oe
            'Start Updated Level Code
            txtName.Text = .Name
            txtArt.Text = .Art
            ' A division sale contract adds a fixed 30% account first. It is never matched against
            ' the stored "bonus", so it is selected only as the fallback below.
            If (DevisionServices.CurrentDevision.SaleContract > 0) Then
                Dim BonusData As New ctrlBonus.BonusData
                With BonusData
                    .Active = True
                    .DirectOut = 30
                    .Contract = DevisionServices.CurrentDevision.SaleContract
                    .BlockIfDrop = True
                    .Title = "Обналичивание через кассу [" & DevisionServices.CurrentDevision.GetSaleContract().Title & "]"
                End With
                cmbBonus.Items.Add(BonusData)
            End If
            For Each BD As ctrlBonus.BonusData In ctrlBonus.GetBonusData(New Contract(c_oe.Parent.Contract, Nothing))
                If BD.Active And BD.DirectOut > 0 Then
                    cmbBonus.Items.Add(BD)
                    ' A missing "bonus" extra reads as 0, so no account matches and the fallback
                    ' below applies.
                    If CDbl(.GetEx("bonus", 0)) = BD.Contract Then
                        cmbBonus.SelectedItem = BD
                        c_selectedbd = BD
                    End If
                End If
            Next

            ' The fallback picks the first account and stores it. Selecting raises
            ' cmbBonus_SelectedIndexChanged, which sets c_selectedbd but skips the recalculation
            ' while loading.
            If (cmbBonus.SelectedIndex = -1 And cmbBonus.Items.Count > 0) Then
                cmbBonus.SelectedIndex = 0
                c_oe.SetEx("bonus", cmbBonus.SelectedItem.Contract)
            End If

            ' Setting the amount runs numSumm_ValueChanged when the value changes, which sets
            ' numClose's range and default.
            numSumm.Value = .Price
            Try
                ' A stored PayPrice outside numClose's new range throws and is ignored, leaving
                ' the computed default.
                numClose.Value = .PayPrice
            Catch ex As Exception
            End Try

            If (c_oe.Parent.Locked Or c_oe.Parent.Completed) Then
                btnOK.Enabled = False
                numClose.Enabled = False

                txtName.ReadOnly = True
                txtArt.ReadOnly = True
                cmbBonus.Enabled = False
                cmbEd.Enabled = False
                numSumm.Enabled = False
            End If
            'End Updated Level Code
        End With
    End Sub
    Private Function CheckData() As Boolean
        errProv.Clear()
        Dim err As Boolean = False

        ' The limits of 30 and 5 match the character counts shown live by the TextChanged
        ' handlers.
        If (txtName.Text.Trim.Length < 30) Then
            errProv.SetError(txtName, "Укажите наименование для документов не мении 30 символов")
            err = True
        End If
        If (txtArt.Text.Trim.Length < 5) Then
            errProv.SetError(txtArt, "Укажите артикул позиции для документов не менее 5 символов")
            err = True
        End If
        If (cmbBonus.SelectedIndex = -1) Then
            errProv.SetError(cmbBonus, "Не выбран счет")
            err = True
        End If
        If (numSumm.Value = 0) Then
            errProv.SetError(cmbBonus, "Укажите сумму")
            err = True
        End If

        Dim BD As ctrlBonus.BonusData = cmbBonus.SelectedItem
        If (BD IsNot Nothing AndAlso BD.DirectOut <> 0) Then
            ' Worked example: an amount of 700 with DirectOut 30 gives 700 / 0.7 = 1000.00, so the
            ' closing amount must be at least 1000.
            Dim Cp As Double = Math.Round(numSumm.Value / (1 - BD.DirectOut / 100), 2, MidpointRounding.AwayFromZero)
            If (numClose.Value < Cp) Then errProv.SetError(cmbBonus, "Знанижена сумма закрытия") : err = True
        End If


        Return Not err
    End Function
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not CheckData() Then Return
        With c_oe
            'Start Updated Level Code
            .Name = Trim(txtName.Text)
            .Art = Trim(txtArt.Text)
            'End Updated Level Code
            .Price = numSumm.Value
            ' c_selectedbd is non-null here because CheckData rejected an empty account selection.
            .SalePrice = Math.Round(numSumm.Value / (1 - c_selectedbd.DirectOut / 100), 2, MidpointRounding.AwayFromZero)
            .DiscountedPrice = .SalePrice
            ' Together with the line above, this makes DiscountedPrice the larger of SalePrice and
            ' the closing amount.
            If .DiscountedPrice > numClose.Value Then
                .DiscountedPrice = .SalePrice
            Else
                .DiscountedPrice = numClose.Value
            End If

            ' If the SQL batch fails after ChangeItem succeeds, the dialog stays open with the
            ' entry already changed.
            If .Parent.ChangeItem(c_oe) Then
                Dim SQL As New Collections.Specialized.StringCollection
                Dim SC As New soldaro.services.SQL.classSQLCollection
                SC.Add("[outSumm]", c_oe.Price, False)
                SQL.Add("update [dbo].[CashOutputs] " & SC.UpdateData & " where [outLink] = '" & c_oe.GUID.ToString & "'")
                SC = Nothing
                Dim SC2 As New soldaro.services.SQL.classSQLCollection
                SC2.Add("[pioSum]", c_oe.Price, False)
                SQL.Add("update [dbo].[MoneyIO] " & SC2.UpdateData & " where [pioLink] = '" & c_oe.GUID.ToString & "'")
                SC2 = Nothing
                If (Program.Session.ExecuteCollection(SQL, False)) Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            Else
                Dim Msg As String = "Не удалось сохранить изменения позиции"
                If (Program.Session.LastException IsNot Nothing) Then Msg &= ": " & Program.Session.LastException.Message
                UI.Error(Msg, Nothing)
            End If
        End With

    End Sub

    ''' <summary>
    ''' The account last chosen in cmbBonus. btnOK_Click reads it for the gross-up.
    ''' </summary>
    Private c_selectedbd As ctrlBonus.BonusData
    Private Sub numSumm_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numSumm.ValueChanged
        Dim BD As ctrlBonus.BonusData = cmbBonus.SelectedItem
        If BD Is Nothing Then Return
        Dim Min As Double = Math.Round(numSumm.Value / (1 - BD.DirectOut / 100), 2, MidpointRounding.AwayFromZero)

        With numClose
            ' Maximum is raised first so the rounded Value below stays in range. Example: 705 /
            ' 0.7 = 1007.14, so Minimum is 1007.14 and Value is 1010.
            If CDec(RoundClosed(Min)) > .Maximum Then .Maximum = CDec(RoundClosed(Min))
            .Minimum = Min
            .Value = RoundClosed(.Minimum)
        End With
    End Sub
    Private Sub cmbBonus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBonus.SelectedIndexChanged
        c_selectedbd = cmbBonus.SelectedItem

        ' Stores the account ID, a cash flag for retail contracts, and the title as extras on the
        ' entry.
        Dim Bonus As New Contract(CInt(cmbBonus.SelectedItem.Contract), Nothing)
        c_oe.SetEx("bonus", Bonus.ID)
        If Bonus.Type = Contract.Types.Retail Then
            c_oe.SetEx("bonuscash", "True")
        Else
            c_oe.SetEx("bonuscash", "False")
        End If
        c_oe.SetEx("bonusname", Bonus.Title)

        ' During loading, numSumm_ValueChanged later does this recalculation instead.
        If c_loading Then Return

        Dim Min As Double = Math.Round(numSumm.Value / (1 - c_selectedbd.DirectOut / 100), 2, MidpointRounding.AwayFromZero)
        With numClose
            If CDec(RoundClosed(Min)) > .Maximum Then .Maximum = CDec(RoundClosed(Min))
            .Minimum = Min
            .Value = RoundClosed(Min)
        End With
    End Sub

    Private Function RoundClosed(ByVal src As Double) As Double
        ' Rounds up to a multiple of 10: 1007.14 becomes 1010, while 1000 stays 1000.
        Return Math.Ceiling(src / 10) * 10
    End Function

    Private Sub cmbEd_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEd.SelectedIndexChanged
        ' Ignores the initial selection made by BuildEds.
        If (c_loading) Then Return
        c_oe.Ed = cmbEd.SelectedItem.ID
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        Label7.Text = txtName.Text.Trim.Length
    End Sub

    Private Sub txtArt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtArt.TextChanged
        Label8.Text = txtArt.Text.Trim.Length
    End Sub
End Class
