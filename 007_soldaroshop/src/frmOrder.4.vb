' Drives the order form's display state from the current order in c_order: which controls are
' enabled or visible, what the payer, receiver, contract and car links show, and how the print and
' quick-add menus behave. InitForm is the entry point. It builds the goods-browser buttons, then
' runs RefreshLockState, RefreshCard, RefreshGetterPayer and RefreshCar in that order, and finally
' loads discounts and items. RefreshLockState first resets controls to their editable defaults and
' then applies restrictions for completed, locked, reserved, included-sum and deleted orders.
' ReBuildDocuments and ReloadIncluded can be called again after the order changes, and they only
' adjust controls they own. Access decisions come from string values returned by Rights.GetRight.
Imports soldaro.pos
Imports Xceed.Grid
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports taa.UI
Imports Xceed.Grid.Printing

Partial Public Class frmOrder
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Documents "
    ''' <summary>
    ''' Matches the print menu against the documents already linked to this order. Each item's Tag
    ''' holds either a DocumentType (nothing created yet) or an OrderDocument (an existing
    ''' document), and this method swaps the Tag between the two as documents appear or disappear.
    ''' </summary>
    Private Sub ReBuildDocuments()
        Dim dtDocuments As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * from dbo.OrderDocuments inner join dbo.OrderDocumentLinks on oddID = odlDocument  where odlOrder = " & Me.c_order.ID)

        ' Collection keyed by document type, so a second linked document of the same type is
        ' skipped and only the first one read is kept.
        Dim docs As New Collection
        Dim doc As OrderDocument
        While dtDocuments.Read

            doc = New OrderDocument(dtDocuments)
            If Not docs.Contains(doc.Type) Then
                docs.Add(doc, doc.Type)
            End If
        End While
        ' The reader is closed before Contract and the rights lookups run, which may issue further
        ' queries on the same session.
        dtDocuments.Close()
        Dim cont As New Contract(Me.c_order.Contract)
        ' Items are typed as Object, so Tag, Image, Visible and Enabled are resolved by late
        ' binding.
        For Each btn As Object In Me.mnuPrint.DropDownItems
            If Not btn.Tag Is Nothing AndAlso TypeOf btn.Tag Is DocumentType Then
                Dim dt As DocumentType = btn.Tag
                ' A document of this type already exists, so the item is switched to open it. The
                ' Tag now holds the OrderDocument, which the second branch handles on the next
                ' rebuild.
                If docs.Contains(dt.ID) Then
                    btn.Image = dt.Icon
                    btn.Tag = docs(CStr(dt.ID))
                    btn.Visible = True
                Else
                    btn.Visible = True
                    ' Items whose type cannot be created for this order and contract are hidden.
                    ' Creatable ones stay visible but are disabled without the "create" right, or
                    ' when the type is official and the order is included.
                    If dt.CanCreate(Me.c_order, cont) Then
                        If Rights.GetRight("doc_acccess_" & dt.ID) <> "create" Then
                            btn.Enabled = False
                        End If
                        If Me.c_order.IsIncluded And dt.IsOfficial Then
                            btn.Enabled = False
                        End If
                    Else
                        btn.Visible = False
                    End If
                End If
            ElseIf Not btn.Tag Is Nothing AndAlso TypeOf btn.Tag Is OrderDocument Then
                Dim doc2 As OrderDocument = btn.Tag
                If Rights.GetRight("doc_acccess_" & doc2.Type) = "no" Then
                    btn.Enabled = False
                End If
                ' The document this item pointed to is no longer linked, so the item goes back to
                ' the add icon and its DocumentType. On the next call the first branch handles it.
                If Not docs.Contains(doc2.Type) Then
                    btn.Image = c_adddocumentimage
                    btn.Tag = doc2.TypeDefinition
                End If
            End If

        Next

    End Sub
#End Region

#Region " Controls event handlers "

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

#Region " Control functions "

    ''' <summary>
    ''' Both include buttons start hidden and disabled, and each branch below reveals only what
    ''' applies.
    ''' </summary>
    Private Sub ReloadIncluded()
        btnIncludeTo.Enabled = False
        btnRemoveFromInclude.Enabled = False
        btnIncludeTo.Visible = False
        btnRemoveFromInclude.Visible = False


        If Me.c_order.IsNew Then
            lblIncluded.Text = "Без вложений"
        Else
            ' A positive included sum takes priority over every other state. Completion is hidden,
            ' the sum is shown to two decimals (e.g. 1234.5 becomes "1,234.50" under an en-US
            ' culture), and the early return leaves the include buttons hidden.
            Dim s As Double = Program.Session.ExecuteScalar("exec order_includedsum " & Me.c_order.ID)

            If s > 0 Then
                btnComplete.Enabled = False
                btnComplete.Visible = False
                lblIncluded.Text = "Вложено: " & FormatNumber(s, 2)
                Return
            End If
            If Me.c_order.Completed Then
                lblIncluded.Text = ""
                btnInclude.Enabled = False

                ' For a completed order the remove button is shown whenever the order is included,
                ' but it is enabled only when the contract's PayCollect is positive.
                If Me.c_order.IsIncluded Then
                    btnRemoveFromInclude.Visible = True
                    Dim c2 As New Contract(Me.c_order.Contract)
                    If c2.PayCollect > 0 Then
                        btnRemoveFromInclude.Enabled = True
                    End If
                Else
                    btnIncludeTo.Visible = True
                    btnIncludeTo.Enabled = True
                End If
            ElseIf Me.c_order.Locked Then
                btnInclude.Enabled = True
                lblIncluded.Text = ""
            End If
        End If
    End Sub

    Private Sub RefreshCar()
        If Me.c_order.Car > 0 Then
            Dim car As New Cars(Me.c_order.Car)
            Me.lnkCar.Text = car.GosNumber & ", " & car.Title
            Me.lnkCar.Enabled = True
        Else
            Me.lnkCar.Text = "не укзаан"
            Me.lnkCar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Both change links start disabled and are enabled further down only for an uncompleted order
    ''' whose contract type allows the switch.
    ''' </summary>
    Private Sub RefreshGetterPayer()
        lnkChangeGetter.Enabled = False
        lnkChangePayer.Enabled = False


        If Me.c_order.Client = 0 Then
            Me.lnkPayer.Text = "Не указан"
            Me.lnkPayer.Enabled = False
            Me.lnkGetter.Text = "Не указан"
            Me.lnkGetter.Enabled = False
            Me.lnkDogovor.Text = "Не указан"
            Me.lnkDogovor.Enabled = False
        Else
            Dim payer As New Client(Me.c_order.Client)
            CtrlClientCheckStatus1.SetClient(payer)

            ' A missing receiver defaults to the payer, and this writes the payer's ID into the
            ' order itself.
            If Me.c_order.Getter = 0 Then
                Me.c_order.Getter = payer.ID
            End If
            Dim getter As New Client(Me.c_order.Getter)
            CtrlClientCheckStatus2.SetClient(getter)

            ' Client types are looked up by the string form of the client's Type, so a type
            ' missing from Program.ClientTypes fails here.
            Dim pType As ClientType = Program.ClientTypes(CStr(payer.Type))
            Dim gType As ClientType = Program.ClientTypes(CStr(getter.Type))

            Me.lnkPayer.Text = pType.GetVisibleName(payer)
            Me.lnkPayer.Enabled = True
            If Me.c_order.Contract > 0 Then
                Dim ctr As New Contract(Me.c_order.Contract)
                Dim [ctype] As ContractType = Program.ContractTypes(CStr(ctr.Type))

                ' For the contract type IDs listed here, the change links get the alternate
                ' captions. Every other type keeps the captions already on the links.
                If New Integer() {400, 403, 402, 401, 24, 45}.Contains([ctype].ID) Then
                    Me.lnkChangeGetter.Text = "Заказчик:"
                    Me.lnkChangePayer.Text = "Плательщик:"
                End If
                ' The include label's visibility follows whether the contract type allows
                ' re-inclusion.
                Me.btnInclude.Enabled = [ctype].CanReInclude
                Me.lblIncluded.Visible = Me.btnInclude.Enabled
                Me.lnkDogovor.Text = [ctype].Name & " №" & ctr.ID & " от " & ctr.Date.ToShortDateString
                Me.lnkDogovor.Enabled = True

                ' Shows an error-provider warning next to the contract link when the contract has
                ' no signing date, and clears it with an empty message otherwise.
                If ctr.Signed = Nothing Then
                    errProv.SetError(Me.lnkDogovor, "Внимание! Договор на поставку еще не подписан клиентом.")
                Else
                    errProv.SetError(Me.lnkDogovor, "")
                End If
                If Not Me.c_order.Completed Then
                    If [ctype].AllowSwithPayer Then
                        lnkChangePayer.Enabled = True
                    End If
                    If [ctype].AllowSwithGetter Then
                        lnkChangeGetter.Enabled = True
                    End If
                End If

            Else
                Me.btnInclude.Enabled = False
                Me.lblIncluded.Visible = False

            End If
            Me.lnkGetter.Enabled = True
            ' When the payer and receiver are the same client, the link shows a fixed caption
            ' instead of repeating the name.
            If payer.ID = getter.ID Then
                Me.lnkGetter.Text = "Тот же"
            Else
                Me.lnkGetter.Text = gType.GetVisibleName(getter)
            End If

            ' Document types are rebuilt only when a client is set, after the contract state above
            ' has been applied.
            Me.BuildDocumentsTypes()
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Affects only toolbar links whose item Tag is a GoodBrowser, i.e. the quick buttons InitForm
    ''' adds. Visibility comes from each browser's Applicable check on the order, and enabled state
    ''' comes from the argument.
    ''' </summary>
    Private Sub EnableQuickBrowsers(ByVal enab As Boolean)
        For Each itmlink As BarItemLink In Me.toolOrderEntry.ItemLinks
            If TypeOf itmlink.Item.Tag Is GoodBrowser Then
                itmlink.Visible = itmlink.Item.Tag.Applicable(Me.c_order)
                itmlink.Item.Enabled = enab
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every control is first reset to its editable default, and the checks further down only
    ''' disable or hide. They are therefore order-independent among themselves, but must all come
    ''' after this reset.
    ''' </summary>
    Private Sub RefreshLockState()
        '
        ' После того как заказ выполнен его нельзя изменять, только просматривать
        '
        If Me.c_order.FirstComplete = Nothing Then
            Me.calApplyTo.Checked = False
        Else
            Me.calApplyTo.Checked = True
            Me.calApplyTo.Value = Me.c_order.FirstComplete
        End If
        Me.btnProtect.Visible = False
        Me.btnUnProtect.Visible = False
        DirectCast(Me.itmEnds, GridElement).Visible = True
        DirectCast(Me.itmReserved, GridElement).Visible = True
        DirectCast(Me.itmTransit, GridElement).Visible = True
        DirectCast(Me.itmCount, GridElement).ReadOnly = False
        Me.lnkChangeContract.Enabled = True
        Me.lnkCarSelect.Enabled = True
        Me.btnDelete.Enabled = True
        Me.mnuAdd.Enabled = True


        EnableQuickBrowsers(True)
        With Me.c_order
            If .IsNew Then
                Me.lblNumber.Text = "новый документ от "
                Me.lblCreated.Hide()
                Me.lblCreatedLabel.Hide()
                Me.btnDelete.Enabled = False
                Me.btnRefresh.Enabled = False
                Me.chkShowInvisivle.Enabled = False
                Me.btnComplete.Enabled = False
                Me.btnUncomplete.Enabled = False
                Me.mnuPrint.Enabled = False
            Else
                Me.lblNumber.Text = CStr(.Num) & " от "
                ' Places the date picker 5 pixels to the right of the number label, which is
                ' resized by the text assigned just above.
                Me.calDate.Left = Me.lblNumber.Left + Me.lblNumber.Width + 5
                If .Date <> Nothing Then
                    Me.calDate.Value = .Date
                End If
                Me.lblCreated.Show()
                Me.lblCreatedLabel.Show()
                Me.lblCreated.Text = CStr(.OrderCreated)
                Me.btnDelete.Enabled = True
                Me.btnRefresh.Enabled = True
                Me.chkShowInvisivle.Enabled = True
                Me.btnComplete.Enabled = True
                Me.btnUncomplete.Enabled = True
                Me.mnuPrint.Enabled = True
                If .IsProtected Then
                    Me.btnUnProtect.Visible = True
                    ' Unlocking depends on the "ordlock_allowunlock" right. "no" forbids it and
                    ' "all" allows it. Any other value allows it only to the login stored in the
                    ' order's "protuser" field.
                    If Rights.GetRight("ordlock_allowunlock") = "no" Then
                        Me.btnUnProtect.Enabled = False
                    ElseIf Rights.GetRight("ordlock_allowunlock") = "all" Then
                        Me.btnUnProtect.Enabled = True
                    Else
                        Me.btnUnProtect.Enabled = (.GetEx("protuser", "") = Program.Session.CurrentLogin.Login)
                    End If
                Else
                    Me.btnProtect.Visible = True
                    Me.btnProtect.Enabled = Rights.GetRight("ordlock_allowlock") = "True"
                End If
            End If

            ' The date can be edited only with the "so_editdate" right, and only while the order
            ' is neither completed nor locked. The apply-to calendar follows the same rule.
            Me.calDate.Enabled = (Rights.GetRight("so_editdate") = "True") AndAlso (Not .Completed And Not .Locked)
            Me.calApplyTo.Enabled = Me.calDate.Enabled


            If .Completed Or .Locked Then
                DirectCast(Me.itmEnds, GridElement).Visible = False
                DirectCast(Me.itmReserved, GridElement).Visible = False
                DirectCast(Me.itmTransit, GridElement).Visible = False
                DirectCast(Me.itmCount, GridElement).ReadOnly = True
                Me.lnkChangeContract.Enabled = False
                Me.lnkChangePayer.Enabled = False
                Me.lnkChangeGetter.Enabled = False
                ' For a completed or locked order, car selection is disabled only when a car is
                ' already set.
                If .Car > 0 Then
                    Me.lnkCarSelect.Enabled = False
                End If
                Me.btnDelete.Enabled = False
                Me.mnuAdd.Enabled = False
                EnableQuickBrowsers(False)
            End If

            ' A reserved order cannot be completed, uncompleted, added to or deleted, whatever its
            ' completion state.
            If .IsReserved Then
                Me.btnDelete.Enabled = False
                Me.mnuAdd.Enabled = False
                EnableQuickBrowsers(False)
                Me.btnComplete.Enabled = False
                Me.btnUncomplete.Enabled = False
                Me.btnDocuments.Enabled = False
            End If

            If .IncludedSumm > 0 Then
                Me.btnComplete.Enabled = False
                Me.btnComplete.Visible = False

            End If
            If .IsDeleted Then
                Me.btnReserve.Enabled = False
                Me.btnComplete.Enabled = False
                Me.mnuPrint.Enabled = False
            End If
        End With
    End Sub
    Private Sub SetTitle()
        ' The title uses the order ID, whereas lblNumber shows Num.
        Me.Text = "Реализация №" & c_order.ID
    End Sub
    ''' <summary>
    ''' Shared click handler for the browser buttons. A new order must first get a contract and be
    ''' saved, because the browser works on a saved order.
    ''' </summary>
    Private Sub QuickBrowseClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        If Me.c_order.IsNew Then
            ' With no contract, the client-selection handler runs and the order is reloaded. If a
            ' contract still isn't set, the click is abandoned.
            If Me.c_order.Contract = 0 Then
                lnkClientSelect_LinkClicked(Nothing, Nothing)
                Me.c_order.QuickReload()
                If Me.c_order.Contract = 0 Then
                    Return
                End If
            End If
            If Not Me.c_order.Save() Then
                UI.Warning("Не удалось сохранить документ реализации")
                Return
            End If
        End If
        Dim b As GoodBrowser = CType(e.Item.Tag, GoodBrowser)
        ' Browsers that support non-modal use get this form as the owner; the rest are browsed
        ' with the order only.
        If b.CanNoModal Then
            b.Browse(Me.c_order, Me)
        Else
            b.Browse(Me.c_order)
        End If

    End Sub

    ''' <summary>
    ''' Browsers are split by QuickAccess mode, each group sorted by Title. Quick ones become
    ''' captioned toolbar buttons, Standard ones become entries in the add menu, and Manual ones
    ''' attach themselves to the form.
    ''' </summary>
    Private Sub InitForm()
        For Each b As GoodBrowser In From gb As GoodBrowser In Program.Browsers Where gb.QuickAccess = GoodBrowser.AccessModes.Quick Order By gb.Title

            Dim btn As New DevExpress.XtraBars.BarButtonItem
            btn.Caption = b.Title
            btn.Tag = b
            btn.Glyph = b.Icon
            btn.PaintStyle = BarItemPaintStyle.CaptionGlyph
            AddHandler btn.ItemClick, AddressOf QuickBrowseClick

            Me.toolOrderEntry.AddItem(btn)
        Next
        For Each b As GoodBrowser In From gb As GoodBrowser In Program.Browsers Where gb.QuickAccess = GoodBrowser.AccessModes.Standard Order By gb.Title

            Dim btn As New DevExpress.XtraBars.BarButtonItem
            btn.Caption = b.Title
            btn.Tag = b
            btn.Glyph = b.Icon

            AddHandler btn.ItemClick, AddressOf QuickBrowseClick

            Me.mnuAdd.ItemLinks.Add(btn)
        Next

        For Each b As GoodBrowser In From gb As GoodBrowser In Program.Browsers Where gb.QuickAccess = GoodBrowser.AccessModes.Manual Order By gb.Title
            b.AttachRealization(Me)
        Next
        Me.txtComment.Text = Me.c_order.Comment

        ' The low-price and surcharge columns are hidden unless the "so_showlowprice" right is
        ' exactly "True".
        If Rights.GetRight("so_showlowprice") <> "True" Then
            DirectCast(Me.itmSummLow, GridElement).Visible = False
            DirectCast(Me.itmSummAdd, GridElement).Visible = False
        End If

        ' RefreshLockState runs before RefreshGetterPayer, so the change links are finally decided
        ' by the contract type and completion state set there.
        Me.RefreshLockState()
        Me.RefreshCard()
        Me.RefreshGetterPayer()
        Me.RefreshCar()
        Me.c_order.FillDiscounts()
        Me.LoadItems()
        If Not Me.c_order.IsNew Then SetTitle()

    End Sub

    Private Sub lnkPayer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPayer.LinkClicked
        If Me.c_order.Client > 0 Then
            Dim c As New Client(Me.c_order.Client)
            If c.Edit Then
                Me.RefreshGetterPayer()
            End If
        End If
    End Sub

    Private Sub lnkGetter_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkGetter.LinkClicked
        ' Guarded by the payer, not the receiver. Once RefreshGetterPayer has run with a client
        ' set, Getter is non-zero because it defaults to the payer.
        If Me.c_order.Client > 0 Then
            Dim c As New Client(Me.c_order.Getter)
            If c.Edit Then
                Me.RefreshGetterPayer()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Repaints every data row through DrawRow, then refreshes the monitor once after all rows are
    ''' done.
    ''' </summary>
    Private Sub RedrawRows()
        For Each r As Xceed.Grid.DataRow In Me.grdItems.DataRows
            Me.DrawRow(r)
        Next
        RefreshMonitor()
    End Sub
End Class
