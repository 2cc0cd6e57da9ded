' Loads an order into the form and keeps the form's display in step with it. OpenOrder stores the
' order with its division and warehouse and builds the form. It then lets GlobalEvents subscribers
' cancel the opening; otherwise it shows the form as an MDI child and fills in discounts,
' completion buttons and contract state. The refresh helpers all read c_order, and the completion
' event handler re-runs them only for the order this form holds. Print menu entries for document
' types are rebuilt by removing the tagged items and inserting sorted ones at the top.
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports soldaro.store
Imports lordetra.kladrapi
Imports lordetra.ui

Partial Public Class frmOrder
    Inherits DevExpress.XtraEditors.XtraForm

    Public ReadOnly Property CurrentOrder As Order
        Get
            Return c_order
        End Get
    End Property

    Private Sub RefreshState()
        ' Contract state is rebuilt from the order's contract id on every call, so the summary
        ' label shows current contract data rather than an earlier snapshot.
        c_contractstate = New ContractState(New Contract(c_order.Contract, Nothing))
        lblContractEx.Text = c_contractstate.GetSummaryHtmlString
    End Sub

    Private Sub BuildDiscounts()
        'Showing Discounts 
        For Each dti As DiscountType In From dt As DiscountType In DiscountType.Types Order By dt.Name
            ' A menu item is added only when the right named "ord_disc" plus the type ID equals
            ' the string "True".
            If soldaro.pos.Rights.GetRight("ord_disc" & dti.ID) = "True" Then
                Dim mn As New BarButtonItem(barOrderEntry, dti.Name)
                ' The Tag carries the DiscountType, so the single shared OnAddDiscount handler
                ' knows which type was clicked.
                mn.Tag = dti
                AddHandler mn.ItemClick, AddressOf OnAddDiscount
                mnuDiscounts.ItemLinks.Add(mn)
            End If
        Next
    End Sub

    Private Sub OnAddDiscount(sender As Object, e As ItemClickEventArgs)
        Dim dt As DiscountType = DirectCast(e.Item.Tag, DiscountType)
        Dim d As OrderDiscounts = dt.CreateDiscount(c_order)
        ' A Nothing result leaves the order, the card balance and the monitor unchanged.
        If Not d Is Nothing Then
            c_order.AddDiscount(d)
            RefreshCardBalance()
            RefreshMonitor()
        End If
    End Sub

    Private Sub RefreshCardBalance()
        If c_order.Card > 0 Then
            ' The statistics query takes the card ID and the ID of the warehouse belonging to the
            ' order's division; the reader is closed once the label is filled.
            Dim rbc As soldaro.services.SessionReader = Program.Session.ExecuteReader(String.Format("exec dbo.card_GetStat {0}, {1}", c_order.Card, c_ordwarehouse.ID), False, Nothing)
            If rbc.Read Then
                Dim ttxt As String = ""

                ' The balance text starts with the total. The available and in-active-orders parts
                ' are appended only when they are positive, and a non-positive total gives the
                ' empty-account text instead.
                If rbc("full") > 0 Then
                    ttxt = "На счету <b>" & CDbl(rbc("full")) & "</b> баллов."
                    If rbc("current") > 0 Then
                        ttxt = ttxt & " Из них доступно к списанию <b>" & CDbl(rbc("current")) & "</b>."
                    End If
                    If rbc("used") > 0 Then
                        ttxt = ttxt & " В активных заказах <b>" & CDbl(rbc("used")) & "</b>."
                    End If
                Else
                    ttxt = "на счету пусто"
                End If
                ' The colour starts as a default dark tone. An rfm_type of 1–3 gives green, 4–5
                ' dark orange and 6 or more red. For example, 5 is not below 4 but is below 6, so
                ' it gives DarkOrange. A value of 0 or less keeps the default and adds no RFM
                ' name.
                lblCardBalance.ForeColor = Color.FromArgb(255, 32, 31, 53)
                If CInt(rbc("rfm_type")) > 0 Then
                    If CInt(rbc("rfm_type")) < 4 Then
                        lblCardBalance.ForeColor = Color.Green
                    ElseIf CInt(rbc("rfm_type")) < 6 Then
                        lblCardBalance.ForeColor = Color.DarkOrange
                    Else
                        lblCardBalance.ForeColor = Color.Red
                    End If
                    ttxt = ttxt & " <b>" & soldaro.pos.Cards.RFMName(CInt(rbc("rfm_type"))) & "</b>"
                End If
                If CStr(rbc("card_outer")) <> "" Then
                    ttxt = ttxt & " выдана: " & CStr(rbc("card_outer"))
                End If
                lblCardBalance.Text = ttxt
            Else
                lblCardBalance.Text = ""
            End If
            rbc.Close()
        Else
            lblCardBalance.Text = ""
        End If


    End Sub

    Private Sub RefreshCard()
        If c_order.Card > 0 Then
            Dim cd As New soldaro.pos.Cards(c_order.Card, Nothing)
            Dim cl As New Client(cd.Client, Nothing)
            ' A card number is zero-padded to six digits, so 42 becomes "000042". Without a
            ' number, the client's phone is masked except characters 7–8 and 9–10 (Mid is
            ' 1-based).
            If cd.Number > 0 Then
                lnkCard.Text = cd.Number.ToString.PadLeft(6, "0"c)
            Else
                lnkCard.Text = "(***) ***-" & Mid(cl.Phone, 7, 2) & "-" & Mid(cl.Phone, 9, 2)
            End If
            lnkCard.Text = lnkCard.Text & ", " & cl.FullName
            RefreshCardBalance()
        Else
            lnkCard.Text = "Без бонусной карты"
            lblCardBalance.Text = ""
        End If
    End Sub

    Private Sub RefreshCompleteState()
        btnComplete.Visible = Not c_order.Completed
        ' Complete and Uncomplete are always mutually exclusive. Return appears only for completed
        ' orders of the current division.
        btnUncomplete.Visible = Not btnComplete.Visible
        btnReturn.Visible = (c_order.Completed And c_order.Devision = DevisionServices.CurrentDevision.ID)
        btnReclamationCreate.Visible = c_order.Completed And soldaro.pos.Rights.GetRight("reclam_fromorder") = "True"
        btnActualizePrices.Enabled = Not c_order.Completed
        btnInclude.Visible = Not c_order.Completed
        ' This can only switch the getter link off; once disabled, it is never re-enabled here.
        If lnkChangeGetter.Enabled Then
            Dim c As New Contract(c_order.Contract, Nothing)
            lnkChangeGetter.Enabled = c.GetDefinition.AllowSwithGetter
        End If
        ' Locked orders hide price actualisation entirely, in addition to it being disabled for
        ' completed orders.
        btnActualizePrices.Visibility = If(c_order.Locked, BarItemVisibility.Never, BarItemVisibility.Always)
    End Sub

    Private Sub OrderCompleteChangedCall(e As Order)
        ' The event fires for any order, so only matching IDs trigger a refresh.
        If e.ID = c_order.ID Then
            RefreshState()
            RefreshCompleteState()
            RefreshLockState()
        End If
    End Sub

    Private Sub RefreshBonusesStatus()
        itmBonus.Visible = c_bonushelp.HaveBonuses
        Label4.Visible = c_bonushelp.HaveBonuses
        lnkCard.Visible = c_bonushelp.HaveBonuses
        lblCardBalance.Visible = c_bonushelp.HaveBonuses
    End Sub

    Public Sub OpenOrder(ord As Order)
        ' An ID of 0 is treated as deleted; the method exits before any handler is attached.
        If ord.ID = 0 Then
            UI.Error("Реализация была удалена", Nothing)
            Exit Sub
        End If

        ' The subscription happens before the cancellation check, so it remains even when a
        ' subscriber cancels the opening.
        AddHandler GlobalEvents.OrderCompleteChanged, AddressOf OrderCompleteChangedCall

        c_bonushelp = New BonusHelper(ord)
        RefreshBonusesStatus()

        c_order = ord
        c_orderdev = New Devision(c_order.Devision)
        c_ordwarehouse = New Warehouse(c_orderdev.Warehouse, Nothing)

        ReloadIncluded()

        LoadPaysTypes()
        InitForm()

        tapHistory.Controls.Add(history)
        history.Dock = DockStyle.Fill
        history.setObject(c_order.GUID)

        Dim e As New GlobalEvents.OrderEventArgs With {
                .ord = c_order
            }
        GlobalEvents.OnOrderOpening(e)
        ' On cancel, the form is never shown and c_loading keeps its previous value.
        If e.cancel Then
            Exit Sub
        End If

        For Each gt As Good In Program.GoodTypes
            gt.AttachToForm(Me)
        Next

        MdiParent = soldaro.pos.Program.PrimaryWindow
        Show()
        Activate()

        BuildDiscounts()
        RefreshCompleteState()
        RefreshState()

        CtrlRealisationQuickService1.SetOrder(c_order)
        ' c_loading is cleared only after all setup has finished.
        c_loading = False
    End Sub

    Private Sub BuildDocumentsTypes()
        ' The loop runs backwards so that RemoveAt does not shift indices it has not yet visited;
        ' untagged static items are kept.
        For i As Integer = mnuPrint.DropDownItems.Count - 1 To 0 Step -1
            Dim itm = mnuPrint.DropDownItems.Item(i)
            If itm.tag IsNot Nothing Then
                mnuPrint.DropDownItems.RemoveAt(i)
            End If
        Next
        ' Names are sorted descending and each is inserted at index 0, so the final order is
        ' ascending. For example, B then A gives A, B above the static items.
        Dim dtp As IOrderedEnumerable(Of DocumentType) = From i As DocumentType In Program.DocumentTypes Order By i.Name Descending
        Dim added As Boolean = False
        For Each dt As DocumentType In dtp
            Dim mt As New System.Windows.Forms.ToolStripMenuItem(dt.Name)
            mt.Tag = dt
            mt.Image = c_adddocumentimage
            mt.ImageScaling = Windows.Forms.ToolStripItemImageScaling.None
            mnuPrint.DropDownItems.Insert(0, mt)
            added = True
        Next
        ' The separator is shown only when at least one document type exists.
        sepDocumentts.Visible = added
    End Sub
End Class
