' Handles a goods-receipt check: it turns barcode scans into counted entries, fills the item grid
' from SQL, and shows or hides the state buttons according to user rights. ShowCheck must run
' first, because it sets c_check, c_cache, c_UseScales, c_IsReduced, c_filter and c_closer, which
' every other method reads. OnBarcode sends each scan to the stored procedure, and any entry id it
' returns is passed to c_check as a history item. A consolidated check, meaning the reduce cache
' has items, gets one extra grid column per destination warehouse. ReloadItems rebuilds the grid
' whenever the check raises ItemsRefill, a search runs or ReActivate is called.
Imports soldaro.services
Imports soldaro.wms
Imports soldaro.pos
Imports soldaro.pos.WMS
Imports soldaro.device.client
Imports DevExpress.XtraEditors
Imports DevExpress.XtraWizard
Imports Xceed.Grid
Imports System.Drawing.Printing
Imports soldaro.robot.command
Imports soldaro.services.SQL

Partial Public Class frmWareCheck
    Inherits System.Windows.Forms.Form

#Region "Локальные декларации"

#End Region

#Region "Баркод"

    ''' <summary>
    ''' Plays the error sound in the background so scanning is not blocked; it also serves as a
    ''' prompt before weighing or measuring.
    ''' </summary>
    Private Sub PlayError()
        My.Computer.Audio.Play(My.Resources.vosk, AudioPlayMode.Background)
    End Sub

    Private Sub PlayOK()
        My.Computer.Audio.Play(My.Resources.start, AudioPlayMode.Background)
    End Sub

    ''' <summary>
    ''' May be raised off the UI thread, so it re-invokes itself through Invoke before touching the
    ''' form.
    ''' </summary>
    Public Sub OnBarcode(ByVal bd As GlobalBarcode.BarcodeDataEventArgs)
        If Me.InvokeRequired Then
            Dim bc As New OnBarcodeCallback(AddressOf OnBarcode)
            Me.Invoke(bc, New Object() {bd})
        Else
            If bd.Goods Is Nothing Then Exit Sub

            Dim searchSource = 0
            Dim searchActualcode = ""

            ' An EAN scan with matches uses source 3 and passes the raw barcode as sourceex. An
            ' EAN with no goods beeps and returns unhandled. Any other scan with no goods returns
            ' silently, otherwise it uses source 1 with an empty sourceex.
            If bd.IsEAN Then
                If bd.Goods.Length > 0 Then
                    searchSource = 3
                    searchActualcode = bd.Barcode
                Else
                    PlayError()
                    Return
                End If
            Else
                If bd.Goods.Length = 0 Then Return
                searchSource = 1
            End If

            ' Handled is set only once the scan has resolved to at least one good.
            bd.Handled = True

            ' Only the first good is checked. A reading of -1 marks the good large with weight 0,
            ' and a positive reading is saved as its weight. Any other reading drops the scan
            ' without counting it.
            If c_UseScales Then
                Dim gd As GoodData = New GoodData(CInt(bd.Goods(0)))
                If gd.Type = Good.Types.Good And gd.Weight = 0 And gd.IsLarge = False Then
                    PlayError()
                    Dim wg As Double = WeightScales.GetWeight(DevisionServices.CurrentDevice.Scales)
                    If wg = -1 Then
                        With gd
                            .Weight = 0
                            .IsLarge = True
                            .Save()
                        End With
                    ElseIf wg > 0 Then
                        With gd
                            .IsLarge = False
                            .Weight = wg
                            .Save()
                        End With
                    Else
                        Exit Sub
                    End If
                End If
                ' This test runs after weighing, so a good just marked large skips measuring. If
                ' MeasureGood returns False, the scan is dropped.
                If gd.Type = Good.Types.Good And gd.Width = 0 And gd.IsLarge = False Then
                    PlayError()
                    Dim gs As New frmGoodSizer
                    If Not gs.MeasureGood(gd) Then Exit Sub
                End If
            End If

            ' Adds a count of 1 for the first good. shift is True only when the check is not
            ' consolidated. A positive returned entry id means the scan was accepted, and zero or
            ' less plays the error sound.
            Dim cashEnty As Integer
            Dim p As New SQL.classSQLCollection
            With p
                .Add("check", c_check.ID)
                .Add("code", bd.Goods(0))
                .Add("count", 1)
                .Add("comp", GlobalAutentification.CompName)
                .Add("source", searchSource)
                .Add("sourceex", searchActualcode)
                .Add("shift", Not c_IsReduced)
            End With
            cashEnty = Session.ExecuteScalar("exec dbo.warecheck_getentrybycode " & p.GetSPParameters)
            If cashEnty > 0 Then
                PlayOK()
                c_check.OnNewHistoryItem(cashEnty)
            Else
                PlayError()
            End If

            Debug.Print(CStr(cashEnty))
        End If
    End Sub

#End Region


    Public ReadOnly Property UserTarnsparent() As Boolean
        Get
            Return True
        End Get
    End Property

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#Region "Разное"

    Public ReadOnly Property Check() As WareCheck
        Get
            Return c_check
        End Get
    End Property

    ''' <summary>
    ''' Reloads the check before RefreshLockState and ReloadItems so that both use the current ready
    ''' and closed state.
    ''' </summary>
    Public Sub ReActivate()
        c_check.Reload()
        RefreshLockState()
        ReloadItems()
        Me.Activate()
    End Sub

#End Region

#Region "reduce warehouses"

    ''' <summary>
    ''' Adds one Double column per distinct destination warehouse in the reduce entries of this
    ''' document. Each column is named "W" plus the warehouse id, which lets ReloadItems find its
    ''' cells. The query's -100 sort key puts the check's own warehouse last: with destinations 5, 3
    ''' and own 4, rows come back as 5, 3, 4.
    ''' </summary>
    Private Sub BuildReduceWarehouses()
        Dim _wr As SessionReader = Session.ExecuteReader("select * from (select distinct whID, whShotName from WareCheckEntryReduce inner join Warehouse on whID = wcerDestination " &
    " inner join WareCheckEntry on wceID = wcerEntry " &
    " where wceDocument = " & c_check.ID & ") as [src] order by case when whID = " & c_check.Warehouse & " then -100 else whID end desc")
        While _wr.Read
            Dim cl As New Xceed.Grid.Column("W" & _wr("whID"), GetType(System.Double))
            With cl
                .Tag = _wr("whID")
                .Width = 50
                .Title = _wr("whShotName")
                .Font = c_RedFont
                .ForeColor = Color.RoyalBlue
            End With
            grdItems.Columns.Add(cl)
            cl.VisibleIndex = 7

            Dim qw As New QuickWarehouse(_wr)
            c_RedWarehouses.Add(qw, CStr(qw.ID), 1)

        End While
        _wr.Close()
    End Sub

#End Region

#Region "Показ прихода, товаров"

    ''' <summary>
    ''' Declared WithEvents so that its ItemsRefill event rebuilds the grid.
    ''' </summary>
    Private WithEvents c_check As WareCheck

    ''' <summary>
    ''' A non-empty reduce cache marks the receipt as consolidated: warehouse columns are added, the
    ''' plain count column is hidden and the title is extended. For moving documents the return
    ''' column is relabelled. c_loading is cleared only after the grid, lock state and history are
    ''' loaded.
    ''' </summary>
    Public Sub ShowCheck(ByVal d As WareCheck)
        c_check = d
        c_cache = New WareCheckReduceCache(c_check)
        Me.c_UseScales = DevisionServices.CurrentDevice.Scales <> ""
        Me.Text = "Проверка прихода №" & c_check.ID
        If c_cache.Items.Count > 0 Then
            c_IsReduced = True
            BuildReduceWarehouses()
            itmCount.Visible = False
            Me.Text = Me.Text & " (сводный приход)"
        End If
        ' Slot 0 holds the fixed document condition, and btnSearch_Click fills slot 1 temporarily.
        c_filter(0) = "[wceDocument] = " & d.ID
        Dim dc = New WareDocument(c_check.Source)
        If dc.Type = WareDocument.Types.Moving Then itmToReturn.Title = "Брак"
        c_closer = WareCheckCloser.GetCloser(dc.Type)
        ReloadItems()
        RefreshLockState()
        LoadHistory()
        c_loading = False
    End Sub

    ''' <summary>
    ''' c_skiprowchange is set while rows are cleared and rebuilt, and each row's Tag gets a
    ''' CheckEntry that EditComment later uses.
    ''' </summary>
    Private Sub ReloadItems()
        c_skiprowchange = True
        Dim r As SessionReader = Session.ExecuteReader("select * from [warecheck_Entry] left outer join [dbo].[warecheck_Counts] on [wccEntry] = [wceID]" _
            & " left outer join [dbo].[shop_GoodEnds] on wceCode = [wicGood] and wceDevision = [wicDevision]" _
            & " left outer join [dbo].[shop_GoodEndsShop] on [wioGood] = wceCode and [otdWarehouse] = wchWarehouse" _
            & " " & mdlSQL.GetFilter(c_filter))
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        While r.Read
            Dim dr As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            dr.Tag = New CheckEntry(r, c_check)
            If Not IsDBNull(r.Item("wceAction")) Then
                Dim ac As CloserInvoiceAction = CType(CloserInvoiceAction.Actions.Item(CStr(r("wceAction"))), CloserInvoiceAction)
                dr.Cells.Item("itmAction").Value = ac.Name
            End If
            If Not IsDBNull(r.Item("tvGoodType")) Then
                Dim gt As Good = CType(GoodTypes.Item(CStr(r("tvGoodType"))), Good)
                With dr.Cells.Item("itmType")
                    .Value = gt.Name
                    .Tag = gt
                End With
                If gt.ShowCode Then
                    dr.Cells.Item("itmCode").Value = CInt(r.Item("tvCode"))
                    dr.Cells.Item("itmArt").Value = CStr(r.Item("tvArt"))
                End If
                If r("tvSalePrice") > 0 Then dr.Cells("itmPrice").Value = CDbl(r("tvSalePrice"))
                If gt.AllowUsePriceName Then
                    dr.Cells.Item("itmName").Value = CStr(r.Item("tvName"))
                Else
                    dr.Cells.Item("itmName").Value = CStr(r.Item("wceName"))
                End If
                If gt.ID = Good.Types.Good Then
                    If Not IsDBNull(r.Item("bcID")) Then
                        dr.Cells.Item("itmBK").Value = My.Resources.barcode
                    End If
                End If
            Else
                dr.Cells.Item("itmName").Value = CStr(r.Item("wceName"))
            End If
            dr.Cells.Item("itmComment").Value = CStr(r.Item("wceComment"))
            ' Remaining count is wceCount minus wccSum when a count exists, otherwise wceCount: 10
            ' received and 7 counted shows 3.
            If r("wceCount") <> 0 Then dr.Cells.Item("itmCount").Value = CDbl(r.Item("wceCount"))
            If Not IsDBNull(r.Item("wccSum")) Then
                dr.Cells.Item("itmCounted").Value = CDbl(r.Item("wceCount") - r.Item("wccSum"))
            Else
                dr.Cells.Item("itmCounted").Value = CDbl(r.Item("wceCount"))
            End If
            ' For entries with a division, a warning is shown when the receipt quantity exceeds
            ' shop stock (a null wioEnd is taken as 0), but only while Closed equals Nothing.
            If r("wceDevision") > 0 Then
                dr.Cells.Item("itmDevision").Value = CStr(r.Item("otdName"))
                If Not IsDBNull(r.Item("wicCount")) Then
                    If r.Item("wicCount") <> 0 Then dr.Cells.Item("itmEnd").Value = CDbl(r.Item("wicCount"))
                    If (r("wceCount") > DatabaseServices.IsNull(r.Item("wioEnd"), 0)) And c_check.Closed = Nothing Then
                        dr.Cells.Item("itmEnd").ErrorDescription = "Остаток в приходном документе меньше наличия, скорее всего была продажа"
                    End If
                End If
            Else
                If Not IsDBNull(r.Item("wioEnd")) Then
                    If r("wioEnd") <> 0 Then dr.Cells.Item("itmEnd").Value = CDbl(r.Item("wioEnd"))
                End If
            End If
            ' A zero remainder is shown blank. A positive remainder above shop stock is flagged,
            ' for example remaining 3 against wioEnd 2.
            If dr.Cells("itmCounted").Value = 0 Then
                dr.Cells.Item("itmCounted").Value = Nothing
            ElseIf dr.Cells("itmCounted").Value > 0 AndAlso dr.Cells("itmCounted").Value > DatabaseServices.IsNull(r.Item("wioEnd"), 0) Then
                dr.Cells.Item("itmCounted").ErrorDescription = "Продажи! Для возврата не достаточный остаток"
            End If
            If r("wceToReturn") > 0 Then
                dr.Cells.Item("itmToReturn").Value = CDbl(r.Item("wceToReturn"))
            End If
            ' Entries whose wceLink is 0 are highlighted in khaki.
            If r.Item("wceLink") = 0 Then dr.BackColor = Color.Khaki
            ' Fills each warehouse column from the reduce cache, showing only positive counts.
            If c_IsReduced Then
                For Each w As QuickWarehouse In c_RedWarehouses
                    Dim rf As Double = c_cache.GetCount(CInt(r("wceID")), w.ID)
                    If rf > 0 Then
                        dr.Cells.Item("W" & w.ID).Value = rf
                    End If
                Next
            End If
            If Not IsDBNull(r.Item("tvIsLarge")) Then
                If r("tvIsLarge") Then dr.Cells.Item("itmIsLarge").Value = img_IsLarge
                If r("tvIsGlass") Then dr.Cells.Item("itmIsGlass").Value = img_IsGlass
                ' tvWeight is divided by 1000 and rounded to 3 places, so 1234 shows 1.234.
                If Not IsDBNull(r.Item("tvWeight")) Then dr.Cells.Item("itmWeight").Value = CDbl(Math.Round(r.Item("tvWeight") / 1000, 3, MidpointRounding.AwayFromZero))
                If Not IsDBNull(r.Item("tvVolume")) Then dr.Cells.Item("itmVolume").Value = CDbl(Math.Round(r.Item("tvVolume"), 6, MidpointRounding.AwayFromZero))
            End If
            dr.EndEdit()
        End While
        r.Close()
        grdItems.EndInit()
        c_skiprowchange = False
    End Sub

    ''' <summary>
    ''' Editing is locked when the check is ready or when the dowork right is exactly "False". The
    ''' state buttons need exactly "True", so any other right value leaves editing open while those
    ''' buttons stay disabled.
    ''' </summary>
    Private Sub RefreshLockState()
        Dim lk As Boolean = c_check.IsReady
        If Not lk Then lk = Rights.GetRight("wh_check_dowork") = "False"
        itmAdd.ReadOnly = lk
        itmToReturn.ReadOnly = lk
        itmComment.ReadOnly = lk

        btnAdd.Enabled = Not lk
        btnDelete.Enabled = Not lk
        btnPrintReturnLabels.Enabled = c_check.IsReady

        ' Every state button is reset first. Not ready shows Ready. Ready but not closed shows
        ' UnReady and ClosePacket. Closed shows UnClosePacket, CompleteResults and the action
        ' column.
        btnReady.Visible = False
        btnReady.Enabled = False
        btnUnReady.Visible = False
        btnUnReady.Enabled = False
        btnClosePacket.Visible = False
        btnClosePacket.Enabled = False
        btnUnClosePacket.Visible = False
        btnUnClosePacket.Enabled = False
        btnCompleteResults.Visible = False

        ' CompleteResults depends on a right named after the closer's id, so with no closer it
        ' stays disabled.
        If c_closer Is Nothing Then
            btnCompleteResults.Enabled = False
        Else
            btnCompleteResults.Enabled = Rights.GetRight("wc_check_report_" & c_closer.ID) = "True"
        End If

        itmAction.Visible = False

        If c_check.IsReady Then
            If c_check.IsClosed Then
                btnUnClosePacket.Visible = True
                btnUnClosePacket.Enabled = True
                btnCompleteResults.Visible = True

                itmAction.Visible = True
            Else
                btnUnReady.Visible = True
                btnUnReady.Enabled = Rights.GetRight("wh_check_unready") = "True"
                btnClosePacket.Visible = True
                btnClosePacket.Enabled = Rights.GetRight("wh_check_complete") = "True"
            End If
        Else
            btnReady.Visible = True
            btnReady.Enabled = Rights.GetRight("wh_check_ready") = "True"
        End If
    End Sub

    Private Sub c_doc_ItemsRefill() Handles c_check.ItemsRefill
        ReloadItems()
    End Sub

#End Region

    ''' <summary>
    ''' The search condition applies to this one reload and is then cleared, so later reloads such
    ''' as ItemsRefill show all entries again.
    ''' </summary>
    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click
        If txtSearch.Text <> "" Then
            c_filter(1) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "tvArt,tvName,[wceName],wceCode")
        Else
            c_filter(1) = ""
        End If
        ReloadItems()
        c_filter(1) = ""
    End Sub

    ''' <summary>
    ''' Saves the edited cell text through the CheckEntry held in the row's Tag.
    ''' </summary>
    Private Sub EditComment(sender As Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column16.EditLeft
        Dim itm As CheckEntry = CType(sender.ParentRow.Tag, CheckEntry)
        itm.SetComment(CStr(sender.Value))
    End Sub
End Class
