' Shows the results of a stock check made against a warehouse transfer and, once confirmed, writes
' every resulting ledger correction as one batch of SQL. CloseCheck stores the check, fills the
' grid from WareCheckCloser.GetResults and opens the dialog modally. btnOK_Click reads the same
' results again and builds statements for four things: defect write-offs with a fine per division,
' shortage returns, surplus transfers, and closing the check. Validation failures return before
' the batch runs and re-enable the button. In ApplyData, Count holds the shipped quantity as a
' negative number, so -Count is compared with CheckCount.
Imports lordetra.ui

Public Class frmWareCheckCloserMoving
    ''' <summary>
    ''' Set by CloseCheck and read by LoadItems and btnOK_Click, so it must be assigned before
    ''' either of them runs.
    ''' </summary>
    Dim c_check As WareCheck
    ''' <summary>
    ''' Returns True only when the dialog ends with OK. btnOK_Click sets that result only after the
    ''' batch has executed successfully.
    ''' </summary>
    Public Function CloseCheck(ByVal wc As WareCheck)
        c_check = wc
        Call LoadItems()
        Return Me.ShowDialog(UI.PrimaryWindow) = DialogResult.OK
    End Function

    ''' <summary>
    ''' One stock balance of a good in a division. Count is reduced as surplus is matched against
    ''' it, so one balance is not used twice.
    ''' </summary>
    Private Class EndsData
        Public Code As Integer
        Public Devision As Integer
        Public Count As Double = 0
    End Class

    ''' <summary>
    ''' One surplus line. Count is the excess over the document quantity, and Worked is set equal to
    ''' Count once a source balance is found. If Worked is still below Count at the end, no source
    ''' was found.
    ''' </summary>
    Private Class OverData
        Public Source As WareCheckCloser.ApplyData
        Public Code As Integer
        Public Count As Double = 0
        Public Worked As Double = 0
    End Class

    ''' <summary>
    ''' Adds one grid row per result and keeps the ApplyData in the row's Tag. The grid only
    ''' displays; btnOK_Click does not read it.
    ''' </summary>
    Private Sub LoadItems()
        Dim ids As List(Of WareCheckCloser.ApplyData) = WareCheckCloser.GetResults(c_check)
        For Each ais In ids
            Dim v As Xceed.Grid.DataRow = Me.grdItems.DataRows.AddNew
            v.Tag = ais
            v.Cells("itmCode").Value = ais.Code
            v.Cells("itmName").Value = ais.Name
            ' The document quantity is shown as -Count and left blank when it is zero.
            If ais.Count <> 0 Then v.Cells("itmInDoc").Value = -ais.Count
            If ais.CheckCount > 0 Then v.Cells("itmFact").Value = ais.CheckCount
            If ais.MaterialReturn > 0 Then
                With v.Cells("itmToDrop")
                    ' The defect write-off is capped at the document quantity. For example, Count
                    ' -5 with MaterialReturn 8 shows 5. btnOK_Click uses the same formula.
                    .Value = Math.Min(-ais.Count, ais.MaterialReturn)
                    .BackColor = Color.Khaki
                End With
            End If
            ' Shortage: Count -10 with CheckCount 7 shows 3 here.
            If (-ais.Count - ais.CheckCount) > 0 Then
                With v.Cells("itmBack")
                    .Value = (-ais.Count - ais.CheckCount)
                    .BackColor = Color.Khaki
                End With

            End If
            ' Surplus: CheckCount 12 with Count -10 gives 2. CheckCount + Count is the same value
            ' written another way.
            If (ais.CheckCount - (-ais.Count)) > 0 Then
                With v.Cells("itmOver")
                    .Value = (ais.CheckCount + ais.Count)
                End With

            End If
            v.Cells("itmComment").Value = ais.Comment

            v.EndEdit()

        Next
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' The guard and the disabled button block a second click while work is in progress.
        ' DoEvents lets the disabled state repaint first. Every early return re-enables the
        ' button.
        If Not btnOK.Enabled Then Return
        btnOK.Enabled = False
        Application.DoEvents()

        ' The receiving division is read from the check's source transfer document and defaults to
        ' 0. All write-offs out of the destination and arrivals into it use this value.
        Dim s_moving_wh_doc As WareDocument = New WareDocument(c_check.Source, Nothing)
        Dim s_moving_destination As Integer = s_moving_wh_doc.GetEx("destination", 0)

        Dim sqls As System.Collections.Specialized.StringCollection = New Specialized.StringCollection

        Dim devs As New List(Of Integer)
        Dim ids As List(Of WareCheckCloser.ApplyData) = WareCheckCloser.GetResults(c_check)
        ' Collects each division that has at least one defective return, with no duplicates.
        For Each ias As WareCheckCloser.ApplyData In ids
            If ias.MaterialReturn > 0 Then
                If Not devs.Contains(ias.Devision) Then devs.Add(ias.Devision)
            End If
        Next
        If devs.Count > 0 Then
            For Each dev In devs
                Dim devx As New Devision(dev)
                ' Every such division needs an inventarisations contract. The first division
                ' without one stops the whole operation before any SQL runs.
                If devx.GetEx("inventarisations", "") = "" Then
                    UI.Error("Для отдела <b>" & devx.Name & "</b> не определен договор результатов инвентаризаций", Nothing)
                    btnOK.Enabled = True
                    Return
                End If
                Dim cno As Integer = devx.GetEx("inventarisations", "0")
                Dim defectSum As Double = 0
                For Each ias As WareCheckCloser.ApplyData In ids
                    If ias.MaterialReturn > 0D And ias.Devision = dev Then
                        ' Each line's value is rounded to 2 decimals before it is added to the
                        ' total, and it is priced at SalePrice, while the ledger row uses Price.
                        ' For example, 3 units at 10.50 adds 31.50.
                        Dim macount As Double = Math.Min(-ias.Count, ias.MaterialReturn)
                        defectSum = defectSum + Math.Round(macount * ias.SalePrice, 2)
                        Dim sm As soldaro.services.SQL.classSQLCollection = New soldaro.services.SQL.classSQLCollection
                        With sm
                            .Add("[wioLink]", c_check.GUID)
                            .Add("[wioDate]", c_check.Date)
                            .Add("[wioGood]", ias.Code)
                            ' The negative count removes the defective quantity from the
                            ' destination division.
                            .Add("[wioCount]", -macount)
                            .Add("[wioPrice]", ias.Price)
                            .Add("[wioDevision]", s_moving_destination)
                            .Add("[wioComment]", "Списание бракованного товара принятого в перемещении №" & s_moving_wh_doc.ID & ", пакет проверки №" & c_check.ID)
                        End With
                        sqls.Add("insert into [dbo].[WareIO] " & sm.InsertData)
                    End If
                Next
                ' At most one fine is raised per division, and only when its defect total is
                ' positive. It is tied to the check's GUID and to the division's contract.
                If defectSum > 0 Then
                    Dim cco As MoneyIO = New MoneyIO(0, Nothing)
                    With cco
                        .Link = c_check.GUID
                        .Description = "Штраф за отправку в другое подразделение бракованного товара на сумму " & FormatNumber(defectSum, 2) & " по перемещению №" & s_moving_wh_doc.ID & ", пакет проверки №" & c_check.ID
                        ' The fine is 1.5 times the defective value. For example, defectSum 200.00 gives
                        ' Sum -300.00.
                        .Sum = -defectSum * 1.5
                        .Type = 3
                        .IsInput = True
                        .State = MoneyIO.States.Executed
                        .PayDate = c_check.Date
                        .Date = c_check.Date
                        .Contract = cno
                        sqls.Add(.SaveSQL)
                    End With
                End If
            Next
        End If

        ' Collects each division that has a shortage, meaning the document quantity exceeds the
        ' checked quantity.
        Dim sourcesOv As New List(Of Integer)
        For Each ias As WareCheckCloser.ApplyData In ids
            If (-ias.Count - ias.CheckCount > 0) Then
                If Not sourcesOv.Contains(ias.Devision) Then sourcesOv.Add(ias.Devision)
            End If
        Next
        For Each dev In sourcesOv
            For Each ias As WareCheckCloser.ApplyData In ids
                If ias.Devision = dev Then
                    If (-ias.Count - ias.CheckCount > 0) Then
                        ' Each shortage makes two rows. The first takes the missing quantity out
                        ' of the destination. The second puts the same good, at the same price,
                        ' link and date, back into the source division dev. The reused collection
                        ' changes only its division, count and comment.
                        Dim macount = (-ias.Count - ias.CheckCount)

                        Dim c_BackAway_CollectionIO As soldaro.services.SQL.classSQLCollection = New soldaro.services.SQL.classSQLCollection
                        With c_BackAway_CollectionIO
                            .Add("[wioLink]", c_check.GUID)
                            .Add("[wioDate]", c_check.Date)
                            .Add("[wioGood]", ias.Code)
                            .Add("[wioCount]", -macount)
                            .Add("[wioPrice]", ias.Price)
                            .Add("[wioDevision]", s_moving_destination)
                            .Add("[wioComment]", "Списание недостачи по перемещению №" & s_moving_wh_doc.ID & ", пакет проверки №" & c_check.ID)
                        End With
                        sqls.Add("insert into [dbo].[WareIO] " & c_BackAway_CollectionIO.InsertData)

                        c_BackAway_CollectionIO.Set("[wioDevision]", dev)
                        c_BackAway_CollectionIO.Set("[wioCount]", macount)
                        c_BackAway_CollectionIO.Set("[wioComment]", "Возврат недостачи по перемещению №" & s_moving_wh_doc.ID & ", пакет проверки №" & c_check.ID)
                        sqls.Add("insert into [dbo].[WareIO] " & c_BackAway_CollectionIO.InsertData)
                    End If
                End If
            Next
        Next

        ' A comma-separated list of good codes that is placed into the IN clause of the stock
        ' query below.
        Dim ovGoods As String = ""

        Dim overs As New List(Of OverData)
        For Each ias As WareCheckCloser.ApplyData In ids
            ' Same surplus condition as in LoadItems.
            If ias.CheckCount > -ias.Count Then
                ovGoods = ovGoods & If(ovGoods = "", "", ", ") & ias.Code
                Dim wio As New OverData
                With wio
                    .Source = ias
                    .Code = ias.Code
                    .Count = ias.CheckCount - (-ias.Count)
                End With
                overs.Add(wio)
            End If
        Next

        If overs.Count > 0 Then
            ' Reads positive stock of the surplus goods in every division that belongs to the
            ' transfer document's warehouse.
            Dim Rs As soldaro.services.SessionReader = Program.Session.ExecuteReader("select tvCode, wicDevision, wicCount from Goods
            left outer join [dbo].[shop_GoodEnds] on [wicGood] = tvCode
            where tvCode in (" & ovGoods & ") and [wicCount] > 0 and wicDevision in (select otdID from Devision where otdWarehouse = " & s_moving_wh_doc.Warehouse & ")")
            Dim Ends As New List(Of EndsData)
            While Rs.Read
                Dim wio As New EndsData
                With wio
                    .Code = Rs("tvCode")
                    .Devision = Rs("wicDevision")
                    .Count = Rs("wicCount")
                End With
                Ends.Add(wio)
            End While
            Rs.Close()
            ' First pass: prefer stock in the surplus line's own division, and only if that
            ' division is above 0. A balance matches only when it covers the whole surplus,
            ' because a surplus is never split across balances.
            For Each goo In Ends
                For Each ovr In overs
                    If (goo.Devision = ovr.Source.Devision And ovr.Source.Devision > 0 _
                        And goo.Code = ovr.Code And ovr.Worked < ovr.Count _
                        And goo.Count >= ovr.Count And ovr.Count > 0) Then
                        ' Setting Worked and reducing goo.Count keeps this surplus and this stock
                        ' from being matched again in either pass.
                        ovr.Worked = ovr.Count : goo.Count -= ovr.Count
                        Dim sm As soldaro.services.SQL.classSQLCollection = New soldaro.services.SQL.classSQLCollection
                        With sm
                            .Add("[wioLink]", c_check.GUID)
                            .Add("[wioDate]", c_check.Date)
                            .Add("[wioGood]", ovr.Code)
                            .Add("[wioCount]", -ovr.Count)
                            .Add("[wioPrice]", ovr.Source.Price)
                            .Add("[wioDevision]", goo.Devision)
                            .Add("[wioComment]", "Списание излишне отправленных товаров по перемещению №" & s_moving_wh_doc.ID & ", пакет проверки №" & c_check.ID)
                        End With
                        sqls.Add("insert into [dbo].[WareIO] " & sm.InsertData)
                        ' The paired row moves the same quantity into the destination, so the
                        ' surplus leaves the stock division and arrives where it was sent.
                        sm.Set("[wioDevision]", s_moving_destination)
                        sm.Set("[wioCount]", ovr.Count)
                        sm.Set("[wioComment]", "Приход излишне отправленных товаров по перемещению №" & s_moving_wh_doc.ID & ", пакет проверки №" & c_check.ID)
                        sqls.Add("insert into [dbo].[WareIO] " & sm.InsertData)
                    End If
                Next
            Next
            ' Second pass: surplus still unmatched may come from any division in the warehouse.
            ' The same rule applies that one balance must cover it fully.
            For Each goo In Ends
                For Each ovr In overs
                    If (goo.Code = ovr.Code And ovr.Worked < ovr.Count _
                        And goo.Count >= ovr.Count And ovr.Count > 0) Then
                        ovr.Worked = ovr.Count : goo.Count -= ovr.Count
                        Dim sm As soldaro.services.SQL.classSQLCollection = New soldaro.services.SQL.classSQLCollection
                        With sm
                            .Add("[wioLink]", c_check.GUID)
                            .Add("[wioDate]", c_check.Date)
                            .Add("[wioGood]", ovr.Code)
                            .Add("[wioCount]", -ovr.Count)
                            .Add("[wioPrice]", ovr.Source.Price)
                            .Add("[wioDevision]", goo.Devision)
                            .Add("[wioComment]", "Списание излишне отправленных товаров по перемещению №" & s_moving_wh_doc.ID & ", пакет проверки №" & c_check.ID)
                        End With
                        sqls.Add("insert into [dbo].[WareIO] " & sm.InsertData)
                        sm.Set("[wioDevision]", s_moving_destination)
                        sm.Set("[wioCount]", ovr.Count)
                        sm.Set("[wioComment]", "Приход излишне отправленных товаров по перемещению №" & s_moving_wh_doc.ID & ", пакет проверки №" & c_check.ID)
                        sqls.Add("insert into [dbo].[WareIO] " & sm.InsertData)
                    End If
                Next
            Next
            ' If any surplus is still not covered after both passes, the operation aborts and no
            ' SQL runs.
            For Each ovr In overs
                If ovr.Count > ovr.Worked Then
                    UI.Error("Не удалось определить откуда забрать <b>" & ovr.Source.Name & "</b> чтобы оприходовать отправленные излишки.", Nothing)
                    btnOK.Enabled = True
                    Return
                End If

            Next
        End If

        ' The closer is the server login name. The True flag passes the function call as raw SQL
        ' instead of a value.
        Dim coll As soldaro.services.SQL.classSQLCollection = New soldaro.services.SQL.classSQLCollection
        With coll
            .Add("[wchCloser]", "suser_sname()", True)
            ' On the first close, both the close time and the first-close time get the server
            ' time. Later closes reuse the stored FirstClose as the close time.
            If c_check.FirstClose = Nothing Then
                .Add("[wchClosed]", "getdate()", True)
                .Add("[wchFirstClose]", "getdate()", True)
            Else
                .Add("[wchClosed]", c_check.FirstClose)
            End If
        End With
        sqls.Add("update [dbo].[WareCheck] " & coll.UpdateData() & " where [wchID] = " & c_check.ID)
        ' The check's transit entries are deleted in the same batch as everything else.
        sqls.Add("delete from [dbo].[WareTransitEntry] where [wtePacket] = " & c_check.ID)

        ' Nothing is written until this point. The dialog closes with OK only on success;
        ' otherwise the session's last exception is shown and the button is enabled again.
        If Program.Session.ExecuteCollection(sqls, False) Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            UI.Error(Program.Session.LastException, Nothing)
            btnOK.Enabled = True
        End If
    End Sub
End Class
